''' <summary>Language menu, File > Exit and Tools > Resolution Mode.</summary>
Public Class LanguageAndMenuTests

    <Fact>
    Public Sub LanguageSwitchRebuildsTheWindowThatTheDialogsThenWriteInto()
        RunUI(Sub()
                  Dim first = MainWindow()
                  ' Choosing Italiano disposes the open window and opens a new frmCAM. That new
                  ' window becomes the default instance, and its language code is 1.
                  Dim f = Opened(Of HR820_SW.frmCAM)(first.ItalianoToolStripMenuItem)
                  Assert.True(first.IsDisposed)
                  Assert.Same(f, HR820_SW.My.MyProject.Forms.frmCAM)
                  Assert.True(f.Visible)
                  Assert.Equal("Connetti", f.btnConnect.Text)
                  Assert.Equal("Collega ENCODER", f.ToolTip1.GetToolTip(f.btnConnect))
                  Assert.Equal(1, HR820_SW.frmCAM.CodiceLingua)

                  ' The encoder dialog is answered on the new window. The overwrite box uses the
                  ' Italian message at index 1, and the result lands in way 0: its header reads
                  ' A2048 and row 2 is set.
                  f.btnENC_INC.PerformClick()
                  Pump(300)
                  Dim said = Answer("Yes")
                  HR820_SW.My.MyProject.Forms.frmENC_INC.btnOK.PerformClick()
                  Assert.Equal(HR820_SW.Messaggi.msg_WAY_OVERWRITE(1), said(0))
                  Assert.Equal("A2048", f.panelCol.Controls(0).Text)
                  Assert.True(f.EPROM_BIN(2, 0))

                  f = Opened(Of HR820_SW.frmCAM)(f.DeutschToolStripMenuItem)
                  Assert.Equal("Verbinden", f.btnConnect.Text)
                  f = Opened(Of HR820_SW.frmCAM)(f.EnglishToolStripMenuItem)
                  Assert.Equal("Connect", f.btnConnect.Text)
                  Assert.Equal("Connect to ENCODER", f.ToolTip1.GetToolTip(f.btnConnect))
              End Sub)
    End Sub

    <Fact>
    Public Sub ExitAsksToSaveOnlyWhenThereAreUnsavedChanges()
        RunUI(Sub()
                  Dim f = MainWindow()
                  ' Calling FormText_Update first is enough to make Exit ask about saving. The
                  ' second run skips it and gets no box.
                  f.FormText_Update()
                  Dim said = Answer("No")
                  f.EsciToolStripMenuItem.PerformClick()
                  Assert.Equal({"Save changes before exit?"}, said)
                  Assert.True(f.IsDisposed)
              End Sub)
        RunUI(Sub()
                  Dim f = MainWindow()
                  Dim said = Answer("No")
                  f.EsciToolStripMenuItem.PerformClick()
                  Assert.Empty(said)
                  Assert.True(f.IsDisposed)
              End Sub)
    End Sub

    <Fact>
    Public Sub ResolutionMenuSwitchesTheCamModeAndFollowsItWithItsCheckMark()
        RunUI(Sub()
                  Dim f = MainWindow()
                  Dim said = Answer("Yes", "Yes")
                  f.ToolStripMenu025g.PerformClick()
                  ' The English message is at index 0, which matches CodiceLingua 0 set by
                  ' MainWindow.
                  Assert.Equal(HR820_SW.Messaggi.msg_RESOLUTION_CHANGE(0), said(0))
                  ' At 0.25° per row, a full turn of 360° has 360 / 0.25 = 1440 rows.
                  Assert.Equal(1440, f.RowsNumber)
                  Assert.True(f.radResolution2.Checked And f.ToolStripMenu025g.Checked And Not f.ToolStripMenu8192.Checked)
                  ' The second control of panelRow shows the step between rows.
                  Assert.Equal("0.25°", f.panelRow.Controls(1).Text)
                  ' The second Yes answers the switch back to 8192 rows.
                  f.ToolStripMenu8192.PerformClick()
                  Assert.Equal(8192, f.RowsNumber)
                  Assert.True(f.radResolution1.Checked And f.ToolStripMenu8192.Checked And Not f.ToolStripMenu025g.Checked)
                  Assert.Equal("1", f.panelRow.Controls(1).Text)
              End Sub)
    End Sub
End Class
