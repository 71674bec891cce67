''' <summary>
''' Lets the user set up an absolute encoder pattern (resolution, code, counting direction and
''' strobe) and map each code bit to a way, then passes the settings to frmCAM.ENC_ABS. The
''' resolution in txtPPR is checked by PPR_LostFocus, which runs on focus loss, on Enter and after
''' every code change, and then calls BitAssignment_Update. That method works out how many bits the
''' code needs and rebuilds the per-bit combo boxes and labels. ABS_WAY is the shared state: it
''' holds the way chosen for each bit, and the code treats index 8 as X. WAY_ComboBoxIndexChanged
''' keeps two bits from using the same way. HandleEvents stays False until Load ends and is cleared
''' around changes made by code, so the handlers ignore those changes.
''' </summary>
Public Class frmENC_ABS
    ''' <summary>
    ''' Counting direction, "CW" or "CCW". btnLeading_Click toggles it, and it forms the suffix of
    ''' the waveform image resource name.
    ''' </summary>
    Private ENC_Leading = "CW"
    ''' <summary>
    ''' Code type, cycled by btnCode_Click in the order BIN, GRAY, BCD0, BCD1. It decides both the
    ''' resolution limit and how the bit count is computed.
    ''' </summary>
    Private ENC_Code = "BIN"
    ''' <summary>
    ''' Strobe active state, "HI" or "LO". It is kept in step with btnStrobe's caption.
    ''' </summary>
    Private ENC_Strobe = "HI"
    Private ENC_StrobeDim = 0 'Angular value
    ''' <summary>
    ''' Declared with upper bound gColsNumber, so the array has gColsNumber + 1 slots. Only slots 0
    ''' to gColsNumber - 1 are ever filled, and the last slot stays Nothing.
    ''' </summary>
    Dim ArrayWayCombo(frmCAM.gColsNumber) As ComboBox
    Dim ArrayWayLabel(frmCAM.gColsNumber) As Label

    ''' <summary>
    ''' Gate for the user-event handlers. While it is False, the leading, code and way handlers and
    ''' Waveform_Update do nothing.
    ''' </summary>
    Dim HandleEvents = False

    ''' <summary>
    ''' Way index for each code bit, starting as bit i -&gt; way i. It is the array handed to
    ''' frmCAM.ENC_ABS when OK is confirmed.
    ''' </summary>
    Dim ABS_WAY() As Byte = {0, 1, 2, 3, 4, 5, 6, 7}

    Dim response As MsgBoxResult
    Dim myManager As System.Resources.ResourceManager
    Dim CodiceLingua

    Private Sub frmENC_ABS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        myManager = My.Resources.ResourceManager
        CodiceLingua = frmCAM.CodiceLingua
        ToolTip_Inizializza()
        '-- Font
        Dim prvFont As New System.Drawing.Text.PrivateFontCollection()
        ' From here to the end of Load, any runtime error is skipped. A missing font file
        ' therefore leaves txtPPR's default font and still lets the bit assignment, language setup
        ' and HandleEvents = True run.
        On Error Resume Next
        prvFont.AddFontFile("Font\MyFont-Bold.ttf")
        txtPPR.Font = New Font(prvFont.Families(0), 86, FontStyle.Regular)
        Me.Icon = myManager.GetObject("Welvemex_Icon_64")
        ' Runs while HandleEvents is still False, so the combo boxes it creates and selects raise
        ' no validation.
        BitAssignment_Update()
        Select Case CodiceLingua
            Case 0
                Me.Text = "CAM - ABSOLUTE Signals"
                LanguageButtonText_EN()
            Case 1
                Me.Text = "CAM - ASSOLUTO"
                LanguageButtonText_IT()
            Case 2
                Me.Text = "CAM - ABSOLUTE"
                LanguageButtonText_DE()
            Case 3
                Me.Text = "CAM - ABSOLUTO"
                LanguageButtonText_ES()
        End Select
        ' Only now do the handlers start reacting. Everything set up during Load, including the
        ' initial combo selections, bypasses them.
        HandleEvents = True
    End Sub

    ''' <summary>
    ''' Enter pressed in the resolution box runs the same validation as leaving the box. Returning
    ''' True marks the key as handled, so it goes no further. All other keys and controls follow the
    ''' normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            If txtPPR.Focused Then
                PPR_LostFocus(txtPPR, New System.EventArgs)
                Return True
            Else
                Return MyBase.ProcessCmdKey(msg, keyData)
            End If
        Else
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If
    End Function

    Private Sub ckTips_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckTips.CheckedChanged
        ToolTip1.Active = ckTips.Checked
    End Sub


    ''' <summary>
    ''' Derives the number of bits the current code and resolution need. On the first call it
    ''' creates one combo and one label per way, then resets every bit to its default way.
    ''' </summary>
    Private Sub BitAssignment_Update()
        Dim Numero As Integer = Int(txtPPR.Text) - 1
        Dim Risultato = ""
        Dim i, NumBit
        ' Builds gColsNumber + 1 binary digits of the highest code N - 1, least significant first.
        ' E.g. 5 with gColsNumber 8 gives 4, "001000000", so NumBit below is 3; 8 gives 7 and 3
        ' bits. NumBit is at least 1.
        For i = 0 To frmCAM.gColsNumber
            Risultato = Risultato & Convert.ToString(Numero Mod 2)
            Numero = Numero \ 2
        Next

        ' BCD0 covers codes 0...N-1 and BCD1 covers codes 1...N, so the largest value to encode is
        ' N - 1 or N. The binary digits built above always use N - 1.
        If ENC_Code = "BCD0" Then Numero = Int(txtPPR.Text) - 1 Else Numero = Int(txtPPR.Text)

        ' BCD thresholds: up to 9 needs the four units bits, and each further tens bit doubles the
        ' tens range. So 10-19 need 5 bits, 20-39 need 6, 40-79 need 7, and anything higher needs
        ' 8. For example, BCD1 with N = 25 gives 25, which is 6 bits. BCD0 with N = 25 gives 24,
        ' also 6 bits.
        If ENC_Code = "BCD0" Or ENC_Code = "BCD1" Then
            Select Case Numero
                Case Is <= 1
                    NumBit = 1
                Case Is <= 3
                    NumBit = 2
                Case Is <= 7
                    NumBit = 3
                Case Is <= 9
                    NumBit = 4
                Case Is <= 19
                    NumBit = 5
                Case Is <= 39
                    NumBit = 6
                Case Is <= 79
                    NumBit = 7
                Case Else
                    NumBit = 8
            End Select
        Else
            ' For BIN and GRAY, the bit count is the position of the highest 1 plus one. N = 1
            ' gives "000...", LastIndexOf returns -1, and Math.Max raises the count to 1.
            NumBit = Math.Max(Risultato.LastIndexOf("1") + 1, 1)
        End If

        For i = 0 To frmCAM.gColsNumber - 1
            ' Controls are built only when the slot is empty, so later calls reuse them and just
            ' reset their selection.
            If ArrayWayCombo(i) Is Nothing Then
                ArrayWayCombo(i) = New System.Windows.Forms.ComboBox
                Me.grpChannel.Controls.Add(Me.ArrayWayCombo(i))
                With ArrayWayCombo(i)
                    AddHandler .SelectedIndexChanged, AddressOf WAY_ComboBoxIndexChanged
                    .Name = "cmbWayD" & i
                    .Width = 32
                    .Height = 22
                    .DropDownStyle = ComboBoxStyle.DropDownList
                    .Top = 36
                    ' Spreads the combos evenly across the group, leaving 100 pixels spare, with
                    ' integer division for the step. The labels above them use the same formula so
                    ' each label lines up with its combo.
                    .Left = 5 + (i * ((grpChannel.Width - 100) \ frmCAM.gColsNumber))
                    .FlatStyle = FlatStyle.Flat
                    .Font = New Font("Calibri", 9)
                    ' The items are the way numbers 0 to gColsNumber - 1 followed by "X", so "X"
                    ' is the last index.
                    For j = 0 To frmCAM.gColsNumber - 1
                        .Items.Add(j)
                    Next
                    .Items.Add("X")
                    ' The SelectedIndexChanged handler is already attached. Clearing the flag
                    ' makes the initial selection below skip the duplicate check.
                    HandleEvents = False
                    .SelectedItem = i
                    .TabIndex = 5 + i

                End With
                ArrayWayLabel(i) = New System.Windows.Forms.Label
                Me.grpChannel.Controls.Add(Me.ArrayWayLabel(i))
                With ArrayWayLabel(i)
                    .Name = "lblWayD" & i
                    .Text = "D" & i
                    .Font = New Font("Calibri", 9, FontStyle.Bold)
                    .TextAlign = ContentAlignment.MiddleCenter
                    .Width = 32
                    .Height = 22
                    .Top = 18
                    .Left = 5 + (i * ((grpChannel.Width - 100) \ frmCAM.gColsNumber))
                End With
            End If
        Next

        ' Every call resets the mapping to bit i -> way i and marks unused bits X, so changing
        ' resolution or code discards manual assignments. HandleEvents is cleared meanwhile, so
        ' WAY_ComboBoxIndexChanged does not check these assignments against the old ones.
        Dim Flag = HandleEvents
        HandleEvents = False
        For i = 0 To frmCAM.gColsNumber - 1
            ' Bits at or above NumBit are unused. They are disabled, set to "X" (index 8) and
            ' shown struck through.
            If i > NumBit - 1 Then
                ArrayWayCombo(i).Enabled = False
                ArrayWayCombo(i).SelectedIndex = 8
                ABS_WAY(i) = ArrayWayCombo(i).SelectedIndex
                ArrayWayLabel(i).Enabled = False
                ArrayWayLabel(i).Font = New Font("Calibri", 9, FontStyle.Strikeout)

            Else
                ArrayWayCombo(i).Enabled = True
                ArrayWayCombo(i).SelectedIndex = i
                ABS_WAY(i) = i
                ArrayWayLabel(i).Enabled = True
                ArrayWayLabel(i).Font = New Font("Calibri", 9, FontStyle.Bold)
            End If
        Next
        HandleEvents = Flag


    End Sub

    ''' <summary>
    ''' Swaps the direction and writes the caption for the current language. Because the toggle
    ''' tests ENC_Leading and not the caption, the localized text does not affect the logic. The
    ''' waveform image is then refreshed.
    ''' </summary>
    Private Sub btnLeading_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeading.Click
        If HandleEvents Then
            If ENC_Leading = "CW" Then
                ENC_Leading = "CCW"
                Select Case CodiceLingua
                    Case 0
                        btnLeading.Text = "CCW"
                    Case 1
                        btnLeading.Text = "S.A."
                    Case 2
                        btnLeading.Text = "E.U"
                    Case 3
                        btnLeading.Text = "S.A."
                End Select

            Else
                ENC_Leading = "CW"
                Select Case CodiceLingua
                    Case 0
                        btnLeading.Text = "CW"
                    Case 1
                        btnLeading.Text = "S.O."
                    Case 2
                        btnLeading.Text = "U"
                    Case 3
                        btnLeading.Text = "S.H."
                End Select
            End If
            Waveform_Update()
        End If
    End Sub
    ''' <summary>
    ''' Chooses the preview image from the code family and direction, for example "ABS_GRAY_CCW".
    ''' All three binary-based codes share the BIN picture.
    ''' </summary>
    Private Sub Waveform_Update()
        If HandleEvents Then
            If ENC_Code = "BIN" Or ENC_Code = "BCD0" Or ENC_Code = "BCD1" Then
                pbWaveform.Image = myManager.GetObject("ABS_BIN_" & ENC_Leading)
            Else
                pbWaveform.Image = myManager.GetObject("ABS_GRAY_" & ENC_Leading)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any non-numeric text, including an emptied box, is replaced at once with 1. That assignment
    ''' raises this event again, but "1" is numeric, so it stops there.
    ''' </summary>
    Private Sub PPR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPPR.TextChanged
        If Not IsNumeric(sender.Text) Then
            sender.Text = 1
        End If
    End Sub
    ''' <summary>
    ''' Clamps the resolution to 1 up to the limit for the current code family and shows the limit
    ''' that was hit. It pads the value to five digits and then rebuilds the bit assignment, which
    ''' resets any manual way choices.
    ''' </summary>
    Private Sub PPR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPPR.LostFocus

        If sender.Text = "" Then sender.Text = 1
        ' BIN and GRAY are limited by Encoder_MaxABS. Both BCD variants are limited by
        ' Encoder_MaxBCD.
        If ENC_Code = "BIN" Or ENC_Code = "GRAY" Then
            If CDec(sender.Text) > frmCAM.Encoder_MaxABS Then
                sender.Text = frmCAM.Encoder_MaxABS
                sender.Text = PPR_Format(sender.Text)
                MsgBox("Max: " & frmCAM.Encoder_MaxABS, vbQuestion + vbCritical + vbDefaultButton2, Messaggi.msg_ABS_ENC(CodiceLingua))
            ElseIf CDec(sender.Text) <= 0 Then
                sender.Text = 1
                sender.Text = PPR_Format(sender.Text)
                MsgBox("Min: 1", vbQuestion + vbCritical + vbDefaultButton2, Messaggi.msg_ABS_ENC(CodiceLingua))
            Else
                sender.Text = PPR_Format(sender.Text)
            End If
        Else    'BCD
            If CDec(sender.Text) > frmCAM.Encoder_MaxBCD Then
                sender.Text = frmCAM.Encoder_MaxBCD
                sender.Text = PPR_Format(sender.Text)
                MsgBox("Max: " & frmCAM.Encoder_MaxBCD, vbQuestion + vbCritical + vbDefaultButton2, Messaggi.msg_ABS_ENC(CodiceLingua))
            ElseIf CDec(sender.Text) <= 0 Then
                sender.Text = 1
                sender.Text = PPR_Format(sender.Text)
                MsgBox("Min: 1", vbQuestion + vbCritical + vbDefaultButton2, Messaggi.msg_ABS_ENC(CodiceLingua))
            Else
                sender.Text = PPR_Format(sender.Text)
            End If
        End If
        BitAssignment_Update()
    End Sub
    ''' <summary>
    ''' Left-pads the number with zeros to five characters, for example 42 -&gt; "00042". Longer
    ''' numbers are returned unchanged.
    ''' </summary>
    Private Function PPR_Format(ByVal Numero As Integer) As String
        Dim Valore As String
        Valore = CType(Numero, String)
        If Len(Valore) < 5 Then
            For i = 1 To 5 - Len(Valore)
                Valore = "0" & Valore
            Next
        End If
        PPR_Format = Valore
    End Function
    ''' <summary>
    ''' Validates a way chosen by the user for one bit. A duplicate of another bit's way (other than
    ''' X) is refused and the previous value from ABS_WAY is put back.
    ''' </summary>
    Private Sub WAY_ComboBoxIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ActualBox As ComboBox = sender
        ' "cmbWayD" is seven characters, so character 8 is the bit index. Only one digit is read.
        Dim WayIndex = CInt(Mid(ActualBox.Name, 8, 1))
        If HandleEvents Then
            If ActualBox.SelectedIndex = 8 Then
                ArrayWayLabel(WayIndex).Font = New Font("Calibri", 9, FontStyle.Strikeout)
            Else
                ArrayWayLabel(WayIndex).Font = New Font("Calibri", 9, FontStyle.Bold)
                ' Count - 2 stops at gColsNumber - 1 and so skips the array's last slot, which is
                ' never created.
                For i = 0 To ArrayWayCombo.Count - 2
                    If ArrayWayCombo(i).Name <> ActualBox.Name Then
                        ' For example, with D0 on way 0 and D1 on way 1, choosing 0 for D1 matches
                        ' D0, so D1 reverts to 1. Two bits both set to X are allowed.
                        If ActualBox.SelectedIndex = ArrayWayCombo(i).SelectedIndex And ArrayWayCombo(i).SelectedIndex <> 8 Then
                            MsgBox(Messaggi.msg_WRONG_CHANNEL(CodiceLingua), vbQuestion + vbCritical + vbDefaultButton2, Messaggi.msg_ABS_ENC(CodiceLingua))
                            ' Clearing HandleEvents makes the nested SelectedIndexChanged raised by
                            ' the revert return at once. The lines after the loop then store the
                            ' restored way and set the flag back.
                            HandleEvents = False
                            ActualBox.SelectedIndex = ABS_WAY(WayIndex)
                            If ActualBox.SelectedIndex = 8 Then ArrayWayLabel(WayIndex).Font = New Font("Calibri", 9, FontStyle.Strikeout)
                            Exit For
                        End If
                    End If
                Next
            End If
            ' Runs only while HandleEvents was True on entry. Changes made by code with the flag
            ' cleared must therefore store ABS_WAY themselves, as BitAssignment_Update does.
            ABS_WAY(WayIndex) = ActualBox.SelectedIndex
            HandleEvents = True
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sends the way map, the integer resolution, the direction, the code and the rename option to
    ''' the main form, but only after the overwrite prompt is answered Yes. The form stays open
    ''' either way.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' In angle mode the function is refused. The OK button is disabled for the rest of this
        ' form's life.
        If frmCAM.ModeAngleOn = True Then
            btnOK.Enabled = False
            MsgBox(Messaggi.msg_WRONG_RESOLUTION(CodiceLingua), vbExclamation, Messaggi.msg_FUNC_DISABLED(CodiceLingua))
            Exit Sub
        End If

        response = MsgBox(Messaggi.msg_WAY_OVERWRITE(CodiceLingua), vbYesNo + vbCritical + vbDefaultButton2, Messaggi.msg_ATTENTION(CodiceLingua))
        If response = vbYes Then
            frmCAM.ENC_ABS(ABS_WAY, Int(txtPPR.Text), ENC_Leading, ENC_Code, ckRename.Checked)
        End If
    End Sub

    ''' <summary>
    ''' Moves to the next code, updates the preview and then reruns the resolution check. That check
    ''' re-clamps the value against the new code's limit and recomputes the bit count, for example
    ''' when switching from BIN to BCD.
    ''' </summary>
    Private Sub btnCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCode.Click
        If HandleEvents Then
            If ENC_Code = "BIN" Then
                ENC_Code = "GRAY"
                btnCode.Text = "GRAY"
            ElseIf ENC_Code = "GRAY" Then
                ENC_Code = "BCD0"
                btnCode.Text = "BCD  0...N-1"
            ElseIf ENC_Code = "BCD0" Then
                ENC_Code = "BCD1"
                btnCode.Text = "BCD  1...N"
            ElseIf ENC_Code = "BCD1" Then
                ENC_Code = "BIN"
                btnCode.Text = "BIN"
            End If

            Waveform_Update()
            PPR_LostFocus(txtPPR, New System.EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Toggles by reading the button's own caption. Every language sets that caption to "HI",
    ''' matching ENC_Strobe's initial value. This handler is not gated by HandleEvents.
    ''' </summary>
    Private Sub btnStrobe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStrobe.Click
        If sender.text = "HI" Then
            sender.text = "LO"
            ENC_Strobe = "LO"
        Else
            sender.text = "HI"
            ENC_Strobe = "HI"
        End If
    End Sub

    ''' <summary>
    ''' Sets the localized hover texts for the current language. The strobe width tooltip says
    ''' degrees or positions depending on frmCAM.ModeAngleOn.
    ''' </summary>
    Private Sub ToolTip_Inizializza()
        ' Copies the main form's tips setting. If this changes the check state,
        ' ckTips_CheckedChanged turns ToolTip1 on or off to match.
        ckTips.Checked = frmCAM.ckTips.Checked

        Select Case CodiceLingua
            Case 0
                ToolTip1.SetToolTip(grpChannel, "Define on witch WAYs" & Chr(10) & _
                                                "write generated signals." & Chr(10) & _
                                                "0...7 = Way number" & Chr(10) & _
                                                "X = Don't write selected signals")
                ToolTip1.SetToolTip(grpCode, "Select signals code")
                ToolTip1.SetToolTip(grpLeading, "Define counting direction")
                ToolTip1.SetToolTip(grpRES, "Type code resolution." & Chr(10) & _
                                                "MAX 256 positions")
                ToolTip1.SetToolTip(grpWaveform, "Waveforms example based on above selection")
                ' The picture box sits inside the waveform group and reuses the group's text, so
                ' both show the same tip.
                ToolTip1.SetToolTip(pbWaveform, ToolTip1.GetToolTip(grpWaveform))
                ToolTip1.SetToolTip(btnOK, "Write above selected signals on selected WAYs")
                ToolTip1.SetToolTip(ckRename, "If checked, WAYS will be renamed with signals name." & Chr(10) & _
                                                "Ex. D0 for bit 0, D1 for bit 1....")
                ToolTip1.SetToolTip(btnStrobe, "Strobe active state. Click to change")
                If frmCAM.ModeAngleOn = True Then
                    ToolTip1.SetToolTip(txtStrobe, "Strobe active width (deegres)")
                Else
                    ToolTip1.SetToolTip(txtStrobe, "Strobe active width (positions)")
                End If

            Case 1
                ToolTip1.SetToolTip(grpChannel, "Selezionare su quali camme" & Chr(10) & _
                                                "scrivere i segnali." & Chr(10) & _
                                                "0...7 = numero camma" & Chr(10) & _
                                                "X = non usare il segnale")
                ToolTip1.SetToolTip(grpCode, "Codice dei segnali")
                ToolTip1.SetToolTip(grpLeading, "Direzione conteggio")
                ToolTip1.SetToolTip(grpRES, "Risoluzone." & Chr(10) & _
                                                "MAX 256 posizioni")
                ToolTip1.SetToolTip(grpWaveform, "Forme d'onda di esempio basate sulle selezioni effettuate")
                ToolTip1.SetToolTip(pbWaveform, ToolTip1.GetToolTip(grpWaveform))
                ToolTip1.SetToolTip(btnOK, "Scrive i segnali selezionati sulle camme")
                ToolTip1.SetToolTip(ckRename, "Quando selezionata, cambia il nome della camma" & Chr(10) & _
                                                "Es. D0 per il bit 0, D1 per il bit 1....")
                ToolTip1.SetToolTip(btnStrobe, "Stato attivo dello strobe. Cliccare per cambiare")
                If frmCAM.ModeAngleOn = True Then
                    ToolTip1.SetToolTip(txtStrobe, "Dimensione strobe (gradi)")
                Else
                    ToolTip1.SetToolTip(txtStrobe, "Dimensione strobe (posizioni)")
                End If
            Case 2
                ToolTip1.SetToolTip(grpChannel, "Welche Nocken auswählen" & Chr(10) & _
                                                "Signale schreiben" & Chr(10) & _
                                                "0 ... 7 = Nockennummer" & Chr(10) & _
                                                 "X = benutze das Signal nicht")
                ToolTip1.SetToolTip(grpCode, "Signalcode")
                ToolTip1.SetToolTip(grpLeading, "Kontaktrichtung")
                ToolTip1.SetToolTip(grpRES, "Auflösung" & Chr(10) & _
                                                "MAX 256 Positionen")
                ToolTip1.SetToolTip(grpWaveform, "Beispielwellenformen basierend auf der getroffenen Auswahl")
                ToolTip1.SetToolTip(pbWaveform, ToolTip1.GetToolTip(grpWaveform))
                ToolTip1.SetToolTip(btnOK, "Ausgewählte Signale auf die Cams schreiben")
                ToolTip1.SetToolTip(ckRename, "Bei Auswahl den Namen der Kamera ändern" & Chr(10) & _
                                                "Bsp. D0 für Bit 0, D1 für Bit 1 ....")
                ToolTip1.SetToolTip(btnStrobe, "Aktiver Strobe-Status. Zum Ändern klicken")
                If frmCAM.ModeAngleOn = True Then
                    ToolTip1.SetToolTip(txtStrobe, "Strobe-Größe (Grad)")
                Else
                    ToolTip1.SetToolTip(txtStrobe, "Strobe-Größe (Positionen)")
                End If
            Case 3
                ToolTip1.SetToolTip(grpChannel, "Seleccione qué cámaras" & Chr(10) & _
                                                "escribir señales" & Chr(10) & _
                                                "0 ... 7 = número de cámara" & Chr(10) & _
                                                "X = no usar la señal")
                ToolTip1.SetToolTip(grpCode, "Código de señales")
                ToolTip1.SetToolTip(grpLeading, "Dirección de contacto")
                ToolTip1.SetToolTip(grpRES, "Resolución" & Chr(10) & _
                                                "MAX 256 posiciones")
                ToolTip1.SetToolTip(grpWaveform, "Ejemplo de formas de onda basadas en las selecciones realizadas")
                ToolTip1.SetToolTip(pbWaveform, ToolTip1.GetToolTip(grpWaveform))
                ToolTip1.SetToolTip(btnOK, "Escribir señales seleccionadas en las cámaras")
                ToolTip1.SetToolTip(ckRename, "Cuando esté seleccionado, cambie el nombre de la cámara" & Chr(10) & _
                                                "Ej. D0 para el bit 0, D1 para el bit 1 ...")
                ToolTip1.SetToolTip(btnStrobe, "Estado activo Strobe. Haga clic para cambiar")
                If frmCAM.ModeAngleOn = True Then
                    ToolTip1.SetToolTip(txtStrobe, "Tamaño de luz estroboscópica (grados)")
                Else
                    ToolTip1.SetToolTip(txtStrobe, "Tamaño del estroboscopio (posiciones)")
                End If
        End Select
    End Sub

#Region "Language"
    ''' <summary>
    ''' Sets the English captions. The direction and strobe captions match the initial "CW" and "HI"
    ''' field values.
    ''' </summary>
    Private Sub LanguageButtonText_EN()
        Me.grpRES.Text = "Resolution"
        Me.grpWaveform.Text = "Waveforms"
        Me.grpLeading.Text = "Count Dir"
        Me.btnLeading.Text = "CW"
        Me.GroupBox1.Text = "Strobe"
        ' Only the English setup gives the strobe width a starting value. The other languages
        ' leave txtStrobe as it is.
        Me.txtStrobe.Text = "2"
        Me.btnStrobe.Text = "HI"
        Me.grpChannel.Text = "Channels Assignment"
        Me.Label2.Text = "Ways"
        Me.Label1.Text = "Rename"

        Me.grpCode.Text = "Code"
        Me.btnCode.Text = "BINARY"
        Me.btnCancel.Text = "Cancel"
        Me.btnOK.Text = "Add"
        Me.ckTips.Text = "Show tips"
    End Sub
    ''' <summary>
    ''' Sets the Italian captions. The code button caption here is replaced by the English code
    ''' names once btnCode_Click runs, because that handler sets the same text for every language.
    ''' </summary>
    Private Sub LanguageButtonText_IT()
        Me.grpRES.Text = "Risoluzione"
        Me.grpWaveform.Text = "Forme d'onda"
        Me.grpLeading.Text = "Direzione"
        Me.btnLeading.Text = "S.O"
        Me.GroupBox1.Text = "Strobe"

        Me.btnStrobe.Text = "HI"
        Me.grpChannel.Text = "Assegnamento camme"
        Me.Label2.Text = "Camme"
        Me.Label1.Text = "Rinomina"

        Me.grpCode.Text = "Codice"
        Me.btnCode.Text = "Binario"
        Me.btnCancel.Text = "Annulla"
        Me.btnOK.Text = "Aggiungi"
        Me.ckTips.Text = "Suggerimenti"
    End Sub
    ''' <summary>
    ''' Sets the German captions. The direction caption "U" is the one btnLeading_Click writes for
    ''' CW in this language.
    ''' </summary>
    Private Sub LanguageButtonText_DE()
        Me.grpRES.Text = "Auflösung"
        Me.grpWaveform.Text = "Wellenformen"
        Me.grpLeading.Text = "Richtung"
        Me.btnLeading.Text = "U"
        Me.GroupBox1.Text = "Strobe"

        Me.btnStrobe.Text = "HI"
        Me.grpChannel.Text = "Nockenzuweisung"
        Me.Label2.Text = "Camme"
        Me.Label1.Text = "Umbenennen"

        Me.grpCode.Text = "Code"
        Me.btnCode.Text = "Binär"
        Me.btnCancel.Text = "Abbrechen"
        Me.btnOK.Text = "Hinzufügen"
        Me.ckTips.Text = "Vorschläge anzeigen"
    End Sub
    ''' <summary>
    ''' Sets the Spanish captions. The direction caption "S.H." is the one btnLeading_Click writes
    ''' for CW in this language.
    ''' </summary>
    Private Sub LanguageButtonText_ES()
        Me.grpRES.Text = "Resolución"
        Me.grpWaveform.Text = "Formas de onda"
        Me.grpLeading.Text = "Dirección"
        Me.btnLeading.Text = "S.H."
        Me.GroupBox1.Text = "Strobe"

        Me.btnStrobe.Text = "HI"
        Me.grpChannel.Text = "Asignación de leva"
        Me.Label2.Text = "Camme"
        Me.Label1.Text = "Cambiar nombre"

        Me.grpCode.Text = "Código"
        Me.btnCode.Text = "Binario"
        Me.btnCancel.Text = "Cancelar"
        Me.btnOK.Text = "Agregar"
        Me.ckTips.Text = "Mostrar sugerencias"
    End Sub
#End Region

End Class
