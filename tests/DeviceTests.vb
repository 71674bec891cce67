''' <summary>Connect, Read, Write and Password against the device stand-in.</summary>
Public Class DeviceTests

    ''' <summary>Connect, answering the "device detected" box; returns its text.</summary>
    Private Shared Function Connect(ByVal f As HR820_SW.frmCAM) As String
        ' The device-detected box is answered OK, and the wait also needs btnRead enabled, so the
        ' caller starts only once the connection has finished, not just when the box shows.
        Dim said = Answer("OK")
        f.btnConnect.PerformClick()
        WaitUntil(Function() said.Count = 1 AndAlso f.btnRead.Enabled)
        Return said(0)
    End Function

    <Fact>
    Public Sub ConnectFindsTheDeviceAndEnablesTheTransfers()
        Using New Device()
            ' Two ports that can't be opened, listed before the device's: the search goes past them.
            Dim dead = {"/dev/ttyUSB8", "/dev/ttyUSB9"}
            ' Symlinks to /nonexistent under ttyUSB names make the port search meet ports that
            ' fail to open before /dev/ttyACM0; the Finally removes them even when an assertion
            ' fails, so later tests never see them.
            For Each port In dead
                Diagnostics.Process.Start("ln", "-sf /nonexistent " & port).WaitForExit()
            Next
            Try
                RunUI(Sub()
                          Dim f = MainWindow()
                          Dim said = Connect(f)
                          Assert.Contains("Firmware rev:  3", said)
                          Assert.Contains("resolution: 0" & Format(0.044, ".000") & "°", said)
                          Assert.True(f.btnWrite.Enabled And f.btnPWD_Read.Enabled And f.btnPWD_Write.Enabled)
                      End Sub)
            Finally
                Diagnostics.Process.Start("rm", "-f " & String.Join(" ", dead)).WaitForExit()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ConnectWithNoDeviceSaysEncoderNotFound()
        RunUI(Sub()
                  Dim f = MainWindow()
                  Dim said = Answer("OK")
                  f.btnConnect.PerformClick()
                  ' With no Device running, nothing is linked at /dev/ttyACM0, so every port
                  ' fails; the 10-second wait leaves room for the search to give up.
                  WaitUntil(Function() said.Count = 1, 10000)
                  Assert.Equal(HR820_SW.Messaggi.msg_ENC_NOT_CONNECTED(0), said(0))
                  Assert.False(f.btnRead.Enabled)
              End Sub)
    End Sub

    <Fact>
    Public Sub WriteThenReadGivesTheTableBackThroughReadsBitMapping()
        ' Read puts bit 0 in column 7, bits 1 to 5 in columns 6 to 2, bit 6 in 0 and bit 7 in 1;
        ' Write puts column i in bit i.
        Dim readColumn() As Integer = {7, 6, 5, 4, 3, 2, 0, 1}
        Using New Device()
            RunUI(Sub()
                      Dim f = MainWindow()
                      Connect(f)
                      For i = 0 To 8191
                          For j = 0 To 7
                              ' Column j holds bit j of the row number, and column 7 is also
                              ' flipped on every third row; row 3, for example, has columns 0, 1
                              ' and 7 set, so no two columns carry the same sequence and any swap
                              ' in the read mapping shows up.
                              f.EPROM_BIN(i, j) = ((i >> j) And 1) = 1 Xor (j = 7 And i Mod 3 = 0)
                          Next
                      Next
                      Dim table = CType(f.EPROM_BIN.Clone(), Boolean(,))
                      ' said(0) is the box that ends the write and said(2) the box that ends the
                      ' read.
                      Dim said = Answer("OK", "Yes", "OK")
                      f.btnWrite.PerformClick()
                      WaitUntil(Function() said.Count = 1)
                      Assert.Equal(HR820_SW.Messaggi.msg_ENC_PROG_OK(0), said(0))
                      f.NuovoToolStripMenuItem.PerformClick()
                      ' Row 1 had column 0 set in the table, so a false here shows New emptied the
                      ' grid before the read fills it again.
                      Assert.False(f.EPROM_BIN(1, 0))
                      f.btnRead.PerformClick()
                      WaitUntil(Function() said.Count = 3)
                      Assert.Equal(HR820_SW.Messaggi.msg_CAM_Read_OK(0), said(2))
                      For i = 0 To 8191
                          For j = 0 To 7
                              ' Each written column j comes back in column readColumn(j); bit 6,
                              ' written from column 6, is compared with column 0 after the read.
                              Assert.Equal(table(i, j), f.EPROM_BIN(i, readColumn(j)))
                          Next
                      Next
                  End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub PasswordWrittenIsReadBackAfterARestart()
        Using New Device()
            RunUI(Sub()
                      Dim f = MainWindow()
                      Connect(f)
                      ' A letter is refused; a ninth digit is dropped, from the box and from what is sent.
                      f.txtPWD.Text = "12"
                      f.txtPWD.Text = "12x"
                      Assert.Equal("12", f.txtPWD.Text)
                      f.txtPWD.Text = "123456789"
                      Assert.Equal("12345678", f.txtPWD.Text)
                      ' The private PASSWORD field is read by reflection to show that the value to
                      ' be sent is the cut 12345678, not 123456789.
                      Assert.Equal(12345678UI, GetType(HR820_SW.frmCAM).GetField("PASSWORD", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                      f.btnPWD_Write.PerformClick()
                      WaitUntil(Function() f.btnPWD_Read.Enabled)
                  End Sub)
            RunUI(Sub()
                      Dim f = MainWindow()
                      Assert.Equal("", f.txtPWD.Text)
                      Connect(f)
                      f.btnPWD_Read.PerformClick()
                      WaitUntil(Function() f.txtPWD.Text <> "")
                      Assert.Equal("12345678", f.txtPWD.Text)
                  End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ATransferWithNoAnswerEndsInTheCommunicationError()
        Using dev As New Device()
            RunUI(Sub()
                      Dim f = MainWindow()
                      Connect(f)
                      ' Freeze sends SIGSTOP, so the port stays open but no reply ever comes; the
                      ' read has to run out of time, hence the 60-second wait.
                      dev.Freeze()
                      Dim said = Answer("OK")
                      f.btnRead.PerformClick()
                      WaitUntil(Function() said.Count = 1, 60000)
                      Assert.Equal(HR820_SW.Messaggi.msg_ENC_PROG_ERROR(0), said(0))
                      ' btnConnect enabled again shows the failed transfer leaves the window ready
                      ' to connect anew.
                      Assert.True(f.btnConnect.Enabled)
                  End Sub)
        End Using
    End Sub
End Class
