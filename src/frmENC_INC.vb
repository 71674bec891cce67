''' <summary>
''' A dialog that collects settings for incremental encoder signals and hands them to frmCAM.ENC_INC
''' when OK is confirmed. The settings are the way each channel is written to, the leading
''' direction, the index width, the PPR and mono mode. Load fills the combo and label arrays,
''' applies captions and tooltips for the language code, and sets the initial combo selections
''' before turning on HandleEvents, so those setup changes skip validation. ENC_Leading and
''' ENC_Index together pick the preview image, INC_Way keeps the last accepted selection of each way
''' combo, and MaxResolution bounds the PPR typed into txtPPR.
''' </summary>
Public Class frmENC_INC

#Region "VARIABLE"
    ''' <summary>
    ''' Either "AB" or "BA"; it becomes part of the waveform resource name and is passed to
    ''' frmCAM.ENC_INC.
    ''' </summary>
    Dim ENC_Leading = "AB"        'Direzione segnali
    ''' <summary>
    ''' Index width as taken from the radio button name (90, 180, 270 or 360), also used in the
    ''' waveform resource name.
    ''' </summary>
    Dim ENC_Index = 90            'Larghezza segnale Zero
    ''' <summary>
    ''' Gate checked by every setting handler; it stays False during Load and is cleared briefly
    ''' while a duplicate way selection is reverted.
    ''' </summary>
    Dim HandleEvents = False
    Dim response As MsgBoxResult                            'Risposta alla sovrascrittura

    ''' <summary>
    ''' Declared with upper bound 3, so there are four slots, but only 0 to 2 are filled in Load.
    ''' </summary>
    Dim ArrayWayCombo(3) As ComboBox    'creo array di oggetti ComboBox, da inizializzare in Form_Load
    Dim ArrayWayLabel(3) As Label       'Array di Label

    ''' <summary>
    ''' Last accepted SelectedIndex of each way combo, indexed by the digit at the end of the combo
    ''' name; it starts as 0, 1, 2 to match the selections made at the end of Load.
    ''' </summary>
    Dim INC_Way() As Byte = {0, 1, 2}   'creo array di Byte, con la Configurazione delle 3 camme dei segnali ENC
    Dim myManager As System.Resources.ResourceManager   'Resource Manager
    'Imposto con il valore massimo per 4 digits
    Dim MaxResolution = frmCAM.Encoder_MaxPPR

    ''' <summary>
    ''' Language index copied from frmCAM at load: 0 English, 1 Italian, 2 German, 3 Spanish.
    ''' </summary>
    Dim CodiceLingua
#End Region

    Private Sub frmENC_INC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        myManager = My.Resources.ResourceManager

        CodiceLingua = frmCAM.CodiceLingua
        ' Called before error trapping starts, so an exception here is not skipped.
        ToolTip_Inizializza()
        ' From here on a failing statement is skipped: if the font file can't be loaded, txtPPR
        ' keeps its font and Load still reaches the combo setup.
        On Error Resume Next

        Dim fonts = New System.Drawing.Text.PrivateFontCollection()
        fonts.AddFontFile("Font\MyFont-Bold.ttf")
        txtPPR.Font = New Font(fonts.Families(0), 86, FontStyle.Regular)

        Me.Icon = myManager.GetObject("Welvemex_Icon_64")


        'Inizializzo Array di Label e Combo
        ArrayWayCombo(0) = cmbWAY0
        ArrayWayCombo(1) = cmbWAY1
        ArrayWayCombo(2) = cmbWAY2
        ArrayWayLabel(0) = lblWAY0
        ArrayWayLabel(1) = lblWAY1
        ArrayWayLabel(2) = lblWAY2

        ' A code outside 0 to 3 leaves the designer captions and title unchanged.
        Select Case CodiceLingua

            Case 0
                Me.Text = "CAM - INCREMENTAL Signals"
                LanguageButtonText_EN()
            Case 1
                Me.Text = "CAM - INCREMENTALE"
                LanguageButtonText_IT()
            Case 2
                Me.Text = "CAM - INKREMENTAL"
                LanguageButtonText_DE()
            Case 3
                Me.Text = "CAM - INCREMENTALES"
                LanguageButtonText_ES()

        End Select

        ' These assignments raise SelectedIndexChanged while HandleEvents is still False, so no
        ' duplicate check runs and INC_Way is not overwritten.
        cmbWAY0.SelectedIndex = 0
        cmbWAY1.SelectedIndex = 1
        cmbWAY2.SelectedIndex = 2
        HandleEvents = True
    End Sub


    ''' <summary>
    ''' Enter runs the same checks as leaving the PPR box or changing a way combo, so a value can be
    ''' confirmed without moving focus; returning True stops further handling of the key.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ''aggiunto codice gestione tasto invio per scrittura con ENTER
        If keyData = Keys.Enter Then
            If txtPPR.Focused Then
                PPR_LostFocus(txtPPR, New EventArgs)
                Return True

            ElseIf cmbWAY0.Focused Then
                cmbWAY_SelectedIndexChanged(cmbWAY0, New EventArgs)
                Return True

            ElseIf cmbWAY1.Focused Then
                cmbWAY_SelectedIndexChanged(cmbWAY1, New EventArgs)
                Return True

            ElseIf cmbWAY2.Focused Then
                cmbWAY_SelectedIndexChanged(cmbWAY2, New EventArgs)
                Return True
            End If
            ' Enter on any other control is processed normally.
            Return MyBase.ProcessCmdKey(msg, keyData)
        Else
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If
    End Function

    Private Sub ckTips_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckTips.CheckedChanged
        ' Also runs when ToolTip_Inizializza copies the main form's setting, so the tooltips start
        ' out matching frmCAM.
        ToolTip1.Active = ckTips.Checked
    End Sub

    '---------------------------------------------------------------------------
    '                    GRUPPO LEADING
    '---------------------------------------------------------------------------

    'TASTO LEADING
    Private Sub btnLeading_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLeading.Click
        ''chiamata alta funzione di update del waveform

        If HandleEvents Then
            ' Toggles the direction; any value other than "AB" is treated as "BA" and resets to
            ' "AB".
            Select Case ENC_Leading
                Case "AB"
                    ENC_Leading = "BA"
                    btnLeading.Text = "B -> A"
                Case Else
                    ENC_Leading = "AB"
                    btnLeading.Text = "A -> B"
            End Select
            Waveform_Update()
        End If
    End Sub
    ''' <summary>
    ''' Shows the preview image whose resource name is built from the settings, for example
    ''' "MONO_AB_90" for leading AB and a 90 index.
    ''' </summary>
    Private Sub Waveform_Update()
        If HandleEvents Then
            pbWaveform.Image = myManager.GetObject("MONO_" & ENC_Leading & "_" & ENC_Index)
        End If
    End Sub
    '---------------------------------------------------------------------------
    '                    GRUPPO INDEX
    '---------------------------------------------------------------------------

    'SELECT Z_INDEX
    Private Sub radZ_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radZ_90.CheckedChanged, radZ_180.CheckedChanged, radZ_270.CheckedChanged, radZ_360.CheckedChanged
        If HandleEvents Then
            ' The width is the text after the 5-character prefix "radZ_": for radZ_180, Mid from
            ' position 6 gives "180", which is stored in the untyped field as text.
            ENC_Index = Mid(sender.name, 6, Len(sender.name))
            Waveform_Update()
        End If
    End Sub
    '---------------------------------------------------------------------------
    '                    GRUPPO PPR (Pulse per Round)
    '---------------------------------------------------------------------------
    ''TEXTBOX PPR
    Private Sub PPR_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPPR.TextChanged
        ' Any non-numeric text is replaced at once by 1; the reassignment raises TextChanged
        ' again, but "1" passes the test, so it does not repeat.
        If Not IsNumeric(sender.Text) Then sender.Text = 1
    End Sub

    ''' <summary>
    ''' Clamps the PPR to the range 1 to MaxResolution, warning when clamping, and always leaves the
    ''' text zero-padded by PPR_Format.
    ''' </summary>
    Private Sub PPR_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPPR.LostFocus
        If sender.Text = "" Then sender.Text = 1
        ' The limit is frmCAM.Encoder_MaxPPR until Mono is toggled. After that it is 4096 in mono
        ' mode and 2048 in dual mode, and unchecking Mono checks the resolution again.
        If CDec(sender.Text) > MaxResolution Then
            sender.Text = MaxResolution
            sender.Text = PPR_Format(sender.Text)
            MsgBox("Max PPR: " & MaxResolution, MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton2, msg_INC_ENC(CodiceLingua))
        ElseIf CDec(sender.Text) <= 0 Then
            sender.Text = 1
            sender.Text = PPR_Format(sender.Text)
            MsgBox("Min PPR: 1", MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton2, msg_INC_ENC(CodiceLingua))
        Else
            sender.Text = PPR_Format(sender.Text)
        End If

    End Sub
    ''' <summary>
    ''' Left-pads the number with zeros to five characters: 100 becomes "00100" and 4096 becomes
    ''' "04096"; text already five or more long is returned unchanged.
    ''' </summary>
    Private Function PPR_Format(ByVal Numero As Integer) As String
        Dim LunghezzaTesto As Integer
        Dim Testo As String = Numero

        LunghezzaTesto = Len(Testo)
        If LunghezzaTesto < 5 Then
            For I = 1 To 5 - LunghezzaTesto
                Testo = "0" & Testo
            Next
        End If

        Return Testo
    End Function

    '---------------------------------------------------------------------------
    '                    GRUPPO WAY
    '---------------------------------------------------------------------------

    Private Sub cmbWAY_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbWAY0.SelectedIndexChanged, cmbWAY1.SelectedIndexChanged, cmbWAY2.SelectedIndexChanged
        ' The same handler serves all three way combos; the way number is the seventh character of
        ' the name, so cmbWAY2 gives 2.
        Dim CMB As ComboBox = CType(sender, ComboBox)
        Dim WayIndex As Integer = CMB.Name.Substring(6, 1)

        If HandleEvents Then

            ' Indexes 0 to 7 are way numbers and 8 is "X", meaning the signal is not written,
            ' shown by striking out the label.
            If CMB.SelectedIndex = 8 Then   'Se selezione "X" non scrivere segnale
                ArrayWayLabel(WayIndex).Font = New Font("Calibri", 9, FontStyle.Strikeout)
            Else
                ArrayWayLabel(WayIndex).Font = New Font("Calibri", 9, FontStyle.Bold)
                ' Count is 4 because of the upper bound 3, so the loop stops at 2 and never
                ' reaches the empty fourth slot.
                For i = 0 To ArrayWayCombo.Count - 2
                    Dim CB As ComboBox = ArrayWayCombo(i)
                    If CB.Name <> CMB.Name Then
                        ' Two combos clash only when both select the same real way; two combos
                        ' both on "X" are allowed.
                        If CMB.SelectedIndex = CB.SelectedIndex And CB.SelectedIndex <> 8 Then
                            MsgBox(msg_WRONG_CHANNEL(CodiceLingua), MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton2, msg_INC_ENC(CodiceLingua))
                            ' Clearing HandleEvents makes the SelectedIndexChanged raised by the
                            ' revert below do nothing, so the check does not run again on the
                            ' restored value.
                            HandleEvents = False

                            ' Restores the value accepted before this change, so the later save to
                            ' INC_Way stores the old value again.
                            CMB.SelectedIndex = INC_Way(WayIndex)
                            ' The font was set to bold before the check, so a restored "X" needs
                            ' its strikeout put back.
                            If CMB.SelectedIndex = 8 Then ArrayWayLabel(WayIndex).Font = New Font("Calibri", 9, FontStyle.Strikeout)
                            Exit For
                        End If
                    End If
                Next
            End If
            'Salvo le Camme impostate
            INC_Way(WayIndex) = CMB.SelectedIndex
            ' Re-enables handling after a revert; when there was no clash it is already True and
            ' this does nothing.
            HandleEvents = True
        End If
    End Sub

    '---------------------------------------------------------------------------
    '                    GRUPPO PULSANTI
    '---------------------------------------------------------------------------

    'Pulsante CANCEL
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    'Pulsante OK
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' While frmCAM is in angle mode, OK is disabled and nothing is sent.
        If frmCAM.ModeAngleOn Then
            btnOK.Enabled = False
            MsgBox(msg_WRONG_RESOLUTION(CodiceLingua), MsgBoxStyle.Exclamation, msg_FUNC_DISABLED(CodiceLingua))
            Exit Sub
        Else
            ' The No button is the default, so pressing Enter on the prompt does not overwrite the
            ' ways.
            response = MsgBox(msg_WAY_OVERWRITE(CodiceLingua), MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, msg_ATTENTION(CodiceLingua))
            If response = MsgBoxResult.Yes Then        ' User chose Yes.
                'QUI CONVOCO SUB FORMCAM PER SCRIVERE I SEGNALI SULLE CAMME SELEZIONATE
                frmCAM.ENC_INC(INC_Way, Int(txtPPR.Text), ENC_Leading, ENC_Index, ckMono.Checked, ckRename.Checked)     'passo le selezioni per realizzare la Gray Table
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mono mode allows up to 4096 PPR and uses only channels A and Z, so way combo 1 is forced to
    ''' "X" and the index is fixed at 180.
    ''' </summary>
    Private Sub ckMono_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckMono.CheckedChanged
        If ckMono.Checked Then
            MaxResolution = 4096
            cmbWAY1.Enabled = False
            ' If HandleEvents is on, this runs the combo handler, which strikes out label 1 and
            ' stores 8 in INC_Way(1).
            cmbWAY1.SelectedIndex = 8
            ' Checking 180 runs radZ_CheckedChanged, which updates ENC_Index and the preview.
            radZ_180.Checked = True
            radZ_90.Enabled = False
            radZ_270.Enabled = False
        Else
            ' Dual mode allows up to 2048 PPR, so a value entered in mono mode such as 3000 is
            ' clamped to 2048 with a warning by the call below.
            MaxResolution = 2048
            ' The resolution is checked again against the lower limit.
            PPR_LostFocus(txtPPR, New System.EventArgs)
            cmbWAY1.Enabled = True
            ' If another way combo already holds index 1, the duplicate check reverts this combo
            ' to its stored value, 8 after mono mode.
            cmbWAY1.SelectedIndex = 1
            radZ_90.Checked = True
            radZ_90.Enabled = True
            radZ_270.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Sets the tooltip texts for the language code and copies the tip on/off setting from frmCAM.
    ''' </summary>
    Private Sub ToolTip_Inizializza()
        ckTips.Checked = frmCAM.ckTips.Checked

        Select Case CodiceLingua
            Case 0
                ToolTip1.SetToolTip(grpChannel, "Define on witch WAYs" & vbLf & "write selected signals." & vbLf & "0...7 = Way number" & vbLf & "X = Don't write selected signals")
                ToolTip1.SetToolTip(grpIndex, "Select Index width")
                ToolTip1.SetToolTip(grpLeading, "Define signals leading")
                ToolTip1.SetToolTip(ckMono, "Check for mono direction incremental signals," & vbLf & "only channels A and Z are available")

                ToolTip1.SetToolTip(grpPPR, "Type resolution" & vbLf & "Max 2048 PPR for dual directional Encoder" & vbLf & "MAX 4096 PPR for mono directional Encoder")
                ToolTip1.SetToolTip(grpWaveform, "Waveforms example based on above selection")
                ' The preview picture reuses the tooltip of its group so both show the same text.
                ToolTip1.SetToolTip(pbWaveform, ToolTip1.GetToolTip(grpWaveform))
                ToolTip1.SetToolTip(btnOK, "Write above selected signals on selected WAYs")

                ToolTip1.SetToolTip(ckRename, "If checked, WAYS will be renamed with signals name." & vbLf & "Ex. A100 for A channel and 100 PPR")
            Case 1
                ToolTip1.SetToolTip(grpChannel, "Selezionare su quali camme" & vbLf & "scrivere i segnali." & vbLf & "0...7 = numero camma" & vbLf & "X = non usare il segnale")
                ToolTip1.SetToolTip(grpIndex, "Dimensione segnale di Zero")
                ToolTip1.SetToolTip(grpLeading, "Direzione conteggio")
                ToolTip1.SetToolTip(ckMono, "Selezionare per versione monodirezionale." & vbLf & "Canali A e Z disponibili")
                ToolTip1.SetToolTip(grpPPR, "Digitare risoluzione" & vbLf & "Max 2048 PPR per versione bidirezionale" & vbLf & "MAX 4096 PPR per monodirezionale")
                ToolTip1.SetToolTip(grpWaveform, "Forme d'onda di esempio basate sulle selezioni effettuate")
                ToolTip1.SetToolTip(pbWaveform, ToolTip1.GetToolTip(grpWaveform))
                ToolTip1.SetToolTip(btnOK, "Scrive i segnali selezionati sulle camme")
                ToolTip1.SetToolTip(ckRename, "Quando selezionata, cambia il nome della camma" & vbLf & "Es. A100 per il canale A e 100 PPR")

            Case 2
                ToolTip1.SetToolTip(grpChannel, "Welche Nocken auswählen" & vbLf & "Signale schreiben" & vbLf & "0 ... 7 = Nockennummer" & vbLf & "X = benutze das Signal nicht")
                ToolTip1.SetToolTip(grpIndex, "Signalgröße von Null")
                ToolTip1.SetToolTip(grpLeading, "Kontaktrichtung")
                ToolTip1.SetToolTip(ckMono, "Für unidirektionale Version auswählen." & vbLf & "Kanäle A und Z verfügbar")
                ToolTip1.SetToolTip(grpPPR, "Typauflösung" & vbLf & "Max. 2048 PPR für bidirektionale Version" & vbLf & "MAX. 4096 PPR für unidirektionale Version")
                ToolTip1.SetToolTip(grpWaveform, "Beispielwellenformen basierend auf der getroffenen Auswahl")
                ToolTip1.SetToolTip(pbWaveform, ToolTip1.GetToolTip(grpWaveform))
                ToolTip1.SetToolTip(btnOK, "Ausgewählte Signale auf die Cams schreiben")
                ToolTip1.SetToolTip(ckRename, "Bei Auswahl den Namen der Kamera ändern" & vbLf & "Bsp. A100 für Kanal A und 100 PPR")
            Case 3
                ToolTip1.SetToolTip(grpChannel, "Seleccione qué cámaras" & vbLf & "escribir señales" & vbLf & "0 ... 7 = número de cámara" & vbLf & "X = no usar la señal")
                ToolTip1.SetToolTip(grpIndex, "Tamaño de señal de cero")
                ToolTip1.SetToolTip(grpLeading, "Dirección de contacto")
                ToolTip1.SetToolTip(ckMono, "Seleccionar para versión unidireccional." & vbLf & "Canales A y Z disponibles")
                ToolTip1.SetToolTip(grpPPR, "Resolución de tipo" & vbLf & "Max 2048 PPR para versión bidireccional" & vbLf & "MAX 4096 PPR para unidireccional")
                ToolTip1.SetToolTip(grpWaveform, "Ejemplo de formas de onda basadas en las selecciones realizadas")
                ToolTip1.SetToolTip(pbWaveform, ToolTip1.GetToolTip(grpWaveform))
                ToolTip1.SetToolTip(btnOK, "Escribir señales seleccionadas en las cámaras")
                ToolTip1.SetToolTip(ckRename, "Cuando esté seleccionado, cambie el nombre de la cámara" & vbLf & "Ej. A100 para canal A y 100 PPR")

        End Select
    End Sub

#Region "Language"

    ''' <summary>
    ''' English captions; tooltips are set separately in ToolTip_Inizializza.
    ''' </summary>
    Private Sub LanguageButtonText_EN()
        btnOK.Text = "Add"
        btnCancel.Text = "Cancel"
        grpChannel.Text = "Channel Assignment"
        Label4.Text = "Way"
        ckRename.Text = "Rename Ways"
        grpIndex.Text = "Index - Z"
        grpLeading.Text = "Leading"
        grpWaveform.Text = "Waveforms"
        ckTips.Text = "Show tips"
        grpMono.Text = "Mono"
        ckMono.Text = "Mono Dir"
    End Sub
    ''' <summary>
    ''' Italian captions for language code 1.
    ''' </summary>
    Private Sub LanguageButtonText_IT()
        btnOK.Text = "Aggiungi"
        btnCancel.Text = "Annulla"
        grpChannel.Text = "Assegnamento camme"
        Label4.Text = "Camma"
        ckRename.Text = "Rinomina Camme"
        grpIndex.Text = "Indice - Z"
        grpLeading.Text = "Direzione"
        grpWaveform.Text = "Forme d'onda"
        ckTips.Text = "Suggerimenti"
        grpMono.Text = "Mono"
        ckMono.Text = "Mono Dir."
    End Sub
    ''' <summary>
    ''' Captions for language code 2.
    ''' </summary>
    Private Sub LanguageButtonText_DE()
        grpChannel.Text = "Nockenzuweisung"
        Label4.Text = "Camma"
        ckRename.Text = "Umbenennen"
        grpIndex.Text = "Indice - Z"
        grpLeading.Text = "Richtung"
        grpWaveform.Text = "Wellenformen"

        grpMono.Text = "Mono"
        ckMono.Text = "Mono Rich."
        btnCancel.Text = "Abbrechen"
        btnOK.Text = "Hinzufügen"
        ckTips.Text = "Vorschläge anzeigen"

    End Sub
    ''' <summary>
    ''' Captions for language code 3.
    ''' </summary>
    Private Sub LanguageButtonText_ES()
        grpChannel.Text = "Asignación de leva"
        Label4.Text = "Camma"
        ckRename.Text = "Cambiar nombre"
        grpIndex.Text = "Indice - Z"
        grpLeading.Text = "Dirección"
        grpWaveform.Text = "Formas de onda"

        grpMono.Text = "Mono"
        ckMono.Text = "Mono Dir."
        btnCancel.Text = "Cancelar"
        btnOK.Text = "Agregar"
        ckTips.Text = "Mostrar sugerencias"

    End Sub
#End Region

End Class
