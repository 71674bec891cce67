Imports System.Reflection

''' <summary>Editing and viewing the grid in the main window: cells, keys, scrolling and zoom, ways.</summary>
Public Class GridTests

    ''' <summary>
    ''' Each radio button sets what a click on a cell does. Set turns the bit on and Toggle inverts
    ''' it. Clear turns it off and None leaves it as it is.
    ''' </summary>
    <Fact>
    Public Sub CellClickModesAndShiftClickSelection()
        RunUI(Sub()
                  Dim f = MainWindow()
                  f.radCELLSet.PerformClick()
                  Cell(f, 3, 2).PerformClick()
                  Assert.True(f.EPROM_BIN(3, 2))
                  ' After the first change, the window title is expected to end in "*".
                  Assert.EndsWith("*", f.Text)
                  f.radCELLToggle.PerformClick()
                  Cell(f, 3, 2).PerformClick()
                  Cell(f, 4, 2).PerformClick()
                  Assert.False(f.EPROM_BIN(3, 2))
                  Assert.True(f.EPROM_BIN(4, 2))
                  f.radCELLClear.PerformClick()
                  Cell(f, 4, 2).PerformClick()
                  Assert.False(f.EPROM_BIN(4, 2))
                  f.radCELLNone.PerformClick()
                  Cell(f, 3, 2).PerformClick()
                  Assert.False(f.EPROM_BIN(3, 2))

                  ' Shift+click marks the rectangle from the last clicked cell and counts it.
                  Xdo("mousemove " & OnScreen(Cell(f, 5, 4)) & " keydown shift click 1 keyup shift")
                  ' The last clicked cell is row 3, way 2, so Shift+click on row 5, way 4 spans
                  ' rows 3 to 5 and ways 2 to 4. That is 3 × 3 = 9 cells. The marking does not
                  ' write the bits, so (5, 4) stays off.
                  Assert.Equal("9", f.StatusLabel1.Text)
                  Assert.False(f.EPROM_BIN(5, 4))
              End Sub)
    End Sub

    <Fact>
    Public Sub KeysOnAFocusedCellMoveWithWrapAndEdit()
        RunUI(Sub()
                  Dim f = MainWindow()
                  ' The trace starts from row 7, way 0. Left wraps from way 0 to way 7, and D1
                  ' sets (7, 7). Right wraps back to way 0, a second Right reaches way 1, and D1
                  ' sets (7, 1). Up moves to row 6, and OemPipe inverts (6, 1) to on.
                  Xdo("mousemove " & OnScreen(Cell(f, 7, 0)) & " click 1")
                  Press(f, Keys.Left, Keys.D1, Keys.Right, Keys.Right, Keys.D1, Keys.Up, Keys.OemPipe)
                  Assert.True(f.EPROM_BIN(7, 7))
                  Assert.True(f.EPROM_BIN(7, 1))
                  Assert.True(f.EPROM_BIN(6, 1))
                  ' Down and Delete clear (7, 1). Up and OemPipe invert (6, 1) back to off. Six of
                  ' the seven Ups climb from row 6 to row 0, and the seventh wraps to row 31,
                  ' where NumPad1 sets the bit.
                  Press(f, Keys.Down, Keys.Delete, Keys.Up, Keys.OemPipe, Keys.Up, Keys.Up, Keys.Up, Keys.Up, Keys.Up, Keys.Up, Keys.Up, Keys.NumPad1)
                  Assert.False(f.EPROM_BIN(7, 1))
                  Assert.False(f.EPROM_BIN(6, 1))
                  Assert.True(f.EPROM_BIN(31, 1))
                  ' Any other key goes on to the form: Tab moves the focus off the cell.
                  Press(f, Keys.Tab)
                  Assert.False(Cell(f, 31, 1).Focused)
              End Sub)
    End Sub

    <Fact>
    Public Sub OverviewBarWheelAndZoomButtonsMoveTheView()
        RunUI(Sub()
                  Dim f = MainWindow()
                  Dim rowLabel = f.panelRow.Controls(0)
                  ' At 100% the overview bar shows all 8192 rows around the grid's rows 0 to 31, so a
                  ' click a quarter down from its top centres the grid near row 6160; hovering marks
                  ' a band until the mouse leaves.
                  Dim band = GetType(HR820_SW.frmCAM).GetField("CAMZoom_MouseMove", BindingFlags.NonPublic Or BindingFlags.Instance)
                  ' The overview bar is pointed at 192 pixels from its top.
                  Dim p = f.pbCAM.PointToScreen(New Point(f.pbCAM.Width \ 2, 192))
                  Xdo("mousemove " & p.X & " " & p.Y)
                  ' The private CAMZoom_MouseMove field is read through reflection as the hover
                  ' flag.
                  Assert.True(band.GetValue(f))
                  Xdo("click 1")
                  ' The first control of panelRow labels the top visible row. A centre near row
                  ' 6160 puts the top half of 32 rows above it, at about 6144. The range allows 12
                  ' rows either way.
                  Assert.InRange(CInt(rowLabel.Text), 6144 - 12, 6144 + 12)
                  Xdo("mousemove " & OnScreen(f.btnConnect))
                  Assert.False(band.GetValue(f))

                  Dim start = CInt(rowLabel.Text)
                  ' xdotool button 4 is the wheel turned up. With Shift, the view moves by one
                  ' row, so the top row drops by exactly one.
                  Xdo("mousemove " & OnScreen(Cell(f, 10, 3)) & " keydown shift click 4 keyup shift")
                  Assert.Equal(CStr(start - 1), rowLabel.Text)
                  ' Ctrl with the wheel turned up doubles the zoom, from 100% to 200%.
                  Xdo("keydown ctrl click 4 keyup ctrl")
                  Assert.Equal("200%", f.lblZoom.Text)

                  For i = 1 To 6
                      f.btnZoomPlus.PerformClick()
                  Next
                  ' From 200%, four clicks reach 3200% through 400%, 800% and 1600%. The last two
                  ' clicks change nothing, and the plus button is disabled at that maximum.
                  Assert.Equal("3200%", f.lblZoom.Text)
                  Assert.False(f.btnZoomPlus.Enabled)
                  For i = 1 To 6
                      f.btnZoomMinus.PerformClick()
                  Next
                  ' Five halvings bring 3200% down to 100%. The sixth click changes nothing, and
                  ' the minus button is disabled there.
                  Assert.Equal("100%", f.lblZoom.Text)
                  Assert.False(f.btnZoomMinus.Enabled)
              End Sub)
    End Sub

    <Fact>
    Public Sub WheelPagesWrapAroundTheEnds()
        RunUI(Sub()
                  Dim f = MainWindow()
                  Dim rowLabel = f.panelRow.Controls(0)
                  ' Button 5 is the wheel turned down. With no modifier, it pages the view by the
                  ' 32 visible rows, so the top row goes from 0 to 32.
                  Xdo("mousemove " & OnScreen(Cell(f, 10, 3)) & " click 5")
                  Assert.Equal("32", rowLabel.Text)
                  Xdo("click 4 click 4")
                  ' Two pages up go from 32 to 0 and then wrap past the start to 8192 − 32 = 8160.
                  Assert.Equal(CStr(8192 - 32), rowLabel.Text)
                  Xdo("click 5 click 5")
                  ' Two pages down go from 8160 and wrap back to 0, then on to 32.
                  Assert.Equal("32", rowLabel.Text)
              End Sub)
    End Sub

    <Fact>
    Public Sub WayHeaderSelectsTheWayAndItsMenuEditsIt()
        RunUI(Sub()
                  Dim f = MainWindow()
                  Dim header = f.panelCol.Controls(3)
                  ' Clicking a way header enables the WAY Edit group for that way. A second click
                  ' on the same header disables it.
                  Xdo("mousemove " & OnScreen(header) & " click 1")
                  Assert.True(f.grpWAYEdit.Enabled)
                  Xdo("click 1")
                  Assert.False(f.grpWAYEdit.Enabled)
                  ' Button 3 is the right mouse button. It opens the way menu, whose items carry
                  ' the way's name.
                  Xdo("click 3")
                  Assert.True(f.ctxtCol.Visible)
                  Assert.Equal("WAY3 Rename", f.ctxtCAM_WAYRename.Text)
                  f.ctxtCol.Close()

                  ' These answers are used in order. The first types "Motor1" into the rename box.
                  ' The next three answer Set, Copy and Toggle, and the last answers the Clear
                  ' button.
                  Dim said = Answer("Motor1>OK", "Yes", "OK", "Yes", "Yes")
                  f.ctxtCAM_WAYRename.PerformClick()
                  ' The typed "Motor1" comes back on the header as "Motor".
                  Assert.Equal("Motor", header.Text)
                  Assert.Contains("WAY3", said(0))
                  f.ctxtCAM_WAYSet.PerformClick()
                  ' Set fills the whole way, down to the last row, 8191.
                  Assert.True(f.EPROM_BIN(8191, 3))
                  f.EPROM_BIN(5, 3) = False
                  f.ctxtCAM_WAYCopy.PerformClick()
                  Assert.Equal("WAY #3 is been correcly copied", said(2))
                  f.ctxtCAM_WAYToggle.PerformClick()
                  ' The copy was taken with only row 5 off. Toggle inverts every row, so row 5
                  ' turns on and row 4 turns off.
                  Assert.True(f.EPROM_BIN(5, 3) And Not f.EPROM_BIN(4, 3))
                  ' The WAY Edit buttons run the menu's actions on the way in use.
                  f.grpWAYEdit.Enabled = True
                  f.btnWAYClear.PerformClick()
                  Assert.False(f.EPROM_BIN(5, 3))

                  ' Clicking the WAY6 header makes way 6 the way in use. It is the target of the
                  ' paste, the shift and the cut.
                  Xdo("mousemove " & OnScreen(f.panelCol.Controls(6)) & " click 1")
                  said = Answer("Yes", "10>OK", "abc>OK", ">OK")
                  f.ctxtCAM_WAYPaste.PerformClick()
                  Assert.Equal("Overwrite WAY #6?", said(0))
                  Assert.False(f.EPROM_BIN(5, 6))
                  ' The pasted copy keeps the hole at row 5.
                  Assert.True(f.EPROM_BIN(4, 6))
                  f.btnWAYShift.PerformClick()
                  Assert.False(f.EPROM_BIN(15, 6))
                  ' A shift of 10 moves the hole from row 5 to row 15, and row 14 stays on.
                  Assert.True(f.EPROM_BIN(14, 6))
                  ' A shift that is not a positive number, or empty, leaves the way as it is.
                  f.ctxtCAM_WAYShift.PerformClick()
                  f.ctxtCAM_WAYShift.PerformClick()
                  Assert.False(f.EPROM_BIN(15, 6))
                  f.ctxtCAM_WAYCut.PerformClick()
                  ' Cut leaves the way empty.
                  Assert.False(f.EPROM_BIN(14, 6))
              End Sub)
    End Sub
End Class
