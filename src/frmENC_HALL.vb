' Lets the user assign three HALL signals to ways, pick their order and a pole count, and then
' passes those choices to frmCAM.ENC_HALL. Load puts the controls into arrays, applies the
' language taken from frmCAM, sets the starting combo indexes and only then sets HandleEvents.
' That flag gates the duplicate-way check, the leading toggle and the waveform refresh, and the
' code clears it while it changes a combo itself. The pole count is checked when the text box
' loses focus or Enter is pressed, and OK sends the way array, twice the pole count, the leading
' string and the rename flag.
Imports System.Drawing.Text
Public Class frmENC_HALL

    ''' <summary>
    ''' Holds either "AB" or "BA". Waveform_Update appends it to "HALL_" to pick the waveform image
    ''' resource.
    ''' </summary>
    Dim ENC_Leading = "AB"
    Dim ENC_Index = 90
    ''' <summary>
    ''' Stays False until Load finishes, so the SelectedIndexChanged events raised while the combos
    ''' are being set up do nothing.
    ''' </summary>
    Dim HandleEvents = False
    ''' <summary>
    ''' The upper bound is 3, so there are four slots, but only indexes 0 to 2 are ever filled. The
    ''' duplicate loop stops at Count - 2 so it never reaches the empty slot.
    ''' </summary>
    Dim ArrayWayCombo(3) As ComboBox
    Dim ArrayWayLabel(3) As Label
    ''' <summary>
    ''' Last accepted way index for each channel, kept in step with cmbWAY0 to cmbWAY2. It is used
    ''' to restore a combo when the user picks a way that is already taken, and it is the array sent
    ''' on OK.
    ''' </summary>
    Dim HALL_Way() As Byte = {0, 1, 2}
    Dim response As MsgBoxResult


    Private myManager As System.Resources.ResourceManager
    Dim CodiceLingua

    Private Sub frmENC_HALL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Seleziono le risorse
        myManager = My.Resources.ResourceManager
        ' Language code: 0 is English, 1 Italian, 2 German and 3 Spanish. Any other value leaves
        ' the designer texts in place. The msg_ arrays are read with this code as their index.
        CodiceLingua = frmCAM.CodiceLingua

        ToolTip_Inizializza()

        Dim prvFont As PrivateFontCollection = New PrivateFontCollection()

        ' From here on, a runtime error in Load moves on to the next statement. If the font file
        ' is missing, Families(0) fails, txtPPR keeps its designer font, and the rest of the setup
        ' still runs.
        On Error Resume Next
        prvFont.AddFontFile("Font\\MyFont-Bold.ttf")

        txtPPR.Font = New Font(prvFont.Families(0), 86, FontStyle.Regular)

        Me.Icon = myManager.GetObject("Welvemex_Icon_64")

        ArrayWayCombo(0) = cmbWAY0
        ArrayWayCombo(1) = cmbWAY1
        ArrayWayCombo(2) = cmbWAY2

        ArrayWayLabel(0) = lblWAY0
        ArrayWayLabel(1) = lblWAY1
        ArrayWayLabel(2) = lblWAY2

        Select Case CodiceLingua
            Case 0
                Me.Text = "CAM - HALL Signals"
                LanguageButtonText_EN()
            Case 1
                Me.Text = "CAM - Simulazione HALL"
                LanguageButtonText_IT()
            Case 2
                Me.Text = "CAM - HALL-Simulation"
                LanguageButtonText_DE()
            Case 3
                Me.Text = "CAM - Simulación HALL"
                LanguageButtonText_ES()
        End Select

        ' These raise SelectedIndexChanged, but HandleEvents is still False, so no duplicate check
        ' runs.
        cmbWAY0.SelectedIndex = 0
        cmbWAY1.SelectedIndex = 1
        cmbWAY2.SelectedIndex = 2

        HandleEvents = True

    End Sub

    'Intercetto il tasto enter in tutti i campi della form per poterlo usare senza
    'far suonare il beep e uscire dalla form
    Protected Overloads Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Enter is handled here and True is returned, so the key is used up. The form does not
        ' beep and no default button fires. The same check that would run on focus loss or on a
        ' selection change runs in place.
        If keyData = Keys.Enter Then

            If txtPPR.Focused Then
                PPR_LostFocus(txtPPR, New System.EventArgs())
                Return True
            End If

            If cmbWAY0.Focused Then
                cmbWAY_SelectedIndexChanged(cmbWAY0, New System.EventArgs())
                Return True
            End If

            If cmbWAY1.Focused Then
                cmbWAY_SelectedIndexChanged(cmbWAY1, New System.EventArgs())
                Return True
            End If

            If cmbWAY2.Focused Then
                cmbWAY_SelectedIndexChanged(cmbWAY2, New System.EventArgs())
                Return True
            End If


            ' Enter in any other control, and every other key, goes through normal processing.
            Return MyBase.ProcessCmdKey(msg, keyData)
        Else
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If
    End Function

    Private Sub btnLeading_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLeading.Click
        ' Each click switches between "AB" and "BA", updates the caption and then swaps the
        ' waveform picture.
        If HandleEvents Then
            If ENC_Leading = "AB" Then
                ENC_Leading = "BA"
                btnLeading.Text = "H3 - H2 - H1"
            Else
                ENC_Leading = "AB"
                btnLeading.Text = "H1 - H2 - H3"
            End If
            Waveform_Update()
        End If
    End Sub

    Private Sub Waveform_Update()
        If HandleEvents Then
            pbWaveform.Image = myManager.GetObject("HALL_" & ENC_Leading)
        End If
    End Sub

    Private Sub PPR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPPR.TextChanged
        ' Any non-numeric text, an empty box included, is replaced at once by "1". LostFocus then
        ' raises that to the minimum of 2.
        If Not IsNumeric(sender.Text) Then sender.Text = 1
    End Sub

    ''' <summary>
    ''' The check runs in this order: too large, then 1 or less, then rounding down to an even
    ''' number. Each branch writes back the result as five digits with leading zeros.
    ''' </summary>
    Private Sub PPR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPPR.LostFocus
        If sender.Text = "" Then sender.Text = 2
        ' Any value above frmCAM.Encoder_MaxHALL is clamped to that maximum, formatted, and then
        ' the user is warned.
        If CType(sender.Text, Decimal) > frmCAM.Encoder_MaxHALL Then
            sender.Text = frmCAM.Encoder_MaxHALL
            sender.Text = PPR_Format(sender.Text)
            MsgBox("Max " & msg_POLES(CodiceLingua) & ": " & frmCAM.Encoder_MaxHALL, MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, msg_HALL_ENC(CodiceLingua))
        ElseIf CType(sender.Text, Decimal) <= 1 Then
            sender.Text = 2
            sender.Text = PPR_Format(sender.Text)
            MsgBox("Min " & msg_POLES(CodiceLingua) & ": 2", MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, msg_HALL_ENC(CodiceLingua))

        Else
            ' Integer division rounds the count down to an even number. For example, 7 \ 2 = 3,
            ' times 2 is 6, and PPR_Format turns that into "00006".
            sender.Text = PPR_Format((sender.Text \ 2) * 2)
        End If

    End Sub

    ''' <summary>
    ''' Pads the number with leading zeros to five characters, so 64 becomes "00064". Numbers with
    ''' five or more digits come back unchanged.
    ''' </summary>
    Private Function PPR_Format(ByVal Numero As Integer) As String
        Dim FormattedPPR = CStr(Numero)
        If Len(FormattedPPR) < 5 Then
            For CiclaFormat = 1 To 5 - Len(FormattedPPR)
                FormattedPPR = "0" & FormattedPPR
            Next
        End If
        Return FormattedPPR
    End Function

    Private Sub cmbWAY_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbWAY0.SelectedIndexChanged, cmbWAY1.SelectedIndexChanged, cmbWAY2.SelectedIndexChanged
        Dim cmb As ComboBox = CType(sender, ComboBox)
        Dim NumeroCamma As Integer
        ' Takes the seventh character of the combo's name as the channel number. For "cmbWAY2"
        ' that is "2", so this handler needs that naming pattern to work.
        NumeroCamma = CInt(Mid(cmb.Name, 7, 1))

        If HandleEvents Then
            ' Index 8 is the entry meaning "don't write this signal". Its label is struck through,
            ' and it may be shared by any number of channels, so it skips the duplicate check.
            If cmb.SelectedIndex = 8 Then
                ArrayWayLabel(NumeroCamma).Font = New Font("Calibri", 9, FontStyle.Strikeout)
            Else
                ArrayWayLabel(NumeroCamma).Font = New Font("Calibri", 9, FontStyle.Bold)
                'Controllo se l'utente ha selezionato una camma già usata
                For cmbNumber = 0 To ArrayWayCombo.Count - 2
                    With ArrayWayCombo(cmbNumber)
                        If .Name <> cmb.Name Then
                            ' A clash only counts when another channel holds the same real way.
                            ' For example, with cmbWAY0 on 1 and cmbWAY1 moved to 1, cmbWAY1 is
                            ' put back to HALL_Way(1).
                            If (cmb.SelectedIndex = .SelectedIndex) And .SelectedIndex <> 8 Then
                                MsgBox(msg_WRONG_CHANNEL(CodiceLingua), MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, msg_HALL_ENC(CodiceLingua))
                                ' The flag is cleared before the index is restored. The nested
                                ' SelectedIndexChanged that this raises then does nothing, and no
                                ' second warning is shown.
                                HandleEvents = False
                                cmb.SelectedIndex = HALL_Way(NumeroCamma)
                                If cmb.SelectedIndex = 8 Then ArrayWayLabel(NumeroCamma).Font = New Font("Calibri", 9, FontStyle.Strikeout)
                                Exit For

                            End If
                        End If
                    End With
                Next
            End If
            ' After a clash, this stores the restored index, so HALL_Way stays as it was.
            ' Otherwise it records the new choice. The flag is set back to True in both cases.
            HALL_Way(NumeroCamma) = cmb.SelectedIndex
            HandleEvents = True
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' When frmCAM is in angle mode, OK is disabled for the rest of this form's life and
        ' nothing is written.
        If frmCAM.ModeAngleOn Then
            btnOK.Enabled = False
            MsgBox(msg_WRONG_RESOLUTION(CodiceLingua), MsgBoxStyle.Exclamation, msg_FUNC_DISABLED(CodiceLingua))
        Else
            response = MsgBox(msg_WAY_OVERWRITE(CodiceLingua), MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.DefaultButton2, msg_ATTENTION(CodiceLingua))
            If response = MsgBoxResult.Yes Then
                ' The five-digit pole text is turned back into a number and doubled before it is
                ' sent. For example, "00006" becomes 6, and 12 is passed to ENC_HALL.
                frmCAM.ENC_HALL(HALL_Way, Int(txtPPR.Text) * 2, ENC_Leading, ckRename.Checked)
            End If
        End If
    End Sub

    Private Sub ckTips_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckTips.CheckedChanged
        ' Turning the checkbox off mutes every tooltip on the form without removing them.
        ToolTip1.Active = ckTips.Checked
    End Sub

    Private Sub ToolTip_Inizializza()
        'Avvalora il checkbox come quello di frmCAM
        ckTips.Checked = frmCAM.ckTips.Checked

        'Controllo quale lingua è stata selezionata sull'interfaccia principale. A seconda della lingua imposta glia laboratori
        Select Case CodiceLingua
            Case 0

                ' impostazione dei suggerimenti sui controlli

                ToolTip1.SetToolTip(grpChannel, "Define on witch WAYs" & vbLf & "write selected signals." & vbLf & "0...7 = Way number" & vbLf & "X = Don't write selected signals")
                ToolTip1.SetToolTip(grpLeading, "Define signals leading")
                ToolTip1.SetToolTip(grpPPR, "Type poles number. Only numbers divisible by 2." & vbLf & "MAX 64 poles.")
                ToolTip1.SetToolTip(grpWaveform, "Waveforms example based on above selection")
                ' The picture box shows the same tooltip text as the group around it.
                ToolTip1.SetToolTip(pbWaveform, ToolTip1.GetToolTip(grpWaveform))

                ToolTip1.SetToolTip(btnOK, "Write above selected signals on selected WAYs")
                ToolTip1.SetToolTip(ckRename, "If checked, WAYS will be renamed with signals name." & vbLf & "Ex. H1 for Hall channel 1, H2 for Hall channel 2....")

            Case 1

                ' impostazione dei suggerimenti sui controlli
                ToolTip1.SetToolTip(grpChannel, "Selezionare su quali camme" & vbLf & "scrivere i segnali." & vbLf & "0...7 = numero camma" & vbLf & "X = non usare il segnale")
                ToolTip1.SetToolTip(grpLeading, "Direzione conteggio")
                ToolTip1.SetToolTip(grpPPR, "Digitare il numero di poli. Validi solo numeri divisibili per 2." & vbLf & "MAX 64 poli.")
                ToolTip1.SetToolTip(grpWaveform, "Forme d'onda di esempio basate sulle selezioni effettuate")
                ToolTip1.SetToolTip(pbWaveform, ToolTip1.GetToolTip(grpWaveform))

                ToolTip1.SetToolTip(btnOK, "Scrive i segnali selezionati sulle camme")
                ToolTip1.SetToolTip(ckRename, "Quando selezionata, cambia il nome della camma" & vbLf & "Es. H1 per il canale 1, H2 per il canale 2....")
            Case 2

                ' impostazione dei suggerimenti sui controlli
                ToolTip1.SetToolTip(grpChannel, "Welche Nocken auswählen" & vbLf & "Signale schreiben" & vbLf & "0 ... 7 = Nockennummer" & vbLf & "X = benutze das Signal nicht")
                ToolTip1.SetToolTip(grpLeading, "Kontaktrichtung")
                ToolTip1.SetToolTip(grpPPR, "Geben Sie die Anzahl der Pole ein. Nur gültige Zahlen, die durch 2 teilbar sind." & vbLf & "MAX 64 Pole.")
                ToolTip1.SetToolTip(grpWaveform, "Beispielwellenformen basierend auf der getroffenen Auswahl")
                ToolTip1.SetToolTip(pbWaveform, ToolTip1.GetToolTip(grpWaveform))

                ToolTip1.SetToolTip(btnOK, "Ausgewählte Signale auf die Cams schreiben")
                ToolTip1.SetToolTip(ckRename, "Bei Auswahl den Namen der Kamera ändern" & vbLf & "Bsp. H1 für Kanal 1, H2 für Kanal 2....")
            Case 3

                ' impostazione dei suggerimenti sui controlli
                ToolTip1.SetToolTip(grpChannel, "Seleccione qué cámaras" & vbLf & "escribir señales" & vbLf & "0 ... 7 = número de cámara" & vbLf & "X = no usar la señal")
                ToolTip1.SetToolTip(grpLeading, "Dirección de contacto")
                ToolTip1.SetToolTip(grpPPR, "Ingrese el número de polos. Solo números válidos divisibles por 2." & vbLf & "MAX 64 polos.")
                ToolTip1.SetToolTip(grpWaveform, "Ejemplo de formas de onda basadas en las selecciones realizadas")
                ToolTip1.SetToolTip(pbWaveform, ToolTip1.GetToolTip(grpWaveform))

                ToolTip1.SetToolTip(btnOK, "Escribir señales seleccionadas en las cámaras")
                ToolTip1.SetToolTip(ckRename, "Cuando esté seleccionado, cambie el nombre de la cámara" & vbLf & "Ej. H1 para canal 1, H2 para canal 2....")
        End Select

    End Sub

    ''' <summary>
    ''' Captions are set in the language chosen by CodiceLingua. The IT, DE and ES versions below
    ''' set the same controls.
    ''' </summary>
    Private Sub LanguageButtonText_EN()
        grpChannel.Text = "Channel Assignment"
        grpPPR.Text = "Poles number"
        Label4.Text = "Way"

        ckRename.Text = "Rename Ways"
        grpLeading.Text = "Leading"
        grpWaveform.Text = "Waveforms"

        ckTips.Text = "Show tips"
        btnOK.Text = "Add"
        btnCancel.Text = "Cancel"
    End Sub

    Private Sub LanguageButtonText_IT()
        grpChannel.Text = "Assegnamento camme"
        grpPPR.Text = "Numero Poli"
        Label4.Text = "Camma"

        ckRename.Text = "Rinomina Camme"
        grpLeading.Text = "Direzione"
        grpWaveform.Text = "Forme d'onda"

        btnOK.Text = "Aggiungi"
        btnCancel.Text = "Annulla"
        ckTips.Text = "Suggerimenti"
    End Sub

    Private Sub LanguageButtonText_DE()
        grpChannel.Text = "Nockenzuweisung"
        grpPPR.Text = "Pole Nummer"
        Label4.Text = "Camma"

        ckRename.Text = "Umbenennen"
        grpLeading.Text = "Richtung"
        grpWaveform.Text = "Wellenformen"

        btnCancel.Text = "Abbrechen"
        btnOK.Text = "Hinzufügen"
        ckTips.Text = "Tipps"
    End Sub

    Private Sub LanguageButtonText_ES()
        grpChannel.Text = "Asignación de leva"
        grpPPR.Text = "Número de polos"
        Label4.Text = "Camma"

        ckRename.Text = "Cambiar nombre"
        grpLeading.Text = "Dirección"
        grpWaveform.Text = "Formas de onda"

        btnCancel.Text = "Cancelar"
        btnOK.Text = "Agregar"
        ckTips.Text = "Consejos"
    End Sub

End Class
