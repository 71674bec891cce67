' Sends a cam table and a password to the connected device over the serial port SP1. It also saves
' and loads the table as a text file and switches the interface language. The table lives in
' EPROM_BIN, a grid of Boolean cells with one row per position and one column per way. A write
' packs each row into one byte of EPROM_GRAY, then steps through USB_CAM_PROG_Procedure. Every
' send sets USB_ExpectedByte, and most also set USB_State, before writing, so the reply can be
' matched to its request.
Imports System.Globalization
Imports System.Threading
Imports System.IO
Partial Public Class frmCAM
    Inherits System.Windows.Forms.Form

#Region "USB Programming"

    Private Sub btnWrite_Click(sender As System.Object, e As System.EventArgs) Handles btnWrite.Click
        Dim StartAddress As Object
        Dim Address As Integer
        Dim EPROMAddress As Integer
        Dim i As Integer
        Dim Table_AngleToPulse As Decimal = 0.17578125D

        ' When the port is closed, only the device buttons are disabled. btnConnect is left as it
        ' is, so the user can still connect.
        If SP1.IsOpen = False Then
            MsgBox(msg_ENC_NOT_CONNECTED(CodiceLingua), MsgBoxStyle.Information, msg_ATTENTION(CodiceLingua))
            led_Connection.Image = myManager.GetObject("Led_GREEN_OFF")
            btnRead.Enabled = False
            btnWrite.Enabled = False
            btnPWD_Read.Enabled = False
            btnPWD_Write.Enabled = False
            Exit Sub
        End If

        ' While a transfer runs, every button that sends to the device is disabled, btnConnect
        ' included, so no second request starts from them while replies are outstanding.
        btnConnect.Enabled = False
        btnRead.Enabled = False
        btnWrite.Enabled = False
        btnPWD_Read.Enabled = False
        btnPWD_Write.Enabled = False
        led_Connection.Image = myManager.GetObject("Led_ORANGE_ON")

        ProgressBar1.Value = 0
        ' This maximum lasts only until state 0 of USB_CAM_PROG_Procedure, which sets it to the
        ' full xPulse_AbsResolution.
        ProgressBar1.Maximum = xPulse_AbsResolution / 16

        ' xPulse_ProgrammingTime is reset just before tmr_Program is enabled.
        xPulse_ProgrammingTime = 0

        tmr_Program.Enabled = True

        For StartAddress = 0 To xPulse_AbsResolution - 1
            Address = StartAddress
            EPROMAddress = StartAddress
            ' In angle mode each address reads a scaled row, EPROMAddress = Fix(StartAddress ×
            ' 0.17578125), and Fix truncates. Addresses 0 to 5 all read row 0 (5 × 0.17578125 =
            ' 0.87890625), address 6 reads row 1 (1.0546875), and address 8191 reads row 1439.
            If (ModeAngleOn = True) Then
                EPROMAddress = Fix((StartAddress * Table_AngleToPulse))
            End If
            ' Bit i of the byte holds way i, and Convert.ToByte turns True into 1 and False into
            ' 0. With ways 0 and 2 set and the rest clear, the byte is 1 + 4 = 5.
            EPROM_GRAY(Address) = 0
            For i = 0 To 7
                EPROM_GRAY(Address) += Convert.ToByte(EPROM_BIN(EPROMAddress, i)) << (i And 7)
            Next

        Next


        ' Only state 0 is sent from here. States 1, 2 and 3 each need their own call of
        ' USB_CAM_PROG_Procedure.
        USB_CAM_PROG_Procedure(0)

    End Sub

    ''' <summary>
    ''' Runs one step of the table write per call: 0 turns KOM off, 1 sends the EPROM clear command,
    ''' 2 sends one 16-byte block, and 3 turns KOM on. Each step only sends its command. A Stato
    ''' above 3 does nothing.
    ''' </summary>
    Private Sub USB_CAM_PROG_Procedure(Stato As Byte)

        Select Case Stato

            Case 0
                ' From here the bar counts addresses, not blocks, because state 2 sets Value to
                ' the start address of each block it sends.
                ProgressBar1.Maximum = xPulse_AbsResolution
                ProgressBar1.Value = 0
                USB_KOM_DISABLE()

            Case 1
                USB_CLEAR_EPROM()

            Case 2
                ' Each call sends 16 bytes, so USB_TX_CAM_StartAddr has to advance by 16 between
                ' calls to cover the table. It must leave 16 entries of EPROM_GRAY from that
                ' address.
                USB_SEND_CAM16(USB_TX_CAM_StartAddr)
                ProgressBar1.Value = USB_TX_CAM_StartAddr

            Case 3
                USB_KOM_ENABLE()

        End Select

    End Sub

    ''' <summary>
    ''' Sends the single connection-request byte. The array has two elements, but only command(0) is
    ''' written. USB_ExpectedByte and USB_State are set first, so the reply is read as a 5-byte
    ''' connection answer.
    ''' </summary>
    Private Sub fUSB_REQ_CONNECTION()
        Dim command(1) As Byte
        USB_ExpectedByte = 5
        USB_State = USB_REQ_CONNECTION
        command(0) = CMD_TX_ReqConnection
        ' On Error Resume Next makes a failing Write, such as one on a closed port, return
        ' silently with nothing sent.
        On Error Resume Next
        SP1.Write(command, 0, 1)
    End Sub


    ''' <summary>
    ''' Same shape as fUSB_REQ_CONNECTION, but with the password request command; the answer is
    ''' again 5 bytes.
    ''' </summary>
    Private Sub fUSB_REQ_PASSWORD()
        Dim command(1) As Byte
        USB_ExpectedByte = 5
        USB_State = USB_REQ_PASSWORD
        command(0) = CMD_TX_Req_PASSWORD
        On Error Resume Next
        SP1.Write(command, 0, 1)
    End Sub

    ''' <summary>
    ''' Asks for 16 table bytes starting at Address. It sends the command, then the high byte and
    ''' the low byte of the address (0x1234 goes out as 0x12, 0x34), and expects 3 + 16 = 19 bytes
    ''' back. USB_State is left as it was. The address must stay below 65536, or the high byte no
    ''' longer fits in a Byte and the conversion fails.
    ''' </summary>
    Private Sub USB_REQ_CAMME(Address As Integer)
        Dim command(3) As Byte
        USB_ExpectedByte = 3 + 16
        command(0) = CMD_TX_ReqCAM
        command(1) = Address >> 8
        command(2) = Address And &HFF
        SP1.Write(command, 0, 3)
    End Sub


    ''' <summary>
    ''' Writes a 5-byte frame: the KOM-off command followed by four zero bytes, since a new Byte
    ''' array starts at zero. The sixth element is never sent.
    ''' </summary>
    Private Sub USB_KOM_DISABLE()
        Dim command(5) As Byte
        USB_ExpectedByte = 5
        USB_State = USB_KOM_OFF
        command(0) = CMD_TX_KOM_OFF
        SP1.Write(command, 0, 5)
    End Sub

    ''' <summary>
    ''' Same frame layout as USB_KOM_DISABLE, with the KOM-on command and the USB_KOM_ON state.
    ''' </summary>
    Private Sub USB_KOM_ENABLE()
        Dim command(5) As Byte
        USB_ExpectedByte = 5
        USB_State = USB_KOM_ON
        command(0) = CMD_TX_KOM_ON
        SP1.Write(command, 0, 5)
    End Sub

    ''' <summary>
    ''' Same 5-byte frame, with the EPROM clear command and the USB_EPROM_ERASE state.
    ''' </summary>
    Private Sub USB_CLEAR_EPROM()
        Dim command(5) As Byte
        USB_ExpectedByte = 5
        USB_State = USB_EPROM_ERASE
        command(0) = CMD_TX_EPROMClear
        SP1.Write(command, 0, 5)
    End Sub

    ''' <summary>
    ''' Writes one table byte as a 5-byte frame: the command, the address high and low bytes,
    ''' EPROM_GRAY(Address), and a trailing zero.
    ''' </summary>
    Private Sub USB_SEND_CAM1(Address As Integer)
        Dim command(4) As Byte
        USB_ExpectedByte = 5
        USB_State = USB_CAM_SENDING
        command(0) = CMD_TX_USBtoEPROM_1
        command(1) = Address >> 8
        command(2) = Address And &HFF
        command(3) = EPROM_GRAY(Address)

        SP1.Write(command, 0, 5)
    End Sub

    ''' <summary>
    ''' Writes 16 consecutive table bytes in one 19-byte frame: the command, the address high and
    ''' low bytes, then EPROM_GRAY(Address) to EPROM_GRAY(Address + 15). The array has 20 elements,
    ''' but only the first 19 are written. The reply is a 5-byte answer, as for a single byte.
    ''' </summary>
    Private Sub USB_SEND_CAM16(Address As Integer)
        Dim i As Integer
        Dim command(19) As Byte
        USB_ExpectedByte = 5
        USB_State = USB_CAM_SENDING

        command(0) = CMD_TX_USBtoEPROM_16
        command(1) = Address >> 8
        command(2) = Address And &HFF
        For i = 0 To 15
            command(3 + i) = EPROM_GRAY(Address + i)
        Next
        SP1.Write(command, 0, 19)
    End Sub

    ''' <summary>
    ''' Same closed-port handling as btnWrite_Click. Here the LED turns green instead of orange, and
    ''' only the password request is sent.
    ''' </summary>
    Private Sub btnPWD_Read_Click(sender As System.Object, e As System.EventArgs) Handles btnPWD_Read.Click

        If SP1.IsOpen = False Then
            MsgBox(msg_ENC_NOT_CONNECTED(CodiceLingua), MsgBoxStyle.Information, msg_ATTENTION(CodiceLingua))
            led_Connection.Image = myManager.GetObject("Led_GREEN_OFF")
            btnRead.Enabled = False
            btnWrite.Enabled = False
            btnPWD_Read.Enabled = False
            btnPWD_Write.Enabled = False
            Exit Sub
        End If

        tmr_Program.Enabled = True
        xPulse_ProgrammingTime = 0

        btnConnect.Enabled = False
        btnRead.Enabled = False
        btnWrite.Enabled = False
        btnPWD_Read.Enabled = False
        btnPWD_Write.Enabled = False
        led_Connection.Image = myManager.GetObject("Led_GREEN_ON")


        fUSB_REQ_PASSWORD()

    End Sub

    ''' <summary>
    ''' Sends PASSWORD in one 5-byte frame, with the same closed-port handling and button locking as
    ''' btnWrite_Click.
    ''' </summary>
    Private Sub btnPWD_Write_Click(sender As System.Object, e As System.EventArgs) Handles btnPWD_Write.Click
        Dim command(5) As Byte


        If SP1.IsOpen = False Then
            MsgBox(msg_ENC_NOT_CONNECTED(CodiceLingua), MsgBoxStyle.Information, msg_ATTENTION(CodiceLingua))
            led_Connection.Image = myManager.GetObject("Led_GREEN_OFF")
            btnRead.Enabled = False
            btnWrite.Enabled = False
            btnPWD_Read.Enabled = False
            btnPWD_Write.Enabled = False
            Exit Sub
        End If

        btnConnect.Enabled = False
        btnRead.Enabled = False
        btnWrite.Enabled = False
        btnPWD_Read.Enabled = False
        btnPWD_Write.Enabled = False
        led_Connection.Image = myManager.GetObject("Led_ORANGE_ON")

        ' The progress bar and the timer are reset as for a table write.
        ProgressBar1.Value = 0
        ProgressBar1.Maximum = xPulse_AbsResolution / 16

        xPulse_ProgrammingTime = 0

        tmr_Program.Enabled = True

        USB_ExpectedByte = 5
        USB_State = USB_TX_PASSWORD
        command(0) = CMD_TX_PASSWORD
        ' The four password bytes go out most significant first: 12345678 (hex 00BC614E) is sent
        ' as 0x00, 0xBC, 0x61, 0x4E.
        command(1) = (PASSWORD >> 24) And &HFF
        command(2) = (PASSWORD >> 16) And &HFF
        command(3) = (PASSWORD >> 8) And &HFF
        command(4) = (PASSWORD And &HFF)
        SP1.Write(command, 0, 5)

    End Sub

    Private Sub txtPWD_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtPWD.TextChanged
        Dim pwd As UInt32
        ' An empty box leaves PASSWORD unchanged, so this is the one case where PASSWORD and the
        ' box text can differ.
        If txtPWD.Text = "" Then Exit Sub
        ' Text that is not a number up to 4294967295, such as a typed letter, is refused: the box
        ' goes back to PASSWORD, with the caret at its end. Leading zeros are removed when the
        ' text is written back, so "0012" becomes "12".
        If Not UInt32.TryParse(txtPWD.Text, pwd) Then
            txtPWD.Text = Convert.ToString(PASSWORD)
            txtPWD.SelectionStart = txtPWD.TextLength
            Exit Sub
        End If
        ' The limit is exclusive, so 99999999 itself is cut to 9999999. A ninth digit is dropped,
        ' from the box and from PASSWORD: 123456789 becomes 12345678.
        If pwd < 99999999 Then
            txtPWD.Text = Convert.ToString(pwd)
        Else
            pwd = pwd \ 10
            txtPWD.Text = Convert.ToString(pwd)
        End If
        PASSWORD = pwd

    End Sub

#End Region

#Region "Toolbar e menu"

    ''' <summary>
    ''' After a Yes (No is the default button), it clears every cell to False, renames the ways
    ''' WAY0, WAY1 and so on, and redraws through TABLE_Update. Clearing NomeFile and disabling Save
    ''' means the next save has to go through Save as.
    ''' </summary>
    Private Sub NuovoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NuovoToolStripMenuItem.Click

        Dim i As Integer
        Dim n As Object
        If MsgBox(msg_NEW_File(CodiceLingua), MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, msg_ATTENTION(CodiceLingua)) = vbYes Then

            For i = 0 To RowsNumber - 1
                For n = 0 To gColsNumber - 1
                    EPROM_BIN(i, n) = False
                Next
            Next

            For n = 0 To gColsNumber - 1
                ArrayColButton(n).Text = "WAY" & n
            Next
            TABLE_Update()
            NomeFile = ""
            SalvaToolStripMenuItem.Enabled = False
            SalvaToolStripButton.Enabled = False
            Me.Text = FormText
        End If
    End Sub

    Private Sub NuovoToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles NuovoToolStripButton.Click
        ' The toolbar button reuses the menu handler, which does not use its sender or e.
        NuovoToolStripMenuItem_Click(New Object, New System.EventArgs)
    End Sub

    Private Sub SalvaToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SalvaToolStripButton.Click
        Dim strout As StreamWriter
        Dim i As Integer
        Dim n As Object
        Dim buffer As String


        ' In Visual Basic string comparison, an empty NomeFile equals Nothing. After New, this
        ' branch is therefore skipped and the save dialog opens instead.
        If NomeFile <> Nothing Then

            ' StreamWriter replaces any existing file at NomeFile.
            strout = New StreamWriter(NomeFile)

            ProgressBar1.Value = 0
            ProgressBar1.Maximum = RowsNumber - 1

            strout.WriteLine("CAM File")
            strout.WriteLine()
            strout.WriteLine("#Resolution#")
            strout.WriteLine(RowsNumber)
            strout.WriteLine()
            strout.WriteLine("#Ways Names#")
            For n = 0 To gColsNumber - 1
                strout.WriteLine(ArrayColButton(n).Text)
            Next
            strout.WriteLine()
            strout.WriteLine("#Ways Data#")
            For i = 0 To RowsNumber - 1
                buffer = ""
                For n = 0 To gColsNumber - 1
                    ' Each row is one character per way, "1" for True and "0" for False. A row of
                    ' eight ways with ways 0 and 2 set is written as "10100000".
                    buffer = buffer & Convert.ToByte(EPROM_BIN(i, n))
                Next
                strout.WriteLine(buffer)
                ProgressBar1.Value = i
            Next

            strout.Close()
            Me.Text = FormText & " - " & NomeFile


            SalvaToolStripButton.Enabled = True
            SalvaToolStripMenuItem.Enabled = True

        Else
            SaveFileDialog1.ShowDialog()
        End If


    End Sub

    Private Sub SaveFileDialog1_FileOk(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk
        NomeFile = SaveFileDialog1.FileName
        ' The dialog's OK stores the chosen path first, so the save it then runs takes the writing
        ' branch.
        SalvaToolStripButton_Click(New Object, New System.EventArgs)
    End Sub

    Private Sub SalvaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SalvaToolStripMenuItem.Click
        SalvaToolStripButton_Click(New Object, New System.EventArgs)
    End Sub

    Private Sub EsciToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EsciToolStripMenuItem.Click
        ' Closes as the close box does, so frmCAM_Closing asks to save unsaved changes.
        Me.Close()
    End Sub

    Private Sub SalvaconnomeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SalvaconnomeToolStripMenuItem.Click

        ' Save as always asks for a name, even when NomeFile is already set.
        SaveFileDialog1.ShowDialog()

    End Sub

    Private Sub ApriToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ApriToolStripButton.Click
        OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub ApriToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ApriToolStripMenuItem.Click
        OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        Dim n As Integer
        ' There is room for 8209 lines, the array grows for a longer file.
        Dim Lines(8208) As String
        Dim j As Object


        n = 0
        ' NomeFile takes the path only for a CAM file, so Save never writes over an "ENC" or
        ' unrecognised file.
        Dim strmin As StreamReader


        strmin = New StreamReader(OpenFileDialog1.FileName)

        Do While strmin.Peek() <> -1
            If n > UBound(Lines) Then ReDim Preserve Lines(n)
            Lines(n) = strmin.ReadLine
            n = n + 1
        Loop
        strmin.Close()

        Select Case Mid(Lines(0), 1, 3)

            Case "CAM"

                NomeFile = OpenFileDialog1.FileName
                RowsNumber = Lines(3)

                ' The way names stand on lines 6 to 13, where Save writes them.
                For n = 0 To gColsNumber - 1
                    ArrayColButton(n).Text = Lines(6 + n)
                Next

                For n = 0 To RowsNumber - 1
                    For j = 0 To gColsNumber - 1
                        ' Each cell takes one character of its row, converted to Boolean: "1"
                        ' becomes True and "0" becomes False.
                        EPROM_BIN(n, j) = Mid(Lines(16 + n), j + 1, 1)
                    Next
                Next

                Me.Text = FormText & " - " & NomeFile
                TABLE_Update()

            Case "ENC"

                ' An "ENC" file is refused with a message, and any other type is ignored silently.
                ' In both cases the table, NomeFile and the Save buttons stay as they were.
                MsgBox(msg_OPEN_File_Error(CodiceLingua), MsgBoxStyle.Exclamation, msg_ATTENTION(CodiceLingua))
                Exit Sub

            Case Else
                Exit Sub

        End Select

        ' Save is enabled here only after a CAM file has loaded.
        SalvaToolStripButton.Enabled = True
        SalvaToolStripMenuItem.Enabled = True
    End Sub
#End Region

#Region "Language"


    ''' <summary>
    ''' Handles all four language items. sender.name is read late-bound and picks the culture and
    ''' CodiceLingua: 0 English, 1 Italian, 2 German, 3 Spanish. Both CurrentCulture and
    ''' CurrentUICulture are set, so formatting and resources change together.
    ''' </summary>
    Private Sub LanguageToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EnglishToolStripMenuItem.Click, ItalianoToolStripMenuItem.Click, DeutschToolStripMenuItem.Click, EspañolToolStripMenuItem.Click
        Dim name As Object
        Dim frm As frmCAM

        ' CambioLinguaInCorso stays True until LanguageButton_Update sets it back to False.
        CambioLinguaInCorso = True

        name = sender.name

        Select Case name
            Case "EnglishToolStripMenuItem"
                Thread.CurrentThread.CurrentCulture = New CultureInfo("en-GB")
                Thread.CurrentThread.CurrentUICulture = New CultureInfo("en-GB")
                CodiceLingua = 0
            Case "ItalianoToolStripMenuItem"
                Thread.CurrentThread.CurrentCulture = New CultureInfo("it-IT")
                Thread.CurrentThread.CurrentUICulture = New CultureInfo("it-IT")
                CodiceLingua = 1
            Case "DeutschToolStripMenuItem"
                Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
                Thread.CurrentThread.CurrentUICulture = New CultureInfo("de-DE")
                CodiceLingua = 2
            Case "EspañolToolStripMenuItem"
                Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
                Thread.CurrentThread.CurrentUICulture = New CultureInfo("es-ES")
                CodiceLingua = 3
        End Select

        ' The form is recreated so that its controls load their resources under the new UI
        ' culture. The new form becomes the default instance (frmCAM.X) that the dialogs and the
        ' Shared subs use, and it opens before this one closes, so the program goes on.
        frm = New frmCAM
        My.Forms.m_frmCAM = frm
        frm.Show()

        Me.Dispose()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Derives CodiceLingua, the button texts and the single checked language item from
    ''' CurrentCulture.Name, which the click handler sets together with the UI culture. Any other
    ''' culture leaves the code, the texts and the check marks as they were, but it still clears
    ''' CambioLinguaInCorso.
    ''' </summary>
    Private Sub LanguageButton_Update()
        Select Case CultureInfo.CurrentCulture.Name
            Case "en-GB"
                CodiceLingua = 0
                LanguageButtonText_EN()
                EnglishToolStripMenuItem.Checked = True
                ItalianoToolStripMenuItem.Checked = False
                DeutschToolStripMenuItem.Checked = False
                EspañolToolStripMenuItem.Checked = False
            Case "it-IT"
                CodiceLingua = 1
                LanguageButtonText_IT()
                EnglishToolStripMenuItem.Checked = False
                ItalianoToolStripMenuItem.Checked = True
                DeutschToolStripMenuItem.Checked = False
                EspañolToolStripMenuItem.Checked = False
            Case "de-DE"
                CodiceLingua = 2
                LanguageButtonText_DE()
                EnglishToolStripMenuItem.Checked = False
                ItalianoToolStripMenuItem.Checked = False
                DeutschToolStripMenuItem.Checked = True
                EspañolToolStripMenuItem.Checked = False
            Case "es-ES"
                CodiceLingua = 3
                LanguageButtonText_ES()
                EnglishToolStripMenuItem.Checked = False
                ItalianoToolStripMenuItem.Checked = False
                DeutschToolStripMenuItem.Checked = False
                EspañolToolStripMenuItem.Checked = True
        End Select

        CambioLinguaInCorso = False

    End Sub

    ''' <summary>
    ''' Sets the English texts of the listed controls. Any control not listed keeps its current
    ''' text.
    ''' </summary>
    Private Sub LanguageButtonText_EN()

        btnENC_CUSTOM.Text = "Custom Sign."
        btnENC_HALL.Text = "HALL Encoder"
        btnENC_ABS.Text = "ABS Encoder"
        btnENC_INC.Text = "INC Encoder"

        grpCELLClickMode.Text = "CELL Left-Click Action"
        radCELLToggle.Text = "Negate"
        radCELLClear.Text = "Set to 0"
        radCELLSet.Text = "Set to 1"
        radCELLNone.Text = "None"

        grpCAMView.Text = "CAM View"
        lblZoom.Text = "100%"

        btnZoomMinus.Text = "-"
        btnZoomPlus.Text = "+"

        grpCAMResolution.Text = "CAM Mode"
        radResolution2.Text = "ANGLE Mode 0.25°"
        radResolution1.Text = "FULL Mode 8192"

        StatusStrip1.Text = "StatusStrip1"
        ToolStripStatusLabel1.Text = "Selected Cells:"
        StatusLabel1.Text = "Label1"

        MenuStrip1.Text = "MenuStrip1"
        FileToolStripMenuItem1.Text = "&File"
        NuovoToolStripMenuItem.Text = "&New"
        ApriToolStripMenuItem.Text = "&Open"
        SalvaToolStripMenuItem.Text = "&Save"
        SalvaconnomeToolStripMenuItem.Text = "Save &as"
        EsciToolStripMenuItem.Text = "&Exit"
        ModificaToolStripMenuItem.Text = "&Edit"
        AnnullaToolStripMenuItem.Text = "&Undo"
        RipristinaToolStripMenuItem.Text = "&Redo"
        TagliaToolStripMenuItem.Text = "&Cut"
        CopiaToolStripMenuItem.Text = "&Copy"
        IncollaToolStripMenuItem.Text = "&Paste"
        SelezionatuttoToolStripMenuItem.Text = "Select &all"
        StrumentiToolStripMenuItem.Text = "&Tool"
        ResolutionModeToolStripMenuItem.Text = "Resolution Mode"
        ToolStripMenu025g.Text = "0.25°"
        ToolStripMenu8192.Text = "8192"

        ToolStripMenuItem.Text = "&?"
        SommarioToolStripMenuItem.Text = "&Sommario"
        IndiceToolStripMenuItem.Text = "&Indice"
        CercaToolStripMenuItem.Text = "&Cerca"
        InformazionisuToolStripMenuItem.Text = "&Informazioni su..."

        ToolStrip1.Text = "ToolStrip1"
        NuovoToolStripButton.Text = "&Nuovo"
        ApriToolStripButton.Text = "&Apri"
        SalvaToolStripButton.Text = "&Salva"
        StampaToolStripButton.Text = "&Stampa"
        TagliaToolStripButton.Text = "&Taglia"
        CopiaToolStripButton.Text = "&Copia"
        IncollaToolStripButton.Text = "&Incolla"

        ckTips.Text = "Show tips"

        btnRead.Text = "Read"
        btnWrite.Text = "Write"

        btnConnect.Text = "Connect"

        ctxtCAM_WAYRename.Text = "WAY Rename"
        ctxtCAM_WAYClear.Text = "WAY to 0"
        ctxtCAM_WAYSet.Text = "WAY to 1"
        ctxtCAM_WAYToggle.Text = "WAY Negate"
        ctxtCAM_WAYShift.Text = "Way Shift..."
        ctxtCAM_WAYCopy.Text = "WAY Copy"
        ctxtCAM_WAYCut.Text = "WAY Cut"
        ctxtCAM_WAYPaste.Text = "WAY Paste"


        GroupBox1.Text = "PASSWORD"
        btnPWD_Read.Text = "Read"
        btnPWD_Write.Text = "Write"


        grpWAYEdit.Text = "WAY Edit"
        btnWAYShift.Text = "Shift"
        btnWAYToggle.Text = "Invert"
        btnWAYSet.Text = "Set to 1"
        btnWAYClear.Text = "Set to 0"


        grpFunctionIncremental.Text = "Special Functions"

        LanguageToolStripMenuItem.Text = "Language"

    End Sub

    ''' <summary>
    ''' Italian counterpart of LanguageButtonText_EN. It sets fewer controls, for example not
    ''' StatusStrip1, MenuStrip1 or ToolStrip1, so those keep whatever text they already had.
    ''' </summary>
    Private Sub LanguageButtonText_IT()

        btnENC_CUSTOM.Text = "Arbitrari"
        btnENC_HALL.Text = "Hall sim."
        btnENC_ABS.Text = "Assoluto"
        btnENC_INC.Text = "Incrementale"

        grpCELLClickMode.Text = "Mouse tasto sx"
        radCELLToggle.Text = "Inverti"
        radCELLClear.Text = "Imposta a 0"
        radCELLSet.Text = "Imposta a 1"
        radCELLNone.Text = "Nullo"

        grpCAMView.Text = "Vista Camme"
        lblZoom.Text = "100%"

        btnZoomMinus.Text = "-"
        btnZoomPlus.Text = "+"

        grpCAMResolution.Text = "Risoluzione Camme"
        radResolution2.Text = "0.25 gradi"
        radResolution1.Text = "8192 passi"

        ToolStripStatusLabel1.Text = "Celle selezionate:"


        FileToolStripMenuItem1.Text = "&File"
        NuovoToolStripMenuItem.Text = "&Nuovo"
        ApriToolStripMenuItem.Text = "&Apri"
        SalvaToolStripMenuItem.Text = "&Salva"
        SalvaconnomeToolStripMenuItem.Text = "Save &come"
        EsciToolStripMenuItem.Text = "&Esci"
        ModificaToolStripMenuItem.Text = "&Modifica"
        AnnullaToolStripMenuItem.Text = "&Annulla"
        RipristinaToolStripMenuItem.Text = "&Ripeti"
        TagliaToolStripMenuItem.Text = "&Taglia"
        CopiaToolStripMenuItem.Text = "&Copia"
        IncollaToolStripMenuItem.Text = "&Incolla"
        SelezionatuttoToolStripMenuItem.Text = "Seleziona &tutto"
        StrumentiToolStripMenuItem.Text = "&Strumenti"
        ResolutionModeToolStripMenuItem.Text = "Selezione Risoluzione"
        ToolStripMenu025g.Text = "0.25°"
        ToolStripMenu8192.Text = "8192"
        ToolStripMenuItem.Text = "&?"
        SommarioToolStripMenuItem.Text = "&Sommario"
        IndiceToolStripMenuItem.Text = "&Indice"
        CercaToolStripMenuItem.Text = "&Cerca"
        InformazionisuToolStripMenuItem.Text = "&Informazioni su..."

        NuovoToolStripButton.Text = "&Nuovo"
        ApriToolStripButton.Text = "&Apri"
        SalvaToolStripButton.Text = "&Salva"
        StampaToolStripButton.Text = "&Stampa"
        TagliaToolStripButton.Text = "&Taglia"
        CopiaToolStripButton.Text = "&Copia"
        IncollaToolStripButton.Text = "&Incolla"

        ckTips.Text = "Mostra suggerimenti"

        btnRead.Text = "Leggi"
        btnWrite.Text = "Scrivi"

        btnConnect.Text = "Connetti"

        ctxtCAM_WAYRename.Text = "Rinomina camma"
        ctxtCAM_WAYClear.Text = "Camma a 0"
        ctxtCAM_WAYSet.Text = "Camma ad 1"
        ctxtCAM_WAYToggle.Text = "Inverti Camma"
        ctxtCAM_WAYShift.Text = "Trasla Camma..."
        ctxtCAM_WAYCopy.Text = "Copia Camma"
        ctxtCAM_WAYCut.Text = "Taglia Camma"
        ctxtCAM_WAYPaste.Text = "Incolla Camma"

        GroupBox1.Text = "PASSWORD"
        btnPWD_Read.Text = "Leggi"
        btnPWD_Write.Text = "Scrivi"

        grpWAYEdit.Text = "Modifica Camma"
        btnWAYShift.Text = "Trasla"
        btnWAYToggle.Text = "Inverti"
        btnWAYSet.Text = "Imposta ad 1"
        btnWAYClear.Text = "Imposta a 0"

        grpFunctionIncremental.Text = "Funzioni Speciali"

        LanguageToolStripMenuItem.Text = "Lingua"

    End Sub

#End Region


End Class
