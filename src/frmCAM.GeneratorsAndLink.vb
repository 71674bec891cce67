' Fills the form's shared bit table EPROM_BIN from generated encoder patterns, and drives a serial
' link that finds a device, reads its identity and moves its cam table in blocks of 16 rows.
' ENC_ABS and ENC_CUSTOM write columns of that table and then refresh the grid and the title.
' btnConnect_Click opens the first port and starts Timer1, which moves through the remaining ports
' until a connection reply handled in SP1_DataReceived stops it. btnRead_Click sets USB_State and
' requests the first block; each block reply then asks for the next one until the table is full.
' Meanwhile tmr_Program counts ticks and reports an error if the exchange runs past its timeout.
Partial Public Class frmCAM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes an absolute position code into up to eight columns. Each row gets a value scaled to
    ''' Resolution steps, which may be reversed, Gray-coded or packed as two BCD digits. Bit Way of
    ''' that value goes to column WayD(Way), and a WayD entry of 8 or more skips that bit. Example:
    ''' with RowsNumber 720 and Resolution 360, PPR is 2, so rows 4 and 5 both get value 2.
    ''' </summary>
    Public Shared Sub ENC_ABS(ByVal WayD() As Byte, ByVal Resolution As Integer, ByVal Leading As String, ByVal Code As String, ByVal Rename As Boolean)
        Dim PPR As Double
        Dim tempBYTE(8) As Boolean
        Dim Value As Integer
        ' PPR is the number of rows per code step; as a Double it also works when Resolution does
        ' not divide RowsNumber.
        PPR = frmCAM.RowsNumber / Resolution                  'Linea Corrente
        For Posit = 0 To frmCAM.RowsNumber - 1
            If Leading = "CW" Then
                Value = Int(Posit / PPR)
            Else
                ' Any Leading other than "CW" counts down: the last row gets value 0 and row 0
                ' gets the highest value.
                Value = Int((frmCAM.RowsNumber - Posit - 1) / PPR)
            End If
            If Code = "GRAY" Then
                Value = BinToGray(Value)
            End If
            If Code = "BCD0" Or Code = "BCD1" Then '- 0 : inizia da BCD 0 e arriva a BCD 60; - 1 : inizia da BCD 0 e arriva a BCD 59
                If Code = "BCD1" Then
                    ' BCD1 raises every value by one before packing, so row 0 starts at BCD 1
                    ' instead of 0.
                    Value = Value + 1
                End If
                If Value > 9 Then
                    Value = Value
                End If
                ' Puts the units digit in the low nibble and the tens in the high nibble: value 37
                ' gives 7 Or (3 << 4) = &H37.
                Value = (Value Mod 10) Or ((Value \ 10) << 4)
            End If
            'Duplica Ways
            For Way = 0 To 7
                If (WayD(Way) < 8) Then
                    ' Several bits can name the same column; in that case the higher Way, written
                    ' last, wins.
                    frmCAM.EPROM_BIN(Posit, WayD(Way)) = (Value >> Way) And (&H1)
                End If
            Next
        Next
        If Rename Then
            ' This loop reads WayD up to gColsNumber - 1, so the caller's array needs that many
            ' entries. Each renamed column is labelled "D" plus its bit index.
            For i = 0 To frmCAM.gColsNumber - 1
                If WayD(i) < 8 Then
                    frmCAM.ArrayColButton(WayD(i)).Text = "D" & i
                End If
            Next
        End If
        frmCAM.TABLE_Update()
        frmCAM.FormText_Update()
    End Sub

    Private Sub btnENC_CUSTOM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnENC_CUSTOM.Click
        frmENC_CUSTOM.Show()
    End Sub
    ''' <summary>
    ''' Copies the EPROM_CUSTOM pattern into column WayD. When Resolution equals RowsNumber, the
    ''' copy is row for row. When it equals RowsNumber2, row Posit reads entry Int(Posit *
    ''' RowsNumber2 / RowsNumber) and the label prefix becomes "CANG"; with a ratio of 2, row 3
    ''' takes entry 6. Any other Resolution leaves the column as it was, but the column is still
    ''' renamed and the grid refreshed.
    ''' </summary>
    Public Shared Sub ENC_CUSTOM(ByVal WayD As Byte, ByVal Rename As Boolean, ByVal Resolution As Integer)
        Dim ScaleRatio As Double
        Dim NamePrefix As String
        NamePrefix = "CUST"
        'Linee che cadono sulla traccia e linee che cadono fra due tracce
        If Resolution = frmCAM.RowsNumber Then
            For Posit = 0 To frmCAM.RowsNumber - 1
                frmCAM.EPROM_BIN(Posit, WayD) = frmCAM.EPROM_CUSTOM(Posit)
            Next
        ElseIf Resolution = frmCAM.RowsNumber2 Then
            NamePrefix = "CANG"
            ScaleRatio = (frmCAM.RowsNumber2 / frmCAM.RowsNumber)
            For Posit = 0 To frmCAM.RowsNumber - 1
                frmCAM.EPROM_BIN(Posit, WayD) = frmCAM.EPROM_CUSTOM(Int(Posit * ScaleRatio))
            Next
        End If
        If Rename Then
            frmCAM.ArrayColButton(WayD).Text = NamePrefix & WayD
        End If
        frmCAM.TABLE_Update()
        frmCAM.FormText_Update()
    End Sub
    ''' <summary>
    ''' Parses one reply, but only once at least USB_ExpectedByte bytes are waiting. The first byte
    ''' is the command. For a block reply, the next two bytes are the start address, high byte
    ''' first, and the rest go into USB_RX_CAM from index 0. For any other command, the rest go into
    ''' USB_RX from index 1, so USB_RX(n) is the nth byte after the command. The Select Case then
    ''' dispatches on the command, and ACKs and block replies use USB_State to pick the next step.
    ''' </summary>
    Private Sub SP1_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SP1.DataReceived

        Dim Buffer_Count As Integer
        Dim PeekData As String = ""

        ' The port raises this event on a worker thread; the reply is handled on the form's
        ' thread, which owns the timers and controls it changes.
        If InvokeRequired Then
            BeginInvoke(New Action(Sub() SP1_DataReceived(sender, e)))
            Exit Sub
        End If

        ' With fewer bytes waiting nothing is read, so they stay in the port for a later event or
        ' timer tick.
        If SP1.BytesToRead >= USB_ExpectedByte Then
            USB_ReceivedCommand = SP1.ReadByte
            If USB_ReceivedCommand = CMD_RX_EPROMtoUSB Then
                ' Firmware 2.1.3 [27.04.2019]
                USB_RX_CAM_StartAddr = SP1.ReadByte
                ' Example: the bytes 1 and 32 give 256 + 32 = 288.
                USB_RX_CAM_StartAddr = (USB_RX_CAM_StartAddr << 8) + SP1.ReadByte
                Buffer_Count = 0
                Do While (SP1.BytesToRead > 0)
                    USB_RX_CAM(Buffer_Count) = SP1.ReadByte
                    If USB_RX_CAM(Buffer_Count) = 0 Then
                        Buffer_Count = Buffer_Count
                    End If
                    Buffer_Count = Buffer_Count + 1
                Loop
            Else
                Buffer_Count = 1
                PeekData = USB_ReceivedCommand & " "
                'fetch the byte and add it to the total
                Do While (SP1.BytesToRead > 0)
                    USB_RX(Buffer_Count) = SP1.ReadByte
                    PeekData = PeekData & USB_RX(Buffer_Count) & " "
                    Buffer_Count = Buffer_Count + 1

                Loop
            End If
            'Riconoscimento Comandi
            Select Case USB_ReceivedCommand
                Case CMD_RX_Connection
                    ' 135 xPulse_ENC_DualChannel HR820_SW HR820_SWResolution
                    Dim ResolutionText As String = ""
                    xPulse_ENC_DualChannel = USB_RX(4) And 1            'b0 = Dual Channel
                    HR820_SW = USB_RX(4) \ 2 And 1                         'b1 = HR820_SW
                    ' Codes 0 and 3 match no case below, so for them xPulse_AbsResolution keeps
                    ' the raw two-bit code.
                    xPulse_AbsResolution = (USB_RX(4) \ 4) And 3        'b2,b3 = Res ABS Encoder

                    '#####################################################################################
                    'Firmware Revision before 3.1.18 [xx.xx.2020]
                    HR820_SWResolution = USB_RX(3)
                    'Modalità 360 Fixed PPR
                    Select Case xPulse_AbsResolution
                        Case 1      'Gray 11 bit (2048) - Mode Encoder #1
                            Encoder_MaxPPR = 2048
                            xPulse_AbsResolution = Encoder_AbsoluteResolution
                        Case 2      'Gray 16 bit (65536) - Mode Encoder #2
                            Encoder_MaxPPR = 65536
                            xPulse_AbsResolution = 262144         '262144
                    End Select

                    ' 0 - Customized angle
                    ' 1 - 1° Angle
                    ' 2 - 0.5° Angle
                    ' 3 - 0.33° Angle
                    ' 4 - 0.25° Angle
                    ' 5 - Encoder
                    Select Case HR820_SWResolution
                        Case 0
                            HR820_SWResolution = 0
                        Case 1
                            HR820_SWResolution = 360
                        Case 2
                            HR820_SWResolution = 720
                        Case 3
                            HR820_SWResolution = 1080
                        Case 4
                            HR820_SWResolution = RowsNumber2
                        Case 5
                            HR820_SWResolution = RowsNumber1
                    End Select
                    ' Example: code 2 becomes 720 rows, and 360 / 720 formats as "0.500°"; a
                    ' result of 0 shows "nd" instead.
                    If HR820_SWResolution > 0 Then
                        ResolutionText = Format((360 / HR820_SWResolution), "0.000°")
                    Else
                        ResolutionText = "nd"
                    End If
                    '#####################################################################################


                    HR820_SW_Ratio = xPulse_AbsResolution / HR820_SWResolution
                    'Abs Encoder con risoluabile maggiore della PPR non è compatibile
                    xPulse_Connected = True
                    xPulse_Search = False
                    Timer1.Enabled = False
                    led_Connection.Image = myManager.GetObject("Led_GREEN_ON")
                    ' Only a device reporting HR820_SW = 1 gets the read and write buttons
                    ' enabled, and then the ways shown are 1 * 8. Otherwise the buttons keep their
                    ' previous state.
                    If HR820_SW = 1 Then
                        Select Case CodiceLingua
                            Case = 0
                                MsgBox("Firmware rev:  " & USB_RX(2) & vbLf & "CAM Ways: " & HR820_SW * 8 & " - (resolution: " & ResolutionText & ")", MsgBoxStyle.Information, "DEVICE DETECTED")
                            Case = 1
                                MsgBox("Firmware rev:  " & USB_RX(2) & vbLf & "CAM Ways: " & HR820_SW * 8 & " - (risolutione: " & ResolutionText & ")", MsgBoxStyle.Information, "DISPOITIVO RILEVATO")
                            Case = 2
                                MsgBox("Firmware rez:  " & USB_RX(2) & vbLf & "CAM Ways: " & HR820_SW * 8 & " - (Auflösung: " & ResolutionText & ")", MsgBoxStyle.Information, "ERKANNTES GERÄT")
                            Case = 3
                                MsgBox("Firmware rev:  " & USB_RX(2) & vbLf & "CAM Ways: " & HR820_SW * 8 & " - (resolución: " & ResolutionText & ")", MsgBoxStyle.Information, "DISPOSITIVO DETECTADO")
                        End Select
                        btnRead.Enabled = True
                        btnWrite.Enabled = True
                        btnPWD_Read.Enabled = True
                        btnPWD_Write.Enabled = True
                    Else
                        MsgBox(msg_CAM_NOT_ALLOWED(CodiceLingua))
                    End If
                Case CMD_RX_ENC1, CMD_RX_ENC2
                    ''Se è ABS segnala nello Status

                Case CMD_RX_ACK
                    ' What an ACK means depends on USB_State. Each case either sends the next step
                    ' through USB_CAM_PROG_Procedure or ends the exchange and gives the buttons
                    ' back.
                    Select Case USB_State
                        Case USB_KOM_OFF   'Chiusura della Comunicazione
                            USB_CAM_PROG_Procedure(1)   'Invio Trame di chiusura Comunicazione
                        Case USB_EPROM_ERASE
                            USB_TX_CAM_StartAddr = 0                                'Reset Indirizzo Trasferimento
                            USB_CAM_PROG_Procedure(2)    'Invio Trame di scrittura CAM
                        Case USB_CAM_SENDING    'Procedura di scrittura CAM
                            ' Example with xPulse_AbsResolution 2048: the address grows by 16 per
                            ' ACK. At 2016, the test 2032 < 2047 holds, so the block at 2032 is
                            ' sent. At 2032, the test 2048 < 2047 fails, so step 3 ends the
                            ' programming.
                            If (USB_TX_CAM_StartAddr + 16 < xPulse_AbsResolution - 1) Then
                                USB_TX_CAM_StartAddr = USB_TX_CAM_StartAddr + 16    'Incremento Indirizzo
                                USB_CAM_PROG_Procedure(2)    'Invio Trame di scrittura CAM
                            Else
                                USB_CAM_PROG_Procedure(3)   'Invio Fine Programmazione e chiude la comunicazione
                            End If
                        Case USB_KOM_ON
                            ' Disabling tmr_Program stops the timeout count, so the error message
                            ' in tmr_Program_Tick is not shown after a successful finish.
                            tmr_Program.Enabled = False
                            led_Connection.Image = myManager.GetObject("Led_GREEN_ON")
                            btnConnect.Enabled = True
                            btnRead.Enabled = True
                            btnWrite.Enabled = True
                            btnPWD_Read.Enabled = True
                            btnPWD_Write.Enabled = True
                            MsgBox(msg_ENC_PROG_OK(CodiceLingua), MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Information, "Info")
                        Case USB_TX_PASSWORD
                            tmr_Program.Enabled = False
                            led_Connection.Image = myManager.GetObject("Led_GREEN_ON")
                            btnConnect.Enabled = True
                            btnRead.Enabled = True
                            btnWrite.Enabled = True
                            btnPWD_Read.Enabled = True
                            btnPWD_Write.Enabled = True
                    End Select
                Case CMD_RX_PASSWORD
                    xPulse_Search = False
                    Timer1.Enabled = False
                    btnConnect.Enabled = True
                    btnRead.Enabled = True
                    btnWrite.Enabled = True
                    btnPWD_Read.Enabled = True
                    btnPWD_Write.Enabled = True
                    tmr_Program.Enabled = False
                    led_Connection.Image = myManager.GetObject("Led_GREEN_ON")
                    ' The four payload bytes form a big-endian number, USB_RX(1) being the most
                    ' significant: 0, 0, 1, 2 give 258.
                    PASSWORD = (USB_RX(1) * &H1000000) + (USB_RX(2) * &H10000) + (USB_RX(3) * &H100) + USB_RX(4)
                    txtPWD.Text = Convert.ToString(PASSWORD)
                Case CMD_RX_EPROMtoUSB
                    Select Case USB_State
                        Case USB_REQ_CAM
                            If USB_RX_CAM_StartAddr = 0 Then
                                ' The bar's maximum is set only with the first block, at address
                                ' 0; later blocks just move its value.
                                ProgressBar1.Maximum = xPulse_AbsResolution
                            End If
                            ProgressBar1.Value = USB_RX_CAM_StartAddr
                            Dim ByteRowInt As Integer = 0
                            For i = 0 To 15 Step 1
                                ByteRowInt = USB_RX_CAM_StartAddr + i           'Intere Linee
                                ' Each block is stored at the start address the device sent back,
                                ' not at a count of the replies received so far.
                                EPROM_GRAY(ByteRowInt) = USB_RX_CAM(i)          'Salva Gray a intera linea
                            Next
                            ' Example with 2048: at 2016 the next request is for 2032. At 2032,
                            ' 2048 < 2048 fails, so the table is built instead.
                            If USB_RX_CAM_StartAddr + 16 < xPulse_AbsResolution Then
                                USB_RX_CAM_StartAddr = USB_RX_CAM_StartAddr + 16
                                USB_REQ_CAMME(USB_RX_CAM_StartAddr)
                            Else 'Display EPROM
                                ' Molt maps device addresses onto table rows. The Decimal product
                                ' is rounded to an Integer index, so 100 * 0.17578125 = 17.578125
                                ' lands on row 18. Several addresses then share one row, and the
                                ' last one written wins.
                                Dim Molt As Decimal = 1
                                If ModeAngleOn Then 'Modalità 0.25°
                                    Molt = 0.17578125D      '1440/8192
                                End If
                                For i As Integer = 0 To xPulse_AbsResolution - 1
                                    Dim ByteRowDec As Integer = i
                                    For Bit = 0 To 7
                                        ' The eight lines after this loop overwrite every column,
                                        ' so the final mapping is: bits 0 to 5 go to columns 7
                                        ' down to 2, bit 6 goes to column 0, and bit 7 goes to
                                        ' column 1.
                                        EPROM_BIN(ByteRowDec * Molt, Bit) = CByte((EPROM_GRAY(i) >> Bit) And &H1)
                                    Next
                                    EPROM_BIN(ByteRowDec * Molt, 7) = CByte((EPROM_GRAY(i) >> 0) And &H1)
                                    EPROM_BIN(ByteRowDec * Molt, 6) = CByte((EPROM_GRAY(i) >> 1) And &H1)
                                    EPROM_BIN(ByteRowDec * Molt, 5) = CByte((EPROM_GRAY(i) >> 2) And &H1)
                                    EPROM_BIN(ByteRowDec * Molt, 4) = CByte((EPROM_GRAY(i) >> 3) And &H1)
                                    EPROM_BIN(ByteRowDec * Molt, 3) = CByte((EPROM_GRAY(i) >> 4) And &H1)
                                    EPROM_BIN(ByteRowDec * Molt, 2) = CByte((EPROM_GRAY(i) >> 5) And &H1)
                                    EPROM_BIN(ByteRowDec * Molt, 0) = CByte((EPROM_GRAY(i) >> 6) And &H1)
                                    EPROM_BIN(ByteRowDec * Molt, 1) = CByte((EPROM_GRAY(i) >> 7) And &H1)
                                Next
                                ' The grid is redrawn once, after every address has been written,
                                ' and only then are the timeout stopped and the buttons given
                                ' back.
                                TABLE_Update()
                                tmr_Program.Enabled = False
                                ProgressBar1.Value = ProgressBar1.Maximum
                                btnConnect.Enabled = True
                                btnRead.Enabled = True
                                btnWrite.Enabled = True
                                btnPWD_Read.Enabled = True
                                btnPWD_Write.Enabled = True
                                led_Connection.Image = myManager.GetObject("Led_GREEN_ON")
                                MsgBox(msg_CAM_Read_OK(CodiceLingua), MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Information, "Info")
                            End If
                        Case USB_CAM_SENDING
                            Dim CheckError As Boolean = False
                            Dim ByteRowInt As Integer = 0
                            For i = 0 To 15 Step 1
                                ByteRowInt = USB_RX_CAM_StartAddr + i
                                'Verifica proprio dati
                                If EPROM_GRAY(ByteRowInt) <> USB_RX_CAM(i) Then
                                    CheckError = True

                                End If
                            Next


                    End Select
            End Select
        End If
    End Sub

    Private Sub tmr_SP1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmr_SP1.Tick
        ' Mono never raises SP1.DataReceived, so this timer hands the waiting bytes to it. It stops
        ' while a reply is handled, so a message box shown there does not hand it on again.
        If SP1.IsOpen AndAlso SP1.BytesToRead > 0 Then
            tmr_SP1.Enabled = False
            SP1_DataReceived(SP1, Nothing)
            tmr_SP1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Each tick closes the current port and opens the next one in COMPort, sending a connection
    ''' request there. A connection reply disables this timer. If the last port is reached with the
    ''' timer still running, the search ends with a no-device message and disabled buttons.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' COMPortID is compared with the current port count, so a port added or removed during the
        ' search changes where the search stops.
        If COMPortID <> My.Computer.Ports.SerialPortNames.Count - 1 Then
            If SP1.IsOpen Then
                SP1.Close()
            End If
            COMPortID = COMPortID + 1
            ' COMPort is filled in btnConnect_Click, which must run before this timer starts.
            SP1.PortName = COMPort(COMPortID)
            ' A port that cannot be opened gets no reply, so the next tick tries the next port.
            On Error Resume Next
            SP1.Open()
            fUSB_REQ_CONNECTION()
            xPulse_Search = True

            Exit Sub
        End If
        Timer1.Enabled = False
        led_Connection.Image = myManager.GetObject("Led_GREEN_OFF")
        btnRead.Enabled = False
        btnWrite.Enabled = False
        btnPWD_Read.Enabled = False
        btnPWD_Write.Enabled = False
        MsgBox(msg_ENC_NOT_CONNECTED(CodiceLingua), MsgBoxStyle.Exclamation, "")

    End Sub

    ''' <summary>
    ''' Counts ticks, so the allowed time is xPulse_ProgrammingTimeout times the timer's interval.
    ''' btnRead_Click resets the count to 0, and the reply handlers disable the timer when an
    ''' exchange ends normally.
    ''' </summary>
    Private Sub tmr_Program_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmr_Program.Tick
        If xPulse_ProgrammingTime < xPulse_ProgrammingTimeout Then
            xPulse_ProgrammingTime = xPulse_ProgrammingTime + 1
        Else
            tmr_Program.Enabled = False
            MsgBox(msg_ENC_PROG_ERROR(CodiceLingua), MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Critical, "Error")
            btnConnect.Enabled = True
            btnRead.Enabled = False

            led_Connection.Image = myManager.GetObject("Led_GREEN_OFF")
        End If
    End Sub

    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click

        ' The names are copied into COMPort so that Timer1 can move through them by index.
        For i = 0 To My.Computer.Ports.SerialPortNames.Count - 1
            COMPort(i) = My.Computer.Ports.SerialPortNames.Item(i)
        Next
        If My.Computer.Ports.SerialPortNames.Count > 0 Then
            If SP1.IsOpen Then
                SP1.Close()
            End If
            ' The search always starts at index 0; Timer1 takes over from index 1 onward.
            COMPortID = 0
            SP1.PortName = COMPort(COMPortID)
            ' A port that cannot be opened gets no reply, and Timer1 goes on to the next port.
            On Error Resume Next
            SP1.Open()
            fUSB_REQ_CONNECTION()
            xPulse_Search = True
            'Attiva Timer ricerca
            Timer1.Enabled = True
        Else
            MsgBox(msg_ENC_NOT_CONNECTED(CodiceLingua), MsgBoxStyle.Information, msg_ATTENTION(CodiceLingua))
            led_Connection.Image = myManager.GetObject("Led_GREEN_OFF")
            btnRead.Enabled = False
            btnWrite.Enabled = False
            btnPWD_Read.Enabled = False
            btnPWD_Write.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Starts reading the device's cam table. With the port closed, it only reports and disables
    ''' the buttons. Otherwise it starts the timeout, disables every button so no second exchange
    ''' can begin, and requests the first block. The rest of the read runs in SP1_DataReceived, one
    ''' block per reply.
    ''' </summary>
    Private Sub btnRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRead.Click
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
        ' Resetting the count gives every read the full timeout, whatever an earlier exchange
        ' used.
        xPulse_ProgrammingTime = 0
        btnConnect.Enabled = False
        btnRead.Enabled = False
        btnWrite.Enabled = False
        btnPWD_Read.Enabled = False
        btnPWD_Write.Enabled = False
        led_Connection.Image = myManager.GetObject("Led_GREEN_ON")
        USB_TX_CAM_StartAddr = 0
        ' USB_REQ_CAM selects the read branch when EPROM blocks arrive.
        USB_State = USB_REQ_CAM
        USB_REQ_CAMME(USB_TX_CAM_StartAddr)                                    'Invio Richiesta Lettura CAM    

    End Sub
End Class
