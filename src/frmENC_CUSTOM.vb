' Edits a custom on/off waveform held in frmCAM.EPROM_CUSTOM, treated as a ring of
' CUSTOM_RowsNumber positions: either frmCAM.RowsNumber1 (full mode) or frmCAM.RowsNumber2 (angle
' mode, four positions per degree). Ranges typed in txtStart/txtEnd are written with
' btnSet0/btnSet1, and the buffer can also be filled from a CAM way, from a CSV file, or cleared.
' After each change pbWaveform.Refresh runs pbWaveform_Paint, which draws posToShowCount positions
' centred on posToShowMid; tbZoom_Scroll sets that count and the arrow keys and mouse wheel move
' the centre. ModeUpdate must run whenever CUSTOM_RowsNumber changes, because it resets the text
' boxes, zoom limits and buffer. Edits mark the title with "*", which the Closing handler checks
' before letting the form close.
Imports System.IO
Public Class frmENC_CUSTOM
    ''' <summary>
    ''' Fields declared without As are Object, so arithmetic and comparisons on them are late-bound.
    ''' ENC_Set holds the level that btnSet_Click writes: False for btnSet0, True for btnSet1.
    ''' </summary>
    Dim ENC_Set = True
    Dim ENC_Start = 0
    Dim ENC_End = frmCAM.RowsNumber
    Dim HandleEvents = False
    ''' <summary>
    ''' Last answer from the confirmation boxes in btnOK_Click and btnGet_Click.
    ''' </summary>
    Dim response As MsgBoxResult
    ' Zoom graph variable

    Dim ScrollPosOn As Boolean = False
    ''' <summary>
    ''' Both start at half the width of pbWaveform when the form loads.
    ''' </summary>
    Dim ScrollOldPixel, ScrollPosPixel                          ' variable for scroll button
    ''' <summary>
    ''' Number of ring positions spread across the width of pbWaveform; tbZoom_Scroll recomputes it
    ''' from the zoom and the mode.
    ''' </summary>
    Dim posToShowCount = frmCAM.RowsNumber                      ' number of pixels to show
    ''' <summary>
    ''' Ring position drawn under the yellow centre line; the pan handlers keep it in 0 to
    ''' CUSTOM_RowsNumber - 1.
    ''' </summary>
    Dim posToShowMid = 0                                        ' central pixel
    ''' <summary>
    ''' Recomputed on every paint from posToShowMid and wrapped onto the ring, so the window can
    ''' cross the last position.
    ''' </summary>
    Dim posToShowStart                                          ' first pixel to draw
    Dim posToShowEnd                                            ' last  pixel to draw
    Dim posToShowOld = 0
    ''' <summary>
    ''' Working resolution of this form, which can differ from frmCAM.RowsNumber until OK is
    ''' pressed; every loop over the buffer and every wrap uses it.
    ''' </summary>
    Dim CUSTOM_RowsNumber As Integer                            ' Local value of RowsNumber.
    '
    Dim posRapp                                                 ' relation between real pixels and value


    ''' <summary>
    ''' ZoomValue is 100 * 2 ^ tbZoom.Value, so ZoomMax 6400 matches tbZoom.Maximum 6 and the
    ''' angle-mode limit 800 matches a maximum of 3.
    ''' </summary>
    Dim ZoomMax = 6400                                          ' max zoom for graph
    Dim ZoomMin = 100                                           ' min zoom for graph
    Dim ZoomValue = 100                                         ' zoom factor (%)

    Dim WaveModifica As Boolean = False                         ' waveform modified 
    Dim WaveModificaStartPos As Integer                         ' starting pixel modified

    ' Definition of Resource Manager
    Private myManager As System.Resources.ResourceManager

    ''' <summary>
    ''' True when CUSTOM_RowsNumber is frmCAM.RowsNumber2; the text boxes then hold degrees in
    ''' quarter steps and are multiplied by 4 to get positions.
    ''' </summary>
    Dim ModeAngleOn As Boolean = False
    ' Numbers handling
    Dim nonNumberEntered As Boolean = False

    '' GESTIONE DELLE LINGUE ''
    Dim CodiceLingua                                                ' variabile per la gestione della lingua

    '' FORM EVENTS ''
    ' Form load
    Private Sub frmENC_CUSTOM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Define resource manager
        myManager = My.Resources.ResourceManager

        '' GESTIONE DELLE LINGUE ''
        CodiceLingua = frmCAM.CodiceLingua

        ' Runs after CodiceLingua is read, because the tooltip texts are chosen by language.
        ToolTip_Inizializza()
        Me.Icon = myManager.GetObject("Welvemex_Icon_64")

        ' Resize the form
        Dim screenBound = Screen.PrimaryScreen.WorkingArea
        ' The form takes the full width of the primary screen's working area, so the waveform box
        ' has room to draw many positions.
        Me.Width = screenBound.Width
        Me.Left = 0


        ' Integer division gives the middle pixel of the waveform box.
        ScrollOldPixel = pbWaveform.Width \ 2
        ScrollPosPixel = pbWaveform.Width \ 2

        ' Waveform initialization (volatile changes)

        CUSTOM_RowsNumber = frmCAM.RowsNumber

        ' Codes 0 to 3 select English, Italian, German and Spanish captions; any other code leaves
        ' the designer texts.
        Select Case (CodiceLingua)
            Case 0
                LanguageButtonText_EN()                                         ' setting english strings for language files
                Me.Text = "CAM - CUSTOM Signal"

            Case 1
                LanguageButtonText_IT()                                         ' setting italian strings for language files
                Me.Text = "CAM - Segnali Arbritrari"

            Case 2
                LanguageButtonText_DE()                                         ' setting german strings for language files
                Me.Text = "Schiedsrichter Signale"

            Case 3
                LanguageButtonText_ES()                                         ' setting spanish strings for language files
                Me.Text = "Señales de árbitro"
        End Select

        ' ModeUpdate checks the matching radio button, which raises radMode_CheckedChanged;
        ' CUSTOM_RowsNumber already matches, so no prompt appears there. It also clears the
        ' buffer, so the form opens with an all-zero waveform.
        ModeUpdate()


    End Sub

    ''' <summary>
    ''' A title ending in "*" means unsaved edits. The question defaults to its second button, No,
    ''' and answering No cancels the close; Yes lets it go on.
    ''' </summary>
    Private Sub frmENC_CUSTOM_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Comparing a String with Nothing in VB is the same as comparing with an empty string, so
        ' an empty title is skipped before Mid is called with a start of Len(Me.Text).
        If Me.Text <> Nothing Then
            If Mid(Me.Text, Len(Me.Text), 1) = "*" Then
                If (MsgBox(Messaggi.msg_CUSTOM_UNSAVED(CodiceLingua), MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Messaggi.msg_ATTENTION(CodiceLingua)) = MsgBoxResult.No) Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    'Create a structure that can handle a keydown
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        '
        Dim steps            ' number of pixels to be shifted with arrow keys    
        '
        '
        steps = (posToShowCount \ 4)

        ' Arrow keys move the view by a quarter of the visible window, while Shift+arrow moves it
        ' by one position. With 8192 positions all shown, a plain arrow moves 2048.
        If keyData = Keys.Shift + Keys.Left Or keyData = Keys.Shift + Keys.Right Then
            steps = 1
        End If
        Select Case keyData
            ' Left raises the centre position, wrapping at the end of the ring. For example, a
            ' ring of 8192 with the centre at 8000 and a step of 256 gives 8256, which wraps to
            ' 64.
            Case Keys.Left, Keys.Shift + Keys.Left
                'Move left
                posToShowMid += steps
                If posToShowMid >= CUSTOM_RowsNumber Then posToShowMid -= CUSTOM_RowsNumber
                If posToShowMid < 0 Then posToShowMid += CUSTOM_RowsNumber

                pbWaveform.Refresh()
            Case Keys.Right, Keys.Shift + Keys.Right
                'Move right
                posToShowMid -= steps
                If posToShowMid >= CUSTOM_RowsNumber Then posToShowMid = CUSTOM_RowsNumber - posToShowMid
                If posToShowMid < 0 Then posToShowMid += CUSTOM_RowsNumber

                pbWaveform.Refresh()
            ' Setting tbZoom.Value from code does not raise its Scroll event, so tbZoom_Scroll is
            ' called directly. The ZoomValue guard keeps Value from going past the trackbar's
            ' range.
            Case Keys.Up
                'zoom in
                If ZoomValue < ZoomMax Then tbZoom.Value += 1
                tbZoom_Scroll(New Object(), New EventArgs())
            Case Keys.Down
                'zoom out
                If ZoomValue > ZoomMin Then tbZoom.Value -= 1
                tbZoom_Scroll(New Object(), New EventArgs())
        End Select
        ' Returning False passes the key on to normal processing after the view has been updated.
        Return False

    End Function

    '' CONTENT GENERATOR ''

    ' Aggiornamento informazioni quando viene modificato lo stato del Mode
    Public Sub ModeUpdate()
        ' Resets the form for the current CUSTOM_RowsNumber. A value matching neither constant
        ' skips this block but still clears the buffer and redraws.
        Select Case CUSTOM_RowsNumber
            Case frmCAM.RowsNumber2
                txtStart.Text = 0
                ' In angle mode the end box shows the last position in degrees: for 1440
                ' positions, (1440 - 1) / 4 = 359.75.
                txtEnd.Text = (CUSTOM_RowsNumber - 1) / 4
                ModeAngleOn = True

                ' Caps zoom at 800% (tbZoom.Maximum 3, since 2 ^ 3 * 100 = 800) because the grid
                ' tables in pbWaveform_Paint stop at 800 in angle mode.
                ZoomMax = 800

                tbZoom.Maximum = 3
                radModeAngle.Checked = True
                btnOK.Enabled = True

            Case frmCAM.RowsNumber1
                txtStart.Text = 0
                txtEnd.Text = CUSTOM_RowsNumber - 1
                ModeAngleOn = False

                ZoomMax = 6400

                tbZoom.Maximum = 6
                radModeFull.Checked = True
                ' Full resolution can be sent with OK only if the main form also uses RowsNumber1;
                ' otherwise OK is disabled and the user is told why.
                If frmCAM.RowsNumber = frmCAM.RowsNumber1 Then
                    btnOK.Enabled = True
                Else
                    btnOK.Enabled = False
                    MsgBox(Messaggi.msg_CUSTOM_MODE(CodiceLingua), MsgBoxStyle.Information, Messaggi.msg_CUSTOM_MODE_CHANGE(CodiceLingua))
                End If

        End Select

        ' A change of mode discards the waveform, since positions of one resolution do not map
        ' onto the other.
        For i = 0 To CUSTOM_RowsNumber - 1
            frmCAM.EPROM_CUSTOM(i) = False
        Next

        ' A view centre panned past the new last position is brought back onto the ring.
        posToShowMid = posToShowMid Mod CUSTOM_RowsNumber
        ' Recomputes ZoomValue and posToShowCount from the current trackbar value for the new
        ' mode.
        tbZoom_Scroll(tbZoom, New EventArgs)
        pbWaveform.Refresh()
    End Sub


    ''' <summary>
    ''' Appends a single "*" to the title to mark unsaved edits; a title that already ends in "*" is
    ''' left alone, and an empty title is skipped as in the Closing handler.
    ''' </summary>
    Public Sub FormText_Update()
        If Me.Text <> Nothing Then
            If Mid(Me.Text, Len(Me.Text), 1) <> "*" Then Me.Text = Me.Text & "*"
        End If
    End Sub

    '' CONTROL EVENTS ''

    ' Show or hide ToolTip
    Private Sub ckTips_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckTips.CheckedChanged
        ' Turning tips on here affects only this form's ToolTip; ToolTip_Inizializza copies the
        ' starting state from the main form.
        ToolTip1.Active = ckTips.Checked

    End Sub

    ' Cancel button
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Close raises the Closing handler, so unsaved edits are still confirmed.
        Me.Close()
    End Sub

    ' OK button
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Overwrite confirmation defaulting to No. On Yes, the target way index, the rename flag
        ' and this form's resolution go to frmCAM.ENC_CUSTOM. The form stays open, and its title
        ' mark is not cleared.
        response = MsgBox(Messaggi.msg_CAM_Overwritten(CodiceLingua), (MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2), Messaggi.msg_ATTENTION(CodiceLingua))
        If response = MsgBoxResult.Yes Then frmCAM.ENC_CUSTOM(cmbWAY.SelectedIndex, _
                                                  ckRename.Checked, CUSTOM_RowsNumber)
    End Sub

    ''' <summary>
    ''' Decides in KeyDown whether the following KeyPress must be swallowed. It allows top-row and
    ''' numpad digits and Backspace; in angle mode it also allows numpad Decimal, comma and period.
    ''' VB's And binds tighter than Or, so in full mode the separators are rejected. Arrows and
    ''' Delete set the flag too, but they raise no KeyPress and so still work.
    ''' </summary>
    Private Sub txtStartEnd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEnd.KeyDown, txtStart.KeyDown

        ' supporto carattere
        nonNumberEntered = False
        If e.KeyCode < Keys.D0 OrElse e.KeyCode > Keys.D9 Then
            If e.KeyCode < Keys.NumPad0 OrElse e.KeyCode > Keys.NumPad9 Then
                If e.KeyCode <> Keys.Back AndAlso (ModeAngleOn = False Or _
                e.KeyCode <> Keys.Decimal And e.KeyCode <> Keys.Oemcomma And e.KeyCode <> Keys.OemPeriod) Then
                    nonNumberEntered = True

                End If
            End If
        End If

        ' Check for the flag being set in the KeyDown event.
        If Control.ModifierKeys = Keys.Shift Then
            ' Stop the character from being entered into the control.
            nonNumberEntered = True

        End If

    End Sub

    ''' <summary>
    ''' Drops the character when KeyDown has flagged it, including any key pressed with Shift held.
    ''' </summary>
    Private Sub txtStartEnd_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEnd.KeyPress, txtStart.KeyPress
        If nonNumberEntered = True Then
            e.Handled = True
            Exit Sub
        End If

        Select Case e.KeyChar
            Case ".", ","
                ' A typed "." or "," becomes the decimal mark of the current culture, which
                ' Convert.ToDouble reads, and only one is allowed in the box.
                Dim Separatore As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
                If InStr(1, sender.text, Separatore, CompareMethod.Text) = 0 Then
                    e.KeyChar = Separatore
                    e.Handled = False
                    sender.text = sender.text
                Else
                    e.Handled = True
                End If

            Case Else
                ' When the box holds only "0", the first digit replaces it: "0" followed by "5"
                ' gives "5" instead of "05".
                If e.KeyChar <> "." AndAlso sender.text = "0" Then
                    sender.text = ""
                    Exit Sub
                End If
        End Select
    End Sub

    ' Edit
    Private Sub txtStartEnd_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStart.KeyUp, txtEnd.KeyUp
        ' Clamps the typed value to the last position. In angle mode the limit is (rows - 1) *
        ' 0.25, so with 1440 positions typing 400 becomes 359.75. In full mode, 9000 with 8192
        ' positions becomes 8191. An emptied box is set back to "0".
        If sender.Text <> "" Then
            Dim typedValue = Convert.ToDouble(sender.Text)
            If ModeAngleOn = True Then
                If (typedValue * 4) >= CUSTOM_RowsNumber Then sender.Text = (CUSTOM_RowsNumber - 1) * 0.25
            Else
                If typedValue >= CUSTOM_RowsNumber Then sender.Text = CUSTOM_RowsNumber - 1
            End If
        Else
            sender.Text = "0"
        End If
        ' In angle mode, equal start and end would give LastPos = FirstPos - 1 in btnSet_Click,
        ' which wraps and writes the whole ring, so both set buttons are disabled. In full mode
        ' equal values write one position.
        If ModeAngleOn = True Then
            If txtStart.Text = txtEnd.Text Then
                btnSet0.Enabled = False
                btnSet1.Enabled = False
            Else
                btnSet0.Enabled = True
                btnSet1.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Rounds down to a quarter step: 12.6 becomes Int(50.4) / 4 = 12.5. In full mode, whole
    ''' numbers pass through unchanged.
    ''' </summary>
    Private Sub txtStartEnd_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEnd.LostFocus, txtStart.LostFocus
        If sender.Text = "" Then sender.Text = 0
        sender.text = Int(sender.text * 4) / 4
        If ModeAngleOn = True Then
            If txtStart.Text = txtEnd.Text Then
                btnSet0.Enabled = False
                btnSet1.Enabled = False
            Else
                btnSet0.Enabled = True
                btnSet1.Enabled = True
            End If
        End If

    End Sub

    ' Repaint waveform
    Private Sub pbWaveform_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbWaveform.Paint
        ' Draws the visible window of the ring: one horizontal segment per position, vertical
        ' edges where the level changes, and grid lines with labels at positions that are
        ' multiples of RowsPer_H_Grid.
        Dim myGraphics = e.Graphics
        '
        Dim RowsPer_H_Grid = 1 'celle verticali
        Dim RowsPer_V_Grid = 1 'celle orizzontali
        Dim PosToDraw As Integer

        ' With a box 300 high, UpperLevel is 200 and LowerLevel is 50. Since y grows downward,
        ' True positions draw at LowerLevel (high on screen) and False at UpperLevel, which is
        ' also the grey zero line at 300 \ 6 * 4 = 200.
        Dim UpperLevel As Single = (pbWaveform.Height \ 3) * 2              'upper level y axis
        Dim LowerLevel As Single = UpperLevel - pbWaveform.Height \ 2 'lower level y axis

        Dim myPen As New Pen(Color.Green, 4)
        Dim ScalePen As New Pen(Color.Gray, 1)
        Dim ScaleDashedPen As New Pen(Color.DimGray, 1)
        Dim ZeroPen As New Pen(Color.Red, 2)
        Dim dashValues As Single() = {1, 5, 1, 5}

        Dim xStart As Single
        Dim xEnd As Single
        Dim yStart As Single
        Dim yEnd As Single

        myPen.StartCap = Drawing2D.LineCap.Round
        myPen.EndCap = Drawing2D.LineCap.Round

        ScalePen.DashStyle = Drawing2D.DashStyle.Dash
        ScaleDashedPen.DashPattern = dashValues
        ScaleDashedPen.DashStyle = Drawing2D.DashStyle.Custom
        '

        If ModeAngleOn = True Then
            ' Per zoom level, RowsPer_H_Grid is the spacing of labelled major lines and
            ' RowsPer_V_Grid the spacing of dashed minor lines, both in positions. At 100% in
            ' angle mode this gives a label every 45° and a dashed line every 45 positions. A zoom
            ' missing from the table leaves both at 1.
            Select Case (ZoomValue)
                Case 100
                    RowsPer_V_Grid = 45
                    RowsPer_H_Grid = 180
                Case 200
                    RowsPer_V_Grid = 20
                    RowsPer_H_Grid = 80
                Case 400
                    RowsPer_V_Grid = 4
                    RowsPer_H_Grid = 20
                Case 800
                    RowsPer_V_Grid = 1
                    RowsPer_H_Grid = 4
            End Select
        Else
            Select Case (ZoomValue)
                Case 100
                    RowsPer_V_Grid = 128
                    RowsPer_H_Grid = 1024
                Case 200
                    RowsPer_V_Grid = 32
                    RowsPer_H_Grid = 512
                Case 400
                    RowsPer_V_Grid = 16
                    RowsPer_H_Grid = 256
                Case 800
                    RowsPer_V_Grid = 8
                    RowsPer_H_Grid = 128
                Case 1600
                    RowsPer_V_Grid = 4
                    RowsPer_H_Grid = 64
                Case 3200
                    RowsPer_V_Grid = 2
                    RowsPer_H_Grid = 32
                Case 6400
                    RowsPer_V_Grid = 1
                    RowsPer_H_Grid = 8
            End Select
        End If
        '
        ' Find pixels to be plotted
        posRapp = pbWaveform.Width / posToShowCount

        ' Window start and end wrap around the ring. With 8192 positions, a count of 1024 and the
        ' centre at 100, the start is -412 + 8192 = 7780 and the end is 7780 + 1023 - 8192 = 611.
        posToShowStart = posToShowMid - (posToShowCount \ 2)
        If posToShowStart < 0 Then posToShowStart += CUSTOM_RowsNumber                  ' track ring number

        posToShowEnd = posToShowStart + posToShowCount - 1
        If posToShowEnd >= CUSTOM_RowsNumber Then posToShowEnd -= CUSTOM_RowsNumber

        ' Yellow line marking posToShowMid at the centre of the box.
        Using CentrePen As New Pen(Color.Yellow, 2)
            myGraphics.DrawLine(CentrePen, Convert.ToSingle(pbWaveform.Width / 2), 0, Convert.ToSingle(pbWaveform.Width / 2), pbWaveform.Height)
        End Using

        myGraphics.DrawLine(ScalePen, 0, (pbWaveform.Height \ 6) * 4, pbWaveform.Width, (pbWaveform.Height \ 6) * 4)   ' draw zero level

        Using ZoomFont As New Font("Arial", 12, FontStyle.Bold)
            ' Zoom percentage in the top-right corner.
            myGraphics.DrawString(ZoomValue & "%", ZoomFont, Brushes.White, pbWaveform.Width - 70, 5)     ' draw zoom value
        End Using

        myGraphics.DrawImage(myManager.GetObject("CW"), New Rectangle(10, pbWaveform.Height - 21, 80, 20))
        ' Each visible index i covers the pixels from i * posRapp; PosToDraw maps it back onto the
        ' ring after the wrap.
        For i = 0 To posToShowCount - 1
            xStart = i * posRapp
            xEnd = xStart + posRapp
            PosToDraw = posToShowStart + i
            If PosToDraw >= CUSTOM_RowsNumber Then PosToDraw -= CUSTOM_RowsNumber

            If frmCAM.EPROM_CUSTOM(PosToDraw) Then
                yStart = LowerLevel
                yEnd = LowerLevel
            Else
                yStart = UpperLevel
                yEnd = UpperLevel
            End If

            ' A major line is drawn only at positions that are multiples of 4 (whole degrees in
            ' angle mode) and of RowsPer_H_Grid. In angle mode the label is the position divided
            ' by 4, so position 720 shows 180°.
            If PosToDraw \ 4 = PosToDraw / 4 And PosToDraw Mod RowsPer_H_Grid = 0 Then
                ' vertical lines for angles
                Dim PosToShow
                If ModeAngleOn = True Then
                    PosToShow = PosToDraw \ 4
                Else
                    PosToShow = PosToDraw
                End If

                If ModeAngleOn = True Then
                    ' Position 0 gets a red line at its own x, where the window wraps past the
                    ' last position.
                    If PosToShow <> 0 Then myGraphics.DrawLine(ScalePen, xStart, 0, xStart, (pbWaveform.Height \ 6) * 5) _
                    Else myGraphics.DrawLine(ZeroPen, xStart, 0, xStart, pbWaveform.Height)

                    ' Dashed minor lines are drawn to the right of each major line, filling up to
                    ' the next major one.
                    For j = RowsPer_V_Grid To RowsPer_H_Grid - 1 Step RowsPer_V_Grid
                        myGraphics.DrawLine(ScaleDashedPen, Convert.ToSingle(xStart + j * posRapp), 0, Convert.ToSingle(xStart + j * posRapp), Convert.ToSingle(pbWaveform.Height / 6 * 4))
                    Next
                Else
                    ' vert. lines 0-8191
                    If PosToShow <> 0 Then
                        myGraphics.DrawLine(ScalePen, xStart, 0, xStart, (pbWaveform.Height \ 6) * 5)
                        ' In full mode each major line is drawn twice, one position apart, framing
                        ' the labelled position.
                        myGraphics.DrawLine(ScalePen, xStart + posRapp, 0, xStart + posRapp, Convert.ToSingle((pbWaveform.Height \ 6) * 5))  ' draw double line
                    Else
                        myGraphics.DrawLine(ZeroPen, xStart, 0, xStart, pbWaveform.Height)
                        myGraphics.DrawLine(ZeroPen, Convert.ToSingle(xStart + posRapp), 0, Convert.ToSingle(xStart + posRapp), pbWaveform.Height)
                    End If

                    For j = RowsPer_V_Grid To RowsPer_H_Grid - 1 Step RowsPer_V_Grid
                        myGraphics.DrawLine(ScaleDashedPen, Convert.ToSingle(xStart + j * posRapp), 0, Convert.ToSingle(xStart + j * posRapp), Convert.ToSingle(pbWaveform.Height / 6 * 4))
                    Next
                End If
                '      Write angle
                Dim format As New StringFormat
                Dim aFont As New Font("Arial", 10, FontStyle.Bold)
                Dim aBackBrush = Brushes.Gray
                ' The label box is sized from the text "8192", which is at least as wide as any
                ' label in either mode.
                Dim aFontSize As SizeF = e.Graphics.MeasureString("8192", aFont)
                Dim arrowPoints(4) As PointF

                format.Alignment = StringAlignment.Center

                Dim verticalAxisLine = 110

                If ModeAngleOn = True Then
                    ' Angle-mode marker: a small upward triangle 10 pixels high ending at
                    ' verticalAxisLine, with the degree label in a grey box under it, centred on
                    ' the line.
                    Dim distanzaTriangolo As Object = 5
                    '' Triangolo
                    arrowPoints(0).X = xStart - distanzaTriangolo
                    arrowPoints(0).Y = verticalAxisLine
                    arrowPoints(1).X = xStart + distanzaTriangolo
                    arrowPoints(1).Y = verticalAxisLine
                    arrowPoints(2).X = xStart
                    arrowPoints(2).Y = verticalAxisLine - distanzaTriangolo * 2
                    arrowPoints(3).X = arrowPoints(0).X
                    arrowPoints(3).Y = arrowPoints(0).Y

                    myGraphics.FillPolygon(aBackBrush, arrowPoints)
                    '' Rect
                    myGraphics.FillRectangle(aBackBrush, New RectangleF(xStart - aFontSize.Width / 2, verticalAxisLine, aFontSize.Width, aFontSize.Height))
                    '' Text
                    myGraphics.DrawString(PosToShow & "°", aFont, Brushes.White, New RectangleF(xStart - aFontSize.Width / 2, verticalAxisLine, aFontSize.Width, aFontSize.Height), format)
                Else
                    '' Triangolo
                    Dim distanzaTriangolo = posRapp / 2
                    ' Full-mode marker: a triangle one position wide, from the signal's low level
                    ' to verticalAxisLine, with the position number centred under that position.
                    arrowPoints(0).X = xStart
                    arrowPoints(0).Y = UpperLevel
                    arrowPoints(1).X = xStart + posRapp
                    arrowPoints(1).Y = UpperLevel
                    arrowPoints(2).X = xStart + posRapp / 2
                    arrowPoints(2).Y = verticalAxisLine
                    arrowPoints(3).X = arrowPoints(0).X
                    arrowPoints(3).Y = arrowPoints(0).Y

                    myGraphics.FillPolygon(aBackBrush, arrowPoints)
                    '' Rect
                    myGraphics.FillRectangle(aBackBrush, New RectangleF(xStart + posRapp / 2 - aFontSize.Width / 2, verticalAxisLine, aFontSize.Width, aFontSize.Height))
                    '' Text
                    myGraphics.DrawString(PosToShow, aFont, Brushes.White, New RectangleF(xStart + posRapp / 2 - aFontSize.Width / 2, verticalAxisLine, aFontSize.Width, aFontSize.Height), format)
                End If
                aFont.Dispose()
                format.Dispose()
                ' For a major line within one major spacing after the window start, dashed lines
                ' are also drawn to its left, so the part before the first major line gets a grid.
                If PosToDraw - posToShowStart < RowsPer_H_Grid And PosToDraw - posToShowStart > 0 Then
                    For j = RowsPer_V_Grid To RowsPer_H_Grid - 1 Step RowsPer_V_Grid
                        myGraphics.DrawLine(ScaleDashedPen, Convert.ToSingle(xStart - j * posRapp), 0, Convert.ToSingle(xStart - j * posRapp), Convert.ToSingle(pbWaveform.Height / 6 * 4))
                    Next
                End If
            End If

            ' Horizontal segment for this position at its level.
            myGraphics.DrawLine(myPen, xStart, yStart, xEnd, yEnd)

            ' A vertical edge is drawn wherever a position differs from the one before it.
            ' Position 0 is compared with the last position of the ring, so the wrap point shows
            ' an edge only on a real change.
            If PosToDraw > 0 Then
                If frmCAM.EPROM_CUSTOM(PosToDraw - 1) <> frmCAM.EPROM_CUSTOM(PosToDraw) Then
                    myGraphics.DrawLine(myPen, xStart, LowerLevel, xStart, UpperLevel)
                End If
            Else
                If frmCAM.EPROM_CUSTOM(CUSTOM_RowsNumber - 1) <> frmCAM.EPROM_CUSTOM(PosToDraw) Then
                    myGraphics.DrawLine(myPen, xStart, LowerLevel, xStart, UpperLevel)
                End If
            End If
        Next
        myPen.Dispose()
        ScalePen.Dispose()
        ScaleDashedPen.Dispose()
        ZeroPen.Dispose()
    End Sub

    ' Utilizzo della rotella mouse
    Private Sub plWaveform_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        ' Wheel panning scales with zoom: angle mode moves 16 \ (ZoomValue \ 100) positions and
        ' full mode 128 \ (ZoomValue \ 100), so at 6400% in full mode a notch moves 2. Shift moves
        ' one position, Control zooms without panning, and other modifiers do nothing.
        Dim Poschanged As Boolean = False
        Dim steps
        If ModeAngleOn = True Then
            steps = 16 \ (ZoomValue \ 100)
        Else
            steps = 128 \ (ZoomValue \ 100)
        End If

        Select Case Control.ModifierKeys
            Case Keys.Shift
                steps = 1
                Poschanged = True
            Case Keys.None
                Poschanged = True
            Case Keys.Control
                If e.Delta > 0 Then
                    If ZoomValue < ZoomMax Then tbZoom.Value += 1
                Else
                    If ZoomValue > ZoomMin Then tbZoom.Value -= 1
                End If
                tbZoom_Scroll(New Object(), New EventArgs())
        End Select

        If Poschanged = True Then
            ' Wheel up raises the centre position; the two checks wrap it back into the ring.
            If e.Delta > 0 Then
                posToShowMid += steps
            Else
                posToShowMid -= steps
            End If
            If posToShowMid >= CUSTOM_RowsNumber Then posToShowMid -= CUSTOM_RowsNumber
            If posToShowMid < 0 Then posToShowMid += CUSTOM_RowsNumber
            pbWaveform.Refresh()
        End If
    End Sub

    ' Doppio click mouse
    ' DoubleClick event
    Private Sub pbWaveform_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbWaveform.MouseDoubleClick
        ' Double-click brings position 0 back to the centre.
        posToShowMid = 0
        pbWaveform.Refresh()

    End Sub

    ' Click imposta livello
    ' Set button event
    Private Sub btnSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet0.Click, btnSet1.Click

        Dim i As Integer
        Dim FirstPos, LastPos As Integer
        ' The button's name picks the level: btnSet0 writes False, btnSet1 writes True.
        If sender.name = btnSet0.Name Then ENC_Set = False Else ENC_Set = True
        If ModeAngleOn = True Then
            ' In angle mode the end angle is exclusive: start 10 and end 20 give positions 40 to
            ' 79. In full mode both ends are included. Assigning the Double to an Integer rounds
            ' to the nearest whole number.
            FirstPos = Convert.ToDouble(txtStart.Text) * 4
            LastPos = (Convert.ToDouble(txtEnd.Text) * 4 - 1)
        Else
            FirstPos = Val(txtStart.Text)
            LastPos = Val(txtEnd.Text)
        End If

        ' A start past the end means a range that wraps. In full mode with 8192 positions, start
        ' 8000 and end 100 write positions 8000 to 8191, then 0 to 100.
        If LastPos < FirstPos Then
            For i = FirstPos To (CUSTOM_RowsNumber - 1)
                frmCAM.EPROM_CUSTOM(i) = ENC_Set
            Next
            For i = 0 To LastPos
                frmCAM.EPROM_CUSTOM(i) = ENC_Set
            Next
        Else
            For i = FirstPos To LastPos
                frmCAM.EPROM_CUSTOM(i) = ENC_Set
            Next
        End If

        pbWaveform.Refresh()

        FormText_Update()
    End Sub

    ' Import way data from CAM view
    Private Sub btnGet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGet.Click
        '
        response = MsgBox(Messaggi.msg_CUSTOM_IMPORT(CodiceLingua), (MsgBoxStyle.YesNo + MsgBoxStyle.Question), Messaggi.msg_CUSTOM_IMPORT_TITLE(CodiceLingua))
        ' On Yes, copies the way chosen in cmbWayGet from frmCAM.EPROM_BIN for the first
        ' CUSTOM_RowsNumber positions.
        If response = MsgBoxResult.Yes Then
            For i = 0 To CUSTOM_RowsNumber - 1
                frmCAM.EPROM_CUSTOM(i) = frmCAM.EPROM_BIN(i, cmbWayGet.SelectedIndex)
            Next
            pbWaveform.Refresh()
            FormText_Update()
        End If

    End Sub

    ' Click button Clear (Cancella grafico)
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Clears the whole buffer after confirmation and redraws.
        If (MsgBox(Messaggi.msg_CLEAR(CodiceLingua), (MsgBoxStyle.Question + MsgBoxStyle.YesNo), Messaggi.msg_CLEAR_TITLE(CodiceLingua))) = MsgBoxResult.Yes Then
            For i = 0 To CUSTOM_RowsNumber - 1
                frmCAM.EPROM_CUSTOM(i) = False
            Next
            pbWaveform.Refresh()
        End If
    End Sub

    ' Scorrimento trackbar zoom
    Private Sub tbZoom_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbZoom.Scroll
        ' Trackbar value n gives a zoom of 100 * 2 ^ n: a value of 3 gives 800. In full mode the
        ' count is rows divided by the factor (8192 at 400% shows 2048). In angle mode the counts
        ' come from the table, so 100% shows 720 positions, which is 180°.
        ZoomValue = (2 ^ tbZoom.Value) * 100
        If ModeAngleOn = True Then
            Select Case ZoomValue
                Case 100
                    posToShowCount = 720
                Case 200
                    posToShowCount = 360
                Case 400
                    posToShowCount = 180
                Case 800
                    posToShowCount = 80
                Case 1600
                    posToShowCount = 40
            End Select
        Else
            posToShowCount = CUSTOM_RowsNumber \ (ZoomValue \ 100)
        End If
        pbWaveform.Refresh()

    End Sub

    ' Uscita dalla trackbar
    Private Sub tbZoom_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbZoom.MouseLeave
        ' Moves focus to the waveform when the mouse leaves the trackbar, so arrow keys that
        ' ProcessCmdKey has already handled are not taken again by the focused trackbar.
        pbWaveform.Focus()
    End Sub

    ' Export table data on csv data
    Private Sub btnExportData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportData.Click
        SaveFileDialog1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Writes the waveform as runs of equal values. The layout is fixed: title (index 0),
    ''' resolution (index 2) and column header (index 4), with runs from index 6.
    ''' OpenFileDialog1_FileOk reads the file by these same indices, so the blank lines must stay.
    ''' </summary>
    Private Sub SaveFileDialog1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk
        Dim SaveFileName As String = SaveFileDialog1.FileName
        Dim PosStart As Integer = 1
        Dim AngleMod As Byte = 1
        Dim RiccoTest As String

        Dim sw As StreamWriter
        sw = New StreamWriter(SaveFileName)

        'Title
        sw.WriteLine("'TITLE : xPULSE WAY data'")
        sw.WriteLine()
        sw.WriteLine("'RESOLUTION','" & CUSTOM_RowsNumber & "'")
        sw.WriteLine()
        ' Full mode writes inclusive end positions (PosStart 1 subtracts one). Angle mode writes
        ' exclusive end angles with four positions per degree.
        If ModeAngleOn = True Then
            sw.WriteLine("'Starting Angle','Ending Angle','VALUE (0=Low, 1=High)'")
            AngleMod = 4
            PosStart = 0
        Else
            sw.WriteLine("'Starting Pos','Ending Pos','VALUE (0=Low, 1=High)'")
            AngleMod = 1
            PosStart = 1
        End If
        sw.WriteLine()

        Dim inizio = 0
        ' Numbers are written in en-US form, so 10.25 keeps a point and does not clash with the
        ' comma separator; Val reads the point back on import.
        Dim Cultura As New Globalization.CultureInfo("en-US")

        For i = 0 To CUSTOM_RowsNumber - 1
            If i < CUSTOM_RowsNumber - 1 Then
                ' When the value changes at i, the run from inizio closes. In full mode, positions
                ' 0 to 99 True write '0','99','1'. In angle mode, positions 0 to 39 True write
                ' '0','10','1'.
                If frmCAM.EPROM_CUSTOM(inizio) <> frmCAM.EPROM_CUSTOM(i) Then
                    RiccoTest = "'" & Convert.ToString(inizio / AngleMod, Cultura) & "','" & Convert.ToString((i - PosStart) / AngleMod, Cultura) & "','" & Convert.ToByte(frmCAM.EPROM_CUSTOM(inizio)) & "'"
                    sw.WriteLine(RiccoTest)

                    inizio = i
                End If
            Else
                If frmCAM.EPROM_CUSTOM(inizio) = frmCAM.EPROM_CUSTOM(i) Then
                    ' The last run is written with end 0. Import treats an end below its start as
                    ' running to the last position, so the run wraps to the end of the table. A
                    ' run from position 0 has no end below its start, so it is written with its
                    ' real end.
                    RiccoTest = "'" & Convert.ToString(inizio / AngleMod, Cultura) & "','" & If(inizio = 0, Convert.ToString((i + 1 - PosStart) / AngleMod, Cultura), "0") & "','" & Convert.ToByte(frmCAM.EPROM_CUSTOM(inizio)) & "'"
                    sw.WriteLine(RiccoTest)
                Else
                    ' The last position starts a run of its own, so the open run is closed first.
                    ' Then the last position is written with end 0, which import wraps to the end
                    ' of the table.
                    RiccoTest = "'" & Convert.ToString(inizio / AngleMod, Cultura) & "','" & Convert.ToString((i - PosStart) / AngleMod, Cultura) & "','" & Convert.ToByte(frmCAM.EPROM_CUSTOM(inizio)) & "'"
                    sw.WriteLine(RiccoTest)
                    RiccoTest = "'" & Convert.ToString(i / AngleMod, Cultura) & "','" & 0 & "','" & Convert.ToByte(frmCAM.EPROM_CUSTOM(i)) & "'"
                    sw.WriteLine(RiccoTest)
                End If
            End If
        Next

        sw.Close()
    End Sub

    ' Method for check if file is already open or is write protected
    Private Function CheckFile(ByVal filename As String) As Boolean
        ' Returns True when the file cannot be opened for reading with no sharing, for example
        ' when it is missing or held open elsewhere, and False when the open succeeds.
        Try
            Dim filenumber As Integer = FreeFile()
            Dim ff As System.IO.FileStream = System.IO.File.Open(filename, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.None)

            FileClose(filenumber)

            Return (False)
        Catch ex As Exception
            Return (True)
        End Try
    End Function


    ' Importa dati da file csv
    Private Sub btnImportData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportData.Click
        OpenFileDialog1.ShowDialog()

    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk


        ' The buffer has RowsNumber1 + 1 slots and starts all False, so positions that no run
        ' covers load as 0.
        Dim EPROM_CUSTOM_LOADED(frmCAM.RowsNumber1) As Boolean
        Dim OpenFileName As String = OpenFileDialog1.FileName
        Dim curOUT As Integer
        Dim curIN As Integer
        Dim ending As Integer
        Dim bit As Boolean
        Dim Factor As Byte = 1
        Dim Zero As Byte = 1
        ' The file is read all at once, and rows are identified by their index in the layout that
        ' the export writes.
        Dim fileCSV = System.IO.File.ReadAllLines(OpenFileName)

        For i = 0 To fileCSV.Count - 1  ' cycle for check table and exit
            ' Check line
            Select Case i
                Case 2 ' check title line
                    Dim fileRES() = fileCSV(i).Split(","c)
                    ' A resolution equal to RowsNumber1 means positions with inclusive ends
                    ' (Factor 1, Zero 0). Any other value means angles with exclusive ends (Factor
                    ' 4, Zero 1). The file does not change CUSTOM_RowsNumber.
                    If CInt(Val(fileRES(1).Trim("'"c))) = frmCAM.RowsNumber1 Then
                        Factor = 1
                        Zero = 0
                    Else
                        Factor = 4
                        Zero = 1
                    End If

                Case Is > 5

                    Dim fileRES() = fileCSV(i).Split(","c)
                    ' A blank or short row holds no run.
                    If fileRES.Length < 3 Then Continue For

                    ' Val always reads a point as the decimal mark, matching the en-US export. The
                    ' angle run '10','20' becomes positions 40 to 79.
                    curOUT = (Factor * Val(fileRES(0).Trim("'"c)))
                    ending = (Factor * Val(fileRES(1).Trim("'"c)) - Zero)
                    ' An end below the start runs to the last position. Full mode '8191','0' gives
                    ' ending 0, which becomes 8191. Angle mode '359.75','0' gives ending -1, which
                    ' becomes the last position.
                    If ending < curOUT Then ending = CUSTOM_RowsNumber - 1
                    ' Positions past the table are not loaded.
                    If ending > CUSTOM_RowsNumber - 1 Then ending = CUSTOM_RowsNumber - 1
                    bit = Convert.ToBoolean(Val(fileRES(2).Trim("'"c)))

                    For curIN = curOUT To ending    ' cycle for create table and importing row
                        EPROM_CUSTOM_LOADED(curIN) = bit
                    Next

            End Select
        Next

        'write data on importing table
        For i = 0 To CUSTOM_RowsNumber - 1
            frmCAM.EPROM_CUSTOM(i) = EPROM_CUSTOM_LOADED(i)
        Next

        pbWaveform.Refresh()
        FormText_Update()

        MsgBox(Messaggi.msg_CSV_LOADED(CodiceLingua), MsgBoxStyle.Information, Messaggi.msg_CSV_LOADED_TITLE(CodiceLingua))

    End Sub

    ' Change resolution of waypoint
    Private Sub radMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radModeFull.CheckedChanged, radModeAngle.CheckedChanged
        ' Both radio buttons raise this handler, one unchecking and one checking. Only the button
        ' that became checked, and names a resolution different from the current one, counts as a
        ' change.
        Dim ModeChanged As Boolean = False
        ' check chake change
        If sender.name <> "" Then
            Select Case sender.Name
                Case radModeFull.Name
                    If sender.checked = True And CUSTOM_RowsNumber <> frmCAM.RowsNumber1 Then ModeChanged = True
                Case radModeAngle.Name
                    If sender.checked = True And CUSTOM_RowsNumber <> frmCAM.RowsNumber2 Then ModeChanged = True
            End Select
        End If

        If ModeChanged = True Then
            ' Changing resolution clears the waveform, so the clear question is asked. On Yes, the
            ' new row count is applied and ModeUpdate resets the form.
            If (MsgBox(Messaggi.msg_CLEAR(CodiceLingua), (MsgBoxStyle.Question + MsgBoxStyle.YesNo), Messaggi.msg_CUSTOM_RESOLUTION(CodiceLingua))) = MsgBoxResult.Yes Then
                Select Case (sender.name)
                    Case radModeFull.Name
                        CUSTOM_RowsNumber = frmCAM.RowsNumber1
                    Case radModeAngle.Name
                        CUSTOM_RowsNumber = frmCAM.RowsNumber2
                End Select
                ModeUpdate()
            Else
                ' On No, the radio button for the current resolution is checked again. That raises
                ' this handler once more, but the resolution already matches, so no prompt
                ' appears.
                Select Case CUSTOM_RowsNumber
                    Case frmCAM.RowsNumber2
                        radModeAngle.Checked = True
                    Case frmCAM.RowsNumber1
                        radModeFull.Checked = True
                End Select
            End If

        End If

    End Sub

    '' GESTIONE DEI TOOLTIP ''
    Private Sub ToolTip_Inizializza()
        ' Tips start in the same on/off state as the main form; the texts are then set for the
        ' language code.
        ckTips.Checked = frmCAM.ckTips.Checked
        Select Case CodiceLingua
            Case 0
                ToolTip1.SetToolTip(grpChannel, "Define on witch WAYs" & vbLf & "write the new signal." & vbLf & "0...7 = Way number")
                ToolTip1.SetToolTip(grpWaveform, "Graph can be panned by mouse wheel. Wheel+Shift to pan 1 position")
                ToolTip1.SetToolTip(pbWaveform, ToolTip1.GetToolTip(grpWaveform))
                ToolTip1.SetToolTip(btnOK, "Write signal on selected WAY")
                ToolTip1.SetToolTip(radModeAngle, "Resolution 0.25° - 1440 positions")
                ToolTip1.SetToolTip(radModeFull, "Resolution 8192 positions")
                ToolTip1.SetToolTip(btnImportData, "Set all the waveform to 0")
                ToolTip1.SetToolTip(btnExportData, "Set all the waveform to 0")
                ToolTip1.SetToolTip(btnClear, "Set all the waveform to 0")
                ToolTip1.SetToolTip(btnGet, "Import way data on Waveform")
                ToolTip1.SetToolTip(cmbWayGet, "Select way to import")
                ToolTip1.SetToolTip(ckRename, "Rename selected way on CAM View" & vbLf & "Ex. CUST4 for custom Waveform on WAY #4")
                ToolTip1.SetToolTip(tbZoom, "Zoom Waveform")
                ToolTip1.SetToolTip(txtEnd, "Select ending position to edit")
                ToolTip1.SetToolTip(txtStart, "Select start position to edit")
                ToolTip1.SetToolTip(btnSet1, "Set selected range to 1")
                ToolTip1.SetToolTip(btnSet0, "Set selected range to 0")
                ToolTip1.SetToolTip(grpGetWay, "Use this section to load Waveform from CAM View")
                ToolTip1.SetToolTip(grpExportImportData, "Export/Import Waveform to CSV Table")

            Case 1
                ToolTip1.SetToolTip(grpChannel, "Selezionare su quale camma" & vbLf & "scrivere il nuovo segnale.")
                ToolTip1.SetToolTip(grpWaveform, "Il grafico può essere traslato con la rotella del mouse. Rotella+Shift per spostare di 1 posizione")
                ToolTip1.SetToolTip(pbWaveform, ToolTip1.GetToolTip(grpWaveform))
                ToolTip1.SetToolTip(btnOK, "Invia il segnale sulla camma selezionata")
                ToolTip1.SetToolTip(radModeAngle, "Risoluzione 0.25° - 1440 passi")
                ToolTip1.SetToolTip(radModeFull, "Risoluzione 8192 passi")
                ToolTip1.SetToolTip(btnImportData, "Imposta tutto il grafico a 0")
                ToolTip1.SetToolTip(btnExportData, "Imposta tutto il grafico a 1")
                ToolTip1.SetToolTip(btnClear, "Imposta tutto il grafico a 0")
                ToolTip1.SetToolTip(btnGet, "Importa i dati di una camma nell'area del grafico")
                ToolTip1.SetToolTip(cmbWayGet, "Selezionare la camma da importare")
                ToolTip1.SetToolTip(ckRename, "Rinomina la camma nella finistra principale" & vbLf & "Es. CUST4 per il segnale scritto sulla camma #4")
                ToolTip1.SetToolTip(tbZoom, "Ingrandimento del grafico")
                ToolTip1.SetToolTip(txtEnd, "Selezionare la posizione finale dell'area da modificare")
                ToolTip1.SetToolTip(txtStart, "Selezionare la posizione iniziale dell'area da modificare")
                ToolTip1.SetToolTip(btnSet1, "Imposta l'area a 1")
                ToolTip1.SetToolTip(btnSet0, "Imposta l'area a 0")

            Case 2
                ToolTip1.SetToolTip(grpChannel, "Wähle welche Kamera" & vbLf & "schreibe das neue Signal.")
                ToolTip1.SetToolTip(grpWaveform, "Das Diagramm kann mit dem Mausrad übersetzt werden. Rad + Umschalt, um 1 Position zu verschieben")
                ToolTip1.SetToolTip(pbWaveform, ToolTip1.GetToolTip(grpWaveform))
                ToolTip1.SetToolTip(btnOK, "Signal auf der ausgewählten Kamera senden")
                ToolTip1.SetToolTip(radModeAngle, "Auflösung 0,25 ° - 1440 Schritte")
                ToolTip1.SetToolTip(radModeFull, "Auflösung 8192 Schritte")
                ToolTip1.SetToolTip(btnImportData, "Alle Graphen auf 0 setzen")
                ToolTip1.SetToolTip(btnExportData, "Setzen Sie das gesamte Diagramm auf 1")
                ToolTip1.SetToolTip(btnClear, "Setzt das gesamte Diagramm auf 0")
                ToolTip1.SetToolTip(btnGet, "Nockendaten in den Grafikbereich importieren")
                ToolTip1.SetToolTip(cmbWayGet, "Wählen Sie die zu importierende Kamera aus")
                ToolTip1.SetToolTip(ckRename, "Cam im Hauptfenster umbenennen" & vbLf & "Bsp. CUST4 für das auf Kamera 4 geschriebene Signal")
                ToolTip1.SetToolTip(tbZoom, "Vergrößerung des Diagramms")
                ToolTip1.SetToolTip(txtEnd, "Endgültige Position des zu ändernden Bereichs auswählen")
                ToolTip1.SetToolTip(txtStart, "Wählen Sie die Anfangsposition des zu ändernden Bereichs")
                ToolTip1.SetToolTip(btnSet1, "Bereich auf 1 setzen")
                ToolTip1.SetToolTip(btnSet0, "Bereich auf 0 setzen")

            Case 3
                ToolTip1.SetToolTip(grpChannel, "Seleccione qué cámara" & vbLf & "escriba la nueva señal")
                ToolTip1.SetToolTip(grpWaveform, "El gráfico se puede traducir con la rueda del mouse. Rueda + Shift para mover 1 posición")
                ToolTip1.SetToolTip(pbWaveform, ToolTip1.GetToolTip(grpWaveform))
                ToolTip1.SetToolTip(btnOK, "Enviar la señal en la cámara seleccionada")
                ToolTip1.SetToolTip(radModeAngle, "Resolución 0.25 ° - 1440 pasos")
                ToolTip1.SetToolTip(radModeFull, "Resolución 8192 pasos")
                ToolTip1.SetToolTip(btnImportData, "Establecer todo el gráfico a 0")
                ToolTip1.SetToolTip(btnExportData, "Establecer todo el gráfico en 1")
                ToolTip1.SetToolTip(btnClear, "Establecer todo el gráfico a 0")
                ToolTip1.SetToolTip(btnGet, "Importar datos de cámara en el área del gráfico")
                ToolTip1.SetToolTip(cmbWayGet, "Seleccione la cámara para importar")
                ToolTip1.SetToolTip(ckRename, "Cambiar el nombre de la cámara en la ventana principal" & vbLf & "Ej. CUST4 para la señal escrita en la cámara # 4")
                ToolTip1.SetToolTip(tbZoom, "Ampliación del gráfico")
                ToolTip1.SetToolTip(txtEnd, "Seleccione la posición final del área a modificar")
                ToolTip1.SetToolTip(txtStart, "Seleccione la posición inicial del área a modificar")
                ToolTip1.SetToolTip(btnSet1, "Establecer el área a 1")
                ToolTip1.SetToolTip(btnSet0, "Establecer área a 0")
        End Select
    End Sub

    '' TESTI DEI CONTROLLI ''
    Private Sub LanguageButtonText_EN()
        ' English captions. The angle-mode radio button caption is not set here, so it keeps its
        ' designer text.
        grpChannel.Text = "Channel Assignment"
        Label4.Text = "Way #"
        ckRename.Text = "Rename"
        ckTips.Text = "Show tips"
        btnOK.Text = "Add"
        btnCancel.Text = "Cancel"
        grpMode.Text = "Resolution"
        radModeFull.Text = "8192 step"
        grpExportImportData.Text = "CSV Table"
        btnImportData.Text = "Import"
        btnExportData.Text = "Export"
        grpClear.Text = "Clear Waveform"
        btnClear.Text = "Clear"
        grpGetWay.Text = "CAM View"
        Label1.Text = "Way #"
        Label2.Text = "Import Waveform from CAM View"
        btnGet.Text = "Import"
        grpWaveform.Text = "Signal Graph"
        grpEdit.Text = "Edit"
        Label3.Text = "set to"
        lblEnd.Text = "to"
        lblStart.Text = "From"
    End Sub

    ''' <summary>
    ''' Italian captions, set for the same controls as the English ones.
    ''' </summary>
    Private Sub LanguageButtonText_IT()
        grpChannel.Text = "Assegnamento camme"
        Label4.Text = "Camma #"
        ckRename.Text = "Rinomina"
        ckTips.Text = "Suggerimenti"
        btnOK.Text = "Aggiungi"
        btnCancel.Text = "Annulla"
        grpMode.Text = "Risoluzione"
        radModeFull.Text = "8192 passi"
        grpExportImportData.Text = "Tabella CSV"
        btnImportData.Text = "Importa"
        btnExportData.Text = "Esporta"
        grpClear.Text = "Cancella segnale"
        btnClear.Text = "Cancella"
        grpGetWay.Text = "Importa da CAM"
        Label1.Text = "Camma #"
        Label2.Text = "Importa segnale dalla camma"
        btnGet.Text = "Importa"
        grpWaveform.Text = "Grafico del segnale"
        grpEdit.Text = "Modifica"
        Label3.Text = "imposta a"
        lblEnd.Text = "a"
        lblStart.Text = "Da"
    End Sub

    ''' <summary>
    ''' German captions, set for the same controls as the English ones.
    ''' </summary>
    Private Sub LanguageButtonText_DE()
        grpChannel.Text = "Nockenzuweisung"
        Label4.Text = "Camma #"
        ckRename.Text = "Umbenennen"
        ckTips.Text = "Tipps"
        btnCancel.Text = "Abbrechen"
        btnOK.Text = "Hinzufügen"
        grpMode.Text = "Auflösung"
        radModeFull.Text = "8192 Schritte"
        grpExportImportData.Text = "CSV-Tabelle"
        btnImportData.Text = "Importieren"
        btnExportData.Text = "Exportieren"
        grpClear.Text = "Signal löschen"
        btnClear.Text = "Abbrechen"
        grpGetWay.Text = "Von CAM importieren"
        Label1.Text = "Cam #"
        Label2.Text = "Signal von Kamera importieren"
        btnGet.Text = "Importieren"
        grpWaveform.Text = "Signaldiagramm"
        grpEdit.Text = "Bearbeiten"
        lblStart.Text = "Vom"
        lblEnd.Text = "zur"
        Label3.Text = "setzen"
    End Sub

    ''' <summary>
    ''' Spanish captions, set for the same controls as the English ones.
    ''' </summary>
    Private Sub LanguageButtonText_ES()
        grpChannel.Text = "Asignación de leva"
        Label4.Text = "Camma #"
        ckRename.Text = "Cambiar nombre"
        ckTips.Text = "Consejos"
        btnCancel.Text = "Cancelar"
        btnOK.Text = "Agregar"
        grpMode.Text = "Resolución"
        radModeFull.Text = "8192 pasos"
        grpExportImportData.Text = "Tabla CSV"
        btnImportData.Text = "Importar"
        btnExportData.Text = "Exportar"
        grpClear.Text = "Eliminar señal"
        btnClear.Text = "Cancelar"
        grpGetWay.Text = "Importar desde CAM"
        Label1.Text = "Cam #"
        Label2.Text = "Importar señal desde la cámara"
        btnGet.Text = "Importar"
        grpWaveform.Text = "Gráfico de señales"
        grpEdit.Text = "Editar"
        lblStart.Text = "Desde"
        lblEnd.Text = "a"
        Label3.Text = "impuesto"
    End Sub

End Class
