Imports System.IO

''' <summary>CAM Mode, CAM files and Show tips in the main window.</summary>
Public Class FileModeAndTipsTests

    <Fact>
    Public Sub CamModeAsksThenRebuildsTheGridInDegrees()
        RunUI(Sub()
                  Dim f = MainWindow()
                  f.EPROM_BIN(3, 3) = True
                  ' The first click is answered No: the grid keeps 8192 rows, the choice returns
                  ' to radResolution1, and the set cell survives.
                  Dim said = Answer("No", "Yes")
                  f.radResolution2.PerformClick()
                  Assert.Equal(HR820_SW.Messaggi.msg_RESOLUTION_CHANGE(0), said(0))
                  Assert.Equal(8192, f.RowsNumber)
                  Assert.True(f.radResolution1.Checked)
                  Assert.True(f.EPROM_BIN(3, 3))

                  ' Way 3 all high and the view scrolled down: the new table shows from 0°, empty.
                  For r = 0 To 8191
                      f.EPROM_BIN(r, 3) = True
                  Next
                  ' PointToScreen turns the point 192 pixels down the middle of pbCAM into screen
                  ' coordinates, which the mouse command needs, so the click moves the view away
                  ' from the top before the switch.
                  Dim p = f.pbCAM.PointToScreen(New Point(f.pbCAM.Width \ 2, 192))
                  Xdo("mousemove " & p.X & " " & p.Y & " click 1")
                  f.radResolution2.PerformClick()
                  ' 1440 rows are 360° in 0.25° steps, matching the first five row labels; way 3
                  ' was all high, so row 0 of way 3 having way 2's colour shows the table is empty
                  ' and drawn from its top.
                  Assert.Equal(1440, f.RowsNumber)
                  Assert.False(f.EPROM_BIN(3, 3))
                  Assert.Equal({"0°", "0.25°", "0.5°", "0.75°", "1°"}, f.panelRow.Controls.OfType(Of Button).Take(5).Select(Function(b) b.Text).ToArray())
                  Assert.Equal(Cell(f, 0, 2).BackColor, Cell(f, 0, 3).BackColor)
                  ' In degrees only the custom-signal generator stays available.
                  Assert.False(f.btnENC_INC.Enabled Or f.btnENC_HALL.Enabled Or f.btnENC_ABS.Enabled)
                  Assert.True(f.btnENC_CUSTOM.Enabled)
              End Sub)
    End Sub

    <Fact>
    Public Sub SavedFileOpensAgainWithItsGridAndWayNames()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "cam-test.xpl")
        File.Delete(path)
        RunUI(Sub()
                  Dim f = MainWindow()
                  f.EPROM_BIN(0, 0) = True
                  f.EPROM_BIN(8191, 7) = True
                  f.panelCol.Controls(2).Text = "Motor"
                  f.FormText_Update()
                  ' FormText_Update adds the * after a cell or a way name changes; after Save As
                  ' the title is FormText, " - " and the path, with no star.
                  Assert.EndsWith("*", f.Text)
                  Dim said = Answer(path & ">Save", "Yes", path & ">Open")
                  f.SalvaconnomeToolStripMenuItem.PerformClick()
                  Assert.Equal(f.FormText & " - " & path, f.Text)
                  Dim lines = File.ReadAllLines(path)
                  Assert.Equal({"CAM File", "", "#Resolution#", "8192", "", "#Ways Names#", "WAY0", "WAY1", "Motor"}, lines.Take(9).ToArray())
                  Assert.Equal("10000000", lines(16))

                  f.NuovoToolStripMenuItem.PerformClick()
                  Assert.False(f.EPROM_BIN(0, 0))
                  ' New resets the way names as well as the grid, so "Motor" after Open can only
                  ' come from the file.
                  Assert.Equal("WAY2", f.panelCol.Controls(2).Text)
                  f.ApriToolStripButton.PerformClick()
                  Assert.True(f.EPROM_BIN(0, 0) And f.EPROM_BIN(8191, 7) And Not f.EPROM_BIN(1, 0))
                  Assert.Equal("Motor", f.panelCol.Controls(2).Text)
              End Sub)
    End Sub

    <Fact>
    Public Sub AnEncoderFileIsRefused()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "cam-test-enc.xpl")
        File.WriteAllLines(path, {"ENC File", "", "#Resolution#", "1024"})
        RunUI(Sub()
                  Dim f = MainWindow()
                  f.EPROM_BIN(5, 5) = True
                  ' Its "ENC File" header makes Open refuse the file; said(1) is the error box,
                  ' the grid keeps its cell, and the Cancel answers the name dialog that Save
                  ' opens.
                  Dim said = Answer(path & ">Open", "OK", "Cancel")
                  f.ApriToolStripMenuItem.PerformClick()
                  Assert.Equal(HR820_SW.Messaggi.msg_OPEN_File_Error(0), said(1))
                  Assert.True(f.EPROM_BIN(5, 5))
                  ' Save asks for a name, and the refused file stays as it was.
                  f.SalvaToolStripButton.PerformClick()
                  Assert.Equal("ENC File", File.ReadAllLines(path)(0))
              End Sub)
    End Sub

    <Fact>
    Public Sub ShowTipsTurnsTooltipsOffHereAndInTheDialogs()
        RunUI(Sub()
                  Dim f = MainWindow()
                  Assert.True(f.ToolTip1.Active)
                  f.ckTips.Checked = False
                  Assert.False(f.ToolTip1.Active)
                  ' frmENC_HALL is opened only after ckTips is cleared, so its ckTips and ToolTip1
                  ' show the setting it takes over on opening.
                  Dim hall = Opened(Of HR820_SW.frmENC_HALL)(f.btnENC_HALL)
                  Assert.False(hall.ckTips.Checked)
                  Assert.False(hall.ToolTip1.Active)
              End Sub)
    End Sub
End Class
