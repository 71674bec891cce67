Imports System.IO

''' <summary>The signal generator dialogs, opened from the main window's special-function buttons.</summary>
Public Class GeneratorTests

    ''' <summary>Types a value into a dialog's text box and confirms it with Enter.</summary>
    Private Shared Sub Enter(ByVal dialog As Form, ByVal box As TextBox, ByVal value As String)
        ' Focus comes first so the Enter pressed on the dialog reaches this box and runs its
        ' check.
        box.Focus()
        box.Text = value
        Press(dialog, Keys.Enter)
    End Sub

    <Fact>
    Public Sub IncrementalWritesABAndZIntoTheChosenWays()
        RunUI(Sub()
                  Dim f = MainWindow()
                  Dim d = Opened(Of HR820_SW.frmENC_INC)(f.btnENC_INC)
                  Dim said = Answer("OK", "OK", "OK", "Yes", "Yes")
                  Enter(d, d.txtPPR, "0")
                  ' PPR is held from 1 to 2048 and shown padded to five digits, and each
                  ' correction raises one box: 0 becomes 00001, 5000 becomes 02048.
                  Assert.Equal("00001", d.txtPPR.Text)
                  Enter(d, d.txtPPR, "5000")
                  Assert.Equal("02048", d.txtPPR.Text)
                  Assert.Equal({"Min PPR: 1", "Max PPR: 2048"}, said.ToArray())
                  ' A way chosen twice is refused and the choice goes back.
                  d.cmbWAY1.SelectedIndex = 0
                  Assert.Equal(HR820_SW.Messaggi.msg_WRONG_CHANNEL(0), said(2))
                  Assert.Equal(1, d.cmbWAY1.SelectedIndex)
                  ' Z goes to way 5; ways 2 to 4 keep their default names and stay untouched, as
                  ' row 4 of way 2 shows.
                  d.cmbWAY2.SelectedIndex = 5
                  Enter(d, d.txtPPR, "1024")
                  d.btnOK.PerformClick()
                  ' 8192 rows / (1024 PPR * 4 states) = 2 rows a state; Z is high at A and B.
                  Assert.Equal({False, False, False, False, True, True, True, True, False}, Enumerable.Range(0, 9).Select(Function(i) f.EPROM_BIN(i, 0)).ToArray())
                  Assert.Equal({False, False, True, True, True, True, False, False, False}, Enumerable.Range(0, 9).Select(Function(i) f.EPROM_BIN(i, 1)).ToArray())
                  Assert.Equal({False, False, False, False, True, True, False, False, False}, Enumerable.Range(0, 9).Select(Function(i) f.EPROM_BIN(i, 5)).ToArray())
                  Assert.False(f.EPROM_BIN(4, 2))
                  ' Each name is the signal letter followed by the PPR.
                  Assert.Equal({"A1024", "B1024", "WAY2", "WAY3", "WAY4", "Z1024"}, f.panelCol.Controls.OfType(Of Button).Take(6).Select(Function(b) b.Text).ToArray())
                  ' Index 270 keeps three of the four states 2 to 5 (A Or B); Z is low on every later row.
                  d.radZ_270.PerformClick()
                  d.btnOK.PerformClick()
                  ' Within rows 4 to 11, A or B is high on 4 to 7 and on 10 and 11, which gives
                  ' these six rows; rows 8 and 9, where both are low, form the dropped state, and
                  ' no pulse repeats later in the revolution.
                  Assert.Equal({4, 5, 6, 7, 10, 11}, Enumerable.Range(0, 8192).Where(Function(i) f.EPROM_BIN(i, 5)).ToArray())
              End Sub)
    End Sub

    <Fact>
    Public Sub IncrementalMonoDirectionAndAngleMode()
        RunUI(Sub()
                  Dim f = MainWindow()
                  Dim d = Opened(Of HR820_SW.frmENC_INC)(f.btnENC_INC)
                  Dim said = Answer("OK", "Yes", "Yes", "OK", "OK")
                  d.ckMono.Checked = True
                  ' Mono moves cmbWAY1 to index 8, so no B is written, and the bound rises to
                  ' 4096.
                  Assert.Equal(8, d.cmbWAY1.SelectedIndex)
                  Enter(d, d.txtPPR, "9999")
                  Assert.Equal("04096", d.txtPPR.Text)
                  d.btnLeading.PerformClick()
                  d.btnOK.PerformClick()
                  ' Mono: A toggles every 8192 / (4096 * 2) = 1 row; Z 180 is high in state 1 only.
                  Assert.Equal({False, True, False, True}, Enumerable.Range(0, 4).Select(Function(i) f.EPROM_BIN(i, 0)).ToArray())
                  Assert.Equal({False, True, False, False}, Enumerable.Range(0, 4).Select(Function(i) f.EPROM_BIN(i, 2)).ToArray())
                  ' Way 1 keeps WAY1 because no B is written in mono.
                  Assert.Equal("WAY1", f.panelCol.Controls(1).Text)

                  ' In ANGLE mode Add is refused.
                  f.radResolution2.PerformClick()
                  ' The window disables btnENC_INC in degrees, so the test enables it itself; the
                  ' dialog opened earlier is still in use.
                  f.btnENC_INC.Enabled = True
                  d.btnOK.PerformClick()
                  Assert.Equal(HR820_SW.Messaggi.msg_WRONG_RESOLUTION(0), said(3))
                  ' After the refusal btnOK stays disabled.
                  Assert.False(d.btnOK.Enabled)
                  ' Both directions again: the resolution is held to 2048 once more.
                  d.ckMono.Checked = False
                  ' Leaving mono lowers the bound back to 2048 and clamps 04096, raising one more
                  ' box.
                  Assert.Equal("Max PPR: 2048", said(4))
                  Assert.Equal("02048", d.txtPPR.Text)
              End Sub)
    End Sub

    <Fact>
    Public Sub HallWritesH1ToH3()
        RunUI(Sub()
                  Dim f = MainWindow()
                  Dim d = Opened(Of HR820_SW.frmENC_HALL)(f.btnENC_HALL)
                  Dim said = Answer("OK", "OK", "Yes", "Yes")
                  Enter(d, d.txtPPR, "1")
                  ' Pole counts are held to even values from 2 to 64: 1 and 65 are each clamped
                  ' with a box, while 3 drops to 2 without one, since said holds only the two
                  ' bound messages.
                  Assert.Equal("00002", d.txtPPR.Text)
                  Enter(d, d.txtPPR, "65")
                  Assert.Equal("00064", d.txtPPR.Text)
                  Enter(d, d.txtPPR, "3")
                  Assert.Equal("00002", d.txtPPR.Text)
                  Assert.Equal({"Min poles: 2", "Max poles: 64"}, said.ToArray())
                  d.btnOK.PerformClick()
                  ' 2 poles: 8192 / 6 rows a state; H1, H2 and H3 are each high for three states.
                  Dim state = Function(s As Integer) Enumerable.Range(0, 3).Select(Function(w) f.EPROM_BIN(s * 1366, w)).ToArray()
                  Assert.Equal({True, False, False}, state(0))
                  Assert.Equal({True, True, False}, state(1))
                  Assert.Equal({False, True, True}, state(3))
                  Assert.Equal({False, False, True}, state(4))
                  Assert.Equal({"H1", "H2", "H3"}, f.panelCol.Controls.OfType(Of Button).Take(3).Select(Function(b) b.Text).ToArray())
                  ' H3-H2-H1 runs the states backwards.
                  d.btnLeading.PerformClick()
                  d.btnOK.PerformClick()
                  ' Reversed, state 1 reads what state 4 read before, and state 4 what state 1
                  ' read.
                  Assert.Equal({False, False, True}, state(1))
                  Assert.Equal({True, True, False}, state(4))
              End Sub)
    End Sub

    <Fact>
    Public Sub AbsoluteWritesTheCodeBitsIntoD0ToD7()
        RunUI(Sub()
                  Dim f = MainWindow()
                  Dim d = Opened(Of HR820_SW.frmENC_ABS)(f.btnENC_ABS)
                  Dim said = Answer("OK", "Yes", "OK", "Yes")
                  Enter(d, d.txtPPR, "300")
                  ' 300 is clamped to 256, the count eight bits can hold, with a "Max: 256" box.
                  Assert.Equal("00256", d.txtPPR.Text)
                  Assert.Equal("Max: 256", said(0))
                  d.btnOK.PerformClick()
                  ' 256 codes: 32 rows each; row 160 holds code 5.
                  Assert.Equal({True, False, True, False, False, False, False, False}, Enumerable.Range(0, 8).Select(Function(w) f.EPROM_BIN(160, w)).ToArray())
                  ' Row 160 is 5 * 32, the first row of code 5, binary 101, so only D0 and D2 are
                  ' high.
                  Assert.Equal("D7", f.panelCol.Controls(7).Text)

                  ' GRAY, counter-clockwise, 5 positions: 3 bits, the others marked X.
                  d.btnCode.PerformClick()
                  Enter(d, d.txtPPR, "5")
                  Dim bitWay = Function(b As Integer) CType(d.grpChannel.Controls("cmbWayD" & b), ComboBox)
                  Assert.Equal(8, bitWay(3).SelectedIndex)
                  Assert.False(bitWay(3).Enabled)
                  ' Way 0 already carries D0, so choosing it for D2 is refused and the choice
                  ' returns to 2.
                  bitWay(2).SelectedIndex = 0
                  Assert.Equal(HR820_SW.Messaggi.msg_WRONG_CHANNEL(0), said(2))
                  Assert.Equal(2, bitWay(2).SelectedIndex)
                  d.btnLeading.PerformClick()
                  d.btnOK.PerformClick()
                  ' Row 0 counts down from code 4, whose Gray code is 6.
                  Assert.Equal({False, True, True}, Enumerable.Range(0, 3).Select(Function(w) f.EPROM_BIN(0, w)).ToArray())

                  ' So it does on a table of 1440 rows opened from a file.
                  Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "cam-test-1440.xpl")
                  ' The file follows the layout Save writes, with resolution 1440 and every row
                  ' zero; Open is answered with its path, then Yes.
                  File.WriteAllLines(path, {"CAM File", "", "#Resolution#", "1440", "", "#Ways Names#"}.Concat(Enumerable.Range(0, 8).Select(Function(w) "WAY" & w)).Concat({"", "#Ways Data#"}).Concat(Enumerable.Repeat("00000000", 1440)))
                  Answer(path & ">Open", "Yes")
                  f.ApriToolStripButton.PerformClick()
                  ' The same settings on 1440 rows give the same first row.
                  d.btnOK.PerformClick()
                  Assert.Equal({False, True, True}, Enumerable.Range(0, 3).Select(Function(w) f.EPROM_BIN(0, w)).ToArray())

                  ' Ways swapped by hand go back to bit i on way i for a new resolution, unrefused.
                  Dim refused = Answer("OK", "OK")
                  ' These three steps trade ways 0 and 1 between D0 and D1 without ever choosing
                  ' one way twice, so nothing is refused.
                  bitWay(0).SelectedIndex = 8
                  bitWay(1).SelectedIndex = 0
                  bitWay(0).SelectedIndex = 1
                  ' Entering 5 again puts bit i back on way i; refused staying empty shows no
                  ' duplicate box came up on the way back to 0, 1, 2.
                  Enter(d, d.txtPPR, "5")
                  Assert.Empty(refused)
                  Assert.Equal({0, 1, 2}, Enumerable.Range(0, 3).Select(Function(b) bitWay(b).SelectedIndex).ToArray())
              End Sub)
    End Sub

    <Fact>
    Public Sub AbsoluteBcdCodes()
        RunUI(Sub()
                  Dim f = MainWindow()
                  Dim d = Opened(Of HR820_SW.frmENC_ABS)(f.btnENC_ABS)
                  Dim said = Answer("OK", "Yes")
                  d.btnCode.PerformClick()
                  ' Two clicks step past Gray to BCD 0...N-1, whose cap of 99 is the largest
                  ' two-digit BCD count in eight bits; the third click, after N is 20, moves on to
                  ' BCD 1..N.
                  d.btnCode.PerformClick()
                  Assert.Equal("BCD  0...N-1", d.btnCode.Text)
                  Assert.Equal("Max: 99", said(0))
                  Enter(d, d.txtPPR, "20")
                  d.btnCode.PerformClick()
                  d.btnOK.PerformClick()
                  ' BCD 1..N with 20 codes: rows 8192 / 20 apart; code 12 reads 0x13 after the +1.
                  Dim row = CInt(Math.Ceiling(12 * 8192 / 20))
                  Assert.Equal({True, True, False, False, True}, Enumerable.Range(0, 5).Select(Function(w) f.EPROM_BIN(row, w)).ToArray())
              End Sub)
    End Sub

    Private Shared Function Custom(ByVal f As HR820_SW.frmCAM) As HR820_SW.frmENC_CUSTOM
        Return Opened(Of HR820_SW.frmENC_CUSTOM)(f.btnENC_CUSTOM)
    End Function

    Private Shared Sub SetRange(ByVal d As HR820_SW.frmENC_CUSTOM, ByVal start As String, ByVal [end] As String, ByVal button As Button)
        d.txtStart.Text = start
        d.txtEnd.Text = [end]
        ' Start and end are filled before the click because the button reads both boxes.
        button.PerformClick()
    End Sub

    <Fact>
    Public Sub CustomSignalIsDrawnViewedAndAddedIntoTheChosenWay()
        RunUI(Sub()
                  Dim f = MainWindow()
                  Dim d = Custom(f)
                  SetRange(d, "100", "200", d.btnSet1)
                  ' Set1 marks start to end inclusive: 100 and 200 are set, 99 and 201 are not;
                  ' the * on the dialog title marks unsaved edits, which Cancel checks further on.
                  Assert.True(f.EPROM_CUSTOM(100) And f.EPROM_CUSTOM(200) And Not f.EPROM_CUSTOM(99) And Not f.EPROM_CUSTOM(201))
                  Assert.EndsWith("*", d.Text)
                  ' An end below the start wraps through position 0.
                  SetRange(d, "8100", "5", d.btnSet1)
                  Assert.True(f.EPROM_CUSTOM(8191) And f.EPROM_CUSTOM(0) And f.EPROM_CUSTOM(5) And Not f.EPROM_CUSTOM(6))
                  ' Set0 clears 0 to 150 inclusive, taking 5 and 150 but leaving 151 to 200 and
                  ' 8100 to 8191 set.
                  SetRange(d, "0", "150", d.btnSet0)
                  Assert.False(f.EPROM_CUSTOM(5) Or f.EPROM_CUSTOM(150))

                  Dim said = Answer("Yes", "Yes", "Yes")
                  d.cmbWAY.SelectedIndex = 3
                  d.btnOK.PerformClick()
                  ' OK copies the signal into way 3 row for row, as both have 8192 positions.
                  Assert.True(f.EPROM_BIN(151, 3) And f.EPROM_BIN(8191, 3) And Not f.EPROM_BIN(150, 3))
                  Assert.Equal("CUST3", f.panelCol.Controls(3).Text)
                  d.btnClear.PerformClick()
                  Assert.False(f.EPROM_CUSTOM(8191))
                  d.cmbWayGet.SelectedIndex = 3
                  ' After Clear the signal is empty, so what Get brings back can only come from
                  ' way 3; said(2) is the box Get raises.
                  d.btnGet.PerformClick()
                  Assert.Equal(HR820_SW.Messaggi.msg_CUSTOM_IMPORT(0), said(2))
                  Assert.True(f.EPROM_CUSTOM(151) And Not f.EPROM_CUSTOM(150))

                  ' Zoom and pan: keys, wheel, Ctrl+wheel, double click.
                  Dim field = Function(name As String) CInt(GetType(HR820_SW.frmENC_CUSTOM).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(d))
                  ' Private fields are read by reflection: Up takes ZoomValue to 200, and Left
                  ' moves the shown middle to 1024.
                  Press(d, Keys.Up)
                  Assert.Equal(200, field("ZoomValue"))
                  Press(d, Keys.Left)
                  Assert.Equal(1024, field("posToShowMid"))
                  Xdo("mousemove " & OnScreen(d.txtStart) & " click 1")
                  ' The click on txtStart comes first, then wheel button 4 over pbWaveform pans
                  ' the view 64 positions, to 1088.
                  Xdo("mousemove " & OnScreen(d.pbWaveform) & " click 4")
                  Assert.Equal(1024 + 64, field("posToShowMid"))
                  Xdo("keydown ctrl click 4 keyup ctrl")
                  ' Ctrl with the wheel zooms instead of panning, doubling 200 to 400.
                  Assert.Equal(400, field("ZoomValue"))
                  Xdo("click --repeat 2 1")
                  Assert.Equal(0, field("posToShowMid"))
              End Sub)
    End Sub

    <Fact>
    Public Sub CustomSignalCsvExportAndImportGiveTheSameSignal()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "cam-test.csv")
        File.Delete(path)
        RunUI(Sub()
                  Dim f = MainWindow()
                  Dim d = Custom(f)
                  ' Ranges at the very first and very last positions test both edges of the
                  ' export.
                  SetRange(d, "0", "0", d.btnSet1)
                  SetRange(d, "100", "200", d.btnSet1)
                  SetRange(d, "8000", "8191", d.btnSet1)
                  Dim signal = CType(f.EPROM_CUSTOM.Clone(), Boolean())
                  Dim said = Answer(path & ">Save", "Yes", path & ">Open", "OK")
                  d.btnExportData.PerformClick()
                  ' Each set range is written as a row of quoted start, end and value, so 100 to
                  ' 200 set to 1 gives '100','200','1'.
                  Assert.Contains("'100','200','1'", File.ReadAllLines(path))
                  d.btnClear.PerformClick()
                  d.btnImportData.PerformClick()
                  Assert.Equal(HR820_SW.Messaggi.msg_CSV_LOADED(0), said(3))
                  ' After Clear, the import alone restores the saved copy exactly, edges included.
                  Assert.Equal(signal, f.EPROM_CUSTOM)
              End Sub)
    End Sub

    <Fact>
    Public Sub CustomSignalInQuarterDegrees()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "cam-test-angle.csv")
        File.Delete(path)
        RunUI(Sub()
                  Dim f = MainWindow()
                  Dim d = Custom(f)
                  Dim said = Answer("Yes", "Yes", "Yes", path & ">Save", path & ">Open", "OK", "Yes", "No", "Yes")
                  d.radModeAngle.PerformClick()
                  ' Angle mode counts in quarter degrees, so the last position shown is 359.75.
                  Assert.Equal("359.75", d.txtEnd.Text)
                  ' A typed "." or "," is the decimal mark, once.
                  d.txtStart.Text = ""
                  Xdo("mousemove " & OnScreen(d.txtStart) & " click 1 type 10.,5")
                  ' The comma typed after the dot is refused, since one decimal mark is already
                  ' there.
                  Assert.Equal("10.5", d.txtStart.Text)
                  ' Degrees: 10 to 20 sets the quarter positions 40 to 79.
                  SetRange(d, "10", "20", d.btnSet1)
                  ' Each degree is four positions, so 10° starts at 40, and 79 (19.75°) is the
                  ' last set: the end degree itself is left out.
                  Assert.True(f.EPROM_CUSTOM(40) And f.EPROM_CUSTOM(79) And Not f.EPROM_CUSTOM(39) And Not f.EPROM_CUSTOM(80))
                  ' Added on the 8192 grid the signal is stretched and named CANG.
                  d.cmbWAY.SelectedIndex = 2
                  d.btnOK.PerformClick()
                  ' Stretched, position 40 lands near 40 * 8192 / 1440 ≈ 227.6 and position 80
                  ' near 455.1, so row 300 is high while rows 200 and 460 are low.
                  Assert.True(f.EPROM_BIN(300, 2) And Not f.EPROM_BIN(200, 2) And Not f.EPROM_BIN(460, 2))
                  Assert.Equal("CANG2", f.panelCol.Controls(2).Text)
                  ' INVERT on a CANG way sets a cell and clears it again.
                  f.radCELLToggle.PerformClick()
                  Cell(f, 0, 2).PerformClick()
                  Assert.True(f.EPROM_BIN(0, 2))
                  Cell(f, 0, 2).PerformClick()
                  Assert.False(f.EPROM_BIN(0, 2))

                  ' With the CAM view in ANGLE mode too, it goes in as it is, named CUST.
                  f.radResolution2.PerformClick()
                  SetRange(d, "10", "20", d.btnSet1)
                  Dim signal = CType(f.EPROM_CUSTOM.Clone(), Boolean())
                  d.btnExportData.PerformClick()
                  ' Set0 over the whole 0 to 359.75 range clears the signal, so the import alone
                  ' has to rebuild it.
                  SetRange(d, "0", "359.75", d.btnSet0)
                  d.btnImportData.PerformClick()
                  Assert.Equal(signal, f.EPROM_CUSTOM)
                  d.btnOK.PerformClick()
                  ' Without stretching, rows equal positions: 40 to 79.
                  Assert.True(f.EPROM_BIN(40, 2) And f.EPROM_BIN(79, 2) And Not f.EPROM_BIN(80, 2))
                  Assert.Equal("CUST2", f.panelCol.Controls(2).Text)

                  ' Unsaved edits: No keeps the dialog open, Yes closes it.
                  d.btnCancel.PerformClick()
                  ' said(7) is the unsaved-edits question answered No; the next Cancel takes the
                  ' last Yes.
                  Assert.Equal(HR820_SW.Messaggi.msg_CUSTOM_UNSAVED(0), said(7))
                  Assert.True(d.Visible)
                  d.btnCancel.PerformClick()
                  Assert.True(d.IsDisposed)
              End Sub)
    End Sub
End Class
