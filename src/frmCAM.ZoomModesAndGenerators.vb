' Zooms the row view, switches between two table resolutions, sets the cell click mode and the WAY
' actions, and fills the EPROM_BIN table with incremental or Hall encoder signals. The zoom
' buttons move ZoomValue between ZoomValueMin and ZoomValueMax, run TABLE_Update, and repaint
' three picture boxes that read the shared pbStartRowToShow, pbEndRowToShow, RowsNumber and
' ModeAngleOn fields. A confirmed resolution change resets these fields and clears the table, then
' calls the zoom handler to bring the bar back to minimum zoom. ENC_INC and ENC_HALL are shared
' and act on the frmCAM default instance: they write one value per row into up to three of the
' eight columns, optionally rename the column buttons, and refresh the table and form text.
Partial Public Class frmCAM
    Inherits System.Windows.Forms.Form

#Region "PictureBox:  pbZoomEti | pbZoomDimensione | pbZoomToView"
    'Gestione barra di Zoom


    Private Sub btnZoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomPlus.Click, btnZoomMinus.Click

        ' The sender's name picks the direction: minus halves ZoomValue and plus doubles it, and a
        ' step past a limit lands on the limit itself. For example, with ZoomValueMax 3200, plus
        ' from 1600 gives 3200 and disables plus, while plus from 2400 also clamps to 3200.
        If sender.name = btnZoomMinus.Name Then
            If ZoomValue / 2 >= ZoomValueMin Then
                ZoomValue = ZoomValue / 2
                btnZoomPlus.Enabled = True
                btnZoomMinus.Enabled = True
                If ZoomValue = ZoomValueMin Then btnZoomMinus.Enabled = False
            Else
                ZoomValue = ZoomValueMin
                btnZoomMinus.Enabled = False
                btnZoomPlus.Enabled = True
            End If
        Else
            If ZoomValue * 2 <= ZoomValueMax Then
                ZoomValue = ZoomValue * 2
                btnZoomPlus.Enabled = True
                btnZoomMinus.Enabled = True
                If ZoomValue = ZoomValueMax Then btnZoomPlus.Enabled = False
            Else
                ZoomValue = ZoomValueMax
                btnZoomMinus.Enabled = True
                btnZoomPlus.Enabled = False
            End If
        End If
        lblZoom.Text = ZoomValue & "%"

        ' The table is updated first, then each zoom picture box is repainted for the new
        ' ZoomValue.
        TABLE_Update()
        pbZoomEti.Refresh()
        pbZoomToView.Refresh()
        pbZoomDimensione.Refresh()

    End Sub
#Region "PictureBox:  pbZoomEti"
    Private Sub pbZoomEti_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbZoomEti.Paint
        'Stampa le etichette numeriche
        Dim g As Graphics

        Dim RowsShowed
        ' When the start row is not below the end row, the visible window wraps past the last row.
        ' For example, with 8192 rows, start 8000 and end 191 give 191 + 192 + 1 = 384 rows.
        If pbStartRowToShow < pbEndRowToShow Then
            RowsShowed = pbEndRowToShow - pbStartRowToShow + 1
        Else
            RowsShowed = pbEndRowToShow + (RowsNumber - pbStartRowToShow) + 1
        End If

        ' Pixels per visible row, which can be a fraction when more rows are shown than the box is
        ' tall.
        Dim HeightPerRow = pbZoomEti.Height / RowsShowed
        g = e.Graphics

        Dim Y As Integer
        Dim YEND As Integer
        Dim CurrentValue
        Dim Interval
        ' The base tick count is 8 in angle mode and 16 otherwise, then it is scaled by the zoom
        ' ratio. At four times ZoomValueMin, 16 becomes 64 ticks.
        If ModeAngleOn = True Then Interval = 8 Else Interval = 16

        g.Clear(pbZoomEti.BackColor)

        Interval = Interval * ZoomValue / ZoomValueMin
        For i = 0 To Interval - 1
            ' Ticks are spaced evenly over the whole table, not only the window. With 8192 rows
            ' and 16 ticks, there is one tick every 512 rows.
            CurrentValue = (RowsNumber \ Interval) * i
            ' A tick before the start row is treated as lying after the wrap, so its offset adds
            ' the rows from start to the end of the table. Ticks outside the window get a Y beyond
            ' the box height and are not seen.
            If CurrentValue - pbStartRowToShow < 0 Then
                Y = CType((RowsNumber - pbStartRowToShow) + CurrentValue, Integer)
            Else
                Y = CType(CurrentValue - pbStartRowToShow, Integer)
            End If

            ' In angle mode each row is 0.25 degree, so the tick at row 512 is labelled 128°.
            If ModeAngleOn Then CurrentValue = CurrentValue * 0.25 & "°" 'Visualizza i Gradi
            ' The row offset becomes pixels plus one. The tick runs from the left edge to a third
            ' of the width, and its label sits just after it, raised 6 pixels.
            Y = (Y * HeightPerRow) + 1
            YEND = Y
            e.Graphics.DrawLine(Pens.Black, 0, Y, (pbZoomEti.Width \ 3) - 4, YEND)


            Using LabelFont As New Font("Arial", 8, FontStyle.Bold)
                e.Graphics.DrawString(CurrentValue, LabelFont, Brushes.Black, (pbZoomEti.Width \ 3) - 4, Y - 6)
            End Using
        Next
    End Sub
#End Region

#Region "PictureBox:  pbZoomDimensione"
    Private Sub pbZoomDimensione_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbZoomDimensione.Paint
        Dim g As Graphics
        g = e.Graphics

        Dim RowsSelected
        If pbStartRowToShow < pbEndRowToShow Then
            RowsSelected = pbEndRowToShow - pbStartRowToShow + 1
        Else
            RowsSelected = pbEndRowToShow + (RowsNumber - pbStartRowToShow) + 1
        End If

        ' The count of visible rows is written vertically, centred in a 16-pixel-wide rectangle
        ' whose height is ZoomValueMin and whose top is 50 pixels above the middle of
        ' pbZoomToView.
        Dim FormattazioneImg = New StringFormat(StringFormatFlags.DirectionVertical)
        FormattazioneImg.Alignment = StringAlignment.Center
        FormattazioneImg.LineAlignment = StringAlignment.Center

        If ModeAngleOn Then
            ' For example, 384 visible rows read as "96 degree".
            g.DrawString(RowsSelected * 0.25 & " degree", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New Rectangle(15, (CType(pbZoomToView.Height / 2 - 50, Integer)), 16, ZoomValueMin), FormattazioneImg)
        Else
            g.DrawString(RowsSelected & " pos", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New Rectangle(15, (CType(pbZoomToView.Height / 2 - 50, Integer)), 16, ZoomValueMin), FormattazioneImg)
        End If

    End Sub
#End Region

#Region "PictureBox:  pbZoomToView"
    Private Sub pbZoomToView_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbZoomToView.Paint
        'Stampa il range dei valori di visualizzazione e della dimensione
        Dim g As Graphics
        g = e.Graphics

        Dim RowsSelected

        If pbStartRowToShow < pbEndRowToShow Then
            RowsSelected = pbEndRowToShow - pbStartRowToShow + 1
        Else
            RowsSelected = pbEndRowToShow + (RowsNumber - pbStartRowToShow) + 1
        End If

        ' The scale comes from pbZoomEti, so RowsContained is the pixel height that gRowsNumber
        ' rows take at the label column's scale. For example, a 512-pixel box showing 1024 rows
        ' gives 0.5, and gRowsNumber 256 then gives 128 pixels.
        Dim HeightPerRow = pbZoomEti.Height / RowsSelected

        Dim RowsContained = gRowsNumber * HeightPerRow
        Dim arrayP(6) As Point
        Dim p As Pen

        'CREAZIONE DISEGNI
        Dim grpath As New System.Drawing.Drawing2D.GraphicsPath
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        p = New Pen(Brushes.Black, 2)
        ' The first half of the outline runs along the top, inset by half the pen width, and
        ' curves down to a band of height RowsContained centred vertically at five sixths of the
        ' width. It then goes right past the edge and down by RowsContained. In a 512-pixel box
        ' with a 128-pixel band, the band spans 192 to 320.
        arrayP(0) = New Point(-10, CType(((p.Width \ 2)), Integer))
        arrayP(1) = New Point(CType(((pbZoomToView.Width / 5)), Integer), CType(((p.Width \ 2)), Integer))
        arrayP(2) = New Point(CType(((pbZoomToView.Width / 2)), Integer), CType(((p.Width \ 2)), Integer))
        arrayP(3) = New Point((CType(((pbZoomToView.Width / 2)), Integer)), CType(((pbZoomToView.Height / 2) - (RowsContained / 2) + (p.Width \ 2)), Integer))
        arrayP(4) = New Point(CType(((pbZoomToView.Width / 6) * 5), Integer), CType(((pbZoomToView.Height / 2) - (RowsContained / 2) + (p.Width \ 2)), Integer))
        arrayP(5) = New Point(CType(((pbZoomToView.Width + 10)), Integer), CType(((pbZoomToView.Height / 2) - (RowsContained / 2) + (p.Width \ 2)), Integer))

        grpath.AddLine(arrayP(0), arrayP(1))
        grpath.AddBezier(arrayP(1), arrayP(2), arrayP(3), arrayP(4))
        grpath.AddLine(arrayP(4), arrayP(5))
        grpath.AddLine(arrayP(5), New Point(arrayP(5).X, arrayP(5).Y + RowsContained))


        ' The second half comes back along the band's lower edge, one pen width lower, and curves
        ' down to the bottom. It then runs left past the edge and up to 0. The x values of -10 and
        ' Width + 10 keep the side strokes outside the box.
        arrayP(0) = New Point(CType(((pbZoomToView.Width + 10)), Integer), CType(((pbZoomToView.Height / 2) + (RowsContained / 2) + (p.Width)), Integer))
        arrayP(1) = New Point(CType(((pbZoomToView.Width / 6) * 5), Integer), CType(((pbZoomToView.Height / 2) + (RowsContained / 2) + (p.Width)), Integer))
        arrayP(2) = New Point(CType(((pbZoomToView.Width / 2)), Integer), CType(((pbZoomToView.Height / 2) + (RowsContained / 2) + (p.Width)), Integer))
        arrayP(3) = New Point(CType(((pbZoomToView.Width / 2)), Integer), (CType(((pbZoomToView.Height - p.Width)), Integer)))
        arrayP(4) = New Point(CType(((pbZoomToView.Width / 5)), Integer), (CType(((pbZoomToView.Height - p.Width)), Integer)))
        arrayP(5) = New Point(-10, CType(((pbZoomToView.Height - p.Width)), Integer))

        grpath.AddLine(arrayP(0), arrayP(1))
        grpath.AddBezier(arrayP(1), arrayP(2), arrayP(3), arrayP(4))
        grpath.AddLine(arrayP(4), arrayP(5))
        grpath.AddLine(arrayP(5), New Point(arrayP(5).X, 0))

        'Disegno e riempimento
        g.DrawPath(p, grpath)
        ' The fill is drawn after the outline, so the orange covers the inner half of the stroke.
        g.FillPath(Brushes.Orange, grpath)

        'Disegno Tratteggio
        Dim FormattazioneImg = New StringFormat(StringFormatFlags.DirectionVertical)
        FormattazioneImg.Alignment = StringAlignment.Center
        FormattazioneImg.LineAlignment = StringAlignment.Center

        ' A 15-pixel image strip is drawn at x 5, then the gRowsNumber label is written over it at
        ' x 7, in the same vertical format.
        g.DrawImage(myManager.GetObject("Dimensione_Sfondo30"), New Rectangle(5, 0, 15, pbZoomToView.Height))

        If ModeAngleOn Then
            g.DrawString(gRowsNumber * 0.25 & " degree", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New Rectangle(7, (CType(pbZoomToView.Height / 2 - 50, Integer)), 16, ZoomValueMin), FormattazioneImg)
        Else
            g.DrawString(gRowsNumber & " pos", New Font("Arial", 10, FontStyle.Bold), Brushes.Black, New Rectangle(7, (CType(pbZoomToView.Height / 2 - 50, Integer)), 16, ZoomValueMin), FormattazioneImg)
        End If

    End Sub

#End Region

#End Region

#Region "RadioButton:  Resolution"
    Private Sub radResolution_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radResolution1.CheckedChanged, radResolution2.CheckedChanged
        Dim radButton As RadioButton = CType(sender, RadioButton)
        Dim ChangeRes As Boolean = False
        ' Both radio buttons raise this event when the selection moves. Only the newly checked one
        ' whose row count differs from RowsNumber sets ChangeRes, so the unchecked one does
        ' nothing.
        Select Case sender.name
            Case radResolution1.Name
                If sender.checked = True And RowsNumber <> RowsNumber1 Then
                    ChangeRes = True
                End If
            Case radResolution2.Name
                If sender.checked = True And RowsNumber <> RowsNumber2 Then
                    ChangeRes = True
                End If
        End Select

        If ChangeRes Then
            ' The dialog defaults to No. On Yes, the row count, zoom limit, angle mode and encoder
            ' buttons change together; in angle mode only the custom encoder stays enabled.
            If MsgBox(Messaggi.msg_RESOLUTION_CHANGE(CodiceLingua), MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Messaggi.msg_ATTENTION(CodiceLingua)) = MsgBoxResult.Yes Then
                Select Case radButton.Name
                    Case radResolution1.Name
                        RowsNumber = RowsNumber1
                        ZoomValueMax = 3200
                        ZoomValue = ZoomValueMin
                        ModeAngleOn = False
                        Me.btnENC_INC.Enabled = True
                        Me.btnENC_HALL.Enabled = True
                        Me.btnENC_ABS.Enabled = True
                        Me.btnENC_CUSTOM.Enabled = True
                    Case radResolution2.Name
                        RowsNumber = RowsNumber2
                        ZoomValueMax = 800
                        ZoomValue = ZoomValueMin
                        ModeAngleOn = True
                        Me.btnENC_INC.Enabled = False
                        Me.btnENC_HALL.Enabled = False
                        Me.btnENC_ABS.Enabled = False
                        Me.btnENC_CUSTOM.Enabled = True
                End Select
                'AGGIORNA DI LINGUA ECC
                Dim f As Form
                ' Any open frmENC_CUSTOM is told of the new mode through ModeUpdate on its default
                ' instance.
                For Each f In Application.OpenForms
                    If f.Name.Equals("frmENC_CUSTOM") Then
                        frmENC_CUSTOM.ModeUpdate()
                    End If
                Next

                'AZZERA EPROM
                For i = 0 To RowsNumber - 1
                    ' All eight columns of every row under the new count are set to 0.
                    For j = 0 To 7
                        EPROM_BIN(i, j) = 0
                    Next
                Next
                ' The table is cleared before it is rebuilt for the new row count, and the view
                ' starts again at row 0, inside the new table.
                gStartRowToShow = 0
                Table_Inizialize()
                FormText_Update()
                ' ZoomValue is already at the minimum, so halving falls below it. The else branch
                ' keeps the minimum, disables minus, enables plus, sets the label, runs
                ' TABLE_Update and repaints the bar.
                btnZoom_Click(btnZoomMinus, New EventArgs)
            ElseIf RowsNumber = RowsNumber2 Then
                Me.radResolution2.Checked = True
            ElseIf RowsNumber = RowsNumber1 Then
                Me.radResolution1.Checked = True

            End If
        End If
        ' The Tools > Resolution Mode menu shows the mode in force.
        ToolStripMenu025g.Checked = ModeAngleOn
        ToolStripMenu8192.Checked = Not ModeAngleOn
    End Sub

    Private Sub ToolStripMenuResolution_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenu025g.Click, ToolStripMenu8192.Click
        ' The menu selects the mode through the radio buttons, with the same confirmation.
        If sender Is ToolStripMenu025g Then radResolution2.Checked = True Else radResolution1.Checked = True
    End Sub
#End Region

#Region "RadioButton:  CELL - Comandi Click Mode"
    Private Sub radCELLNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radCELLNone.CheckedChanged, radCELLSet.CheckedChanged, radCELLClear.CheckedChanged, radCELLToggle.CheckedChanged
        ' Both the button being cleared and the one being set raise this event. The sender's
        ' Checked state is not read, so the mode stays that of the button whose event runs last.
        Select Case sender.name
            Case radCELLNone.Name
                ' Maps each radio button to its click mode.
                CELLClickMode = CELLClickModeNone
            Case radCELLSet.Name
                CELLClickMode = CELLClickModeSet
            Case radCELLClear.Name
                CELLClickMode = CELLClickModeClear
            Case radCELLToggle.Name
                CELLClickMode = CELLClickModeToggle
        End Select
    End Sub
#End Region

#Region "Button: WAY - Shift | Toggle | Set | Clear"

    Private Sub btnWAYClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWAYClear.Click, btnWAYSet.Click, btnWAYToggle.Click, btnWAYShift.Click
        ' Each button passes the matching context menu item to ctxtCAM_WAY_Click, so the buttons
        ' and the menu share one code path.
        Select Case sender.name
            Case btnWAYClear.Name
                ctxtCAM_WAY_Click(ctxtCAM_WAYClear, New EventArgs)
            Case btnWAYSet.Name
                ctxtCAM_WAY_Click(ctxtCAM_WAYSet, New EventArgs)
            Case btnWAYToggle.Name
                ctxtCAM_WAY_Click(ctxtCAM_WAYToggle, New EventArgs)
            Case btnWAYShift.Name
                ctxtCAM_WAY_Click(ctxtCAM_WAYShift, New EventArgs)
        End Select

    End Sub
#End Region

#Region "Panel: WAY Label"

    Private Sub panelWAYlabel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles panelWAYlabel.MouseEnter

    End Sub

    Private Sub panelWAYlabel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles panelWAYlabel.MouseLeave

    End Sub

    Private Sub panelWAYlabel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panelWAYlabel.Paint
        ' The image named Elenco_Connessioni from myManager is drawn with margins of 20 on the
        ' left, 25 on the right and 10 at the top and bottom.
        e.Graphics.DrawImage(myManager.GetObject("Elenco_Connessioni"), New Rectangle(20, 10, panelWAYlabel.Width - 45, panelWAYlabel.Height - 20))
    End Sub

#End Region

#Region "Button: Encoders"
    Private Sub btnENC_INC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnENC_INC.Click
        frmENC_INC.Show()
    End Sub

    ''' <summary>
    ''' Each byte of INC_Way is the column for channel A, B or Z, in that order. A value of 8 or
    ''' more leaves that channel out of the table and its button unchanged.
    ''' </summary>
    Public Shared Sub ENC_INC(ByVal INC_Way() As Byte, ByVal PPR As Integer, ByVal Leading As String, ByVal Index As Integer, ByVal Mono As Boolean, ByVal Rename As Boolean)
        'Variabili Generiche
        Dim Posizione As Integer
        Dim CANA, CANB, CANZ As Boolean
        Dim Subdivision
        Dim i As Integer

        ' Subdivision is the number of rows per signal state, with 2 states per pulse in Mono and
        ' 4 otherwise. For example, 8192 rows at PPR 1024 give 2 rows per state.
        If Mono Then
            Subdivision = frmCAM.RowsNumber / (PPR * 2)
        Else
            Subdivision = frmCAM.RowsNumber / (PPR * 4)
        End If


        'Inizio assimilazioni dati Encoder-Eprom
        For i = 0 To frmCAM.RowsNumber - 1
            'Controllo e definizione del livello dei canali
            'CANALE A
            Posizione = Int(i / Subdivision)
            ' Posizione counts states from 0 across the whole table and is not wrapped. A takes
            ' bit 1 of it in quadrature and bit 0 in Mono.
            If Mono Then
                CANA = Posizione And 1
            Else
                CANA = (Posizione And 2) >> 1
            End If

            'CANALE B
            CANB = Posizione And 1
            ' B is bit 0 Xor A, so quadrature states 0 to 3 give AB as 00, 01, 11, 10. In Mono
            ' both take the same bit, so B stays low on every row, or high after the "BA"
            ' inversion.
            CANB = CANB Xor CANA

            'Gestione della direzione
            If Leading = "BA" Then CANB = Not CANB

            'Controllo e definizione del livello Z
            If Mono Then
                ' Because Posizione is not wrapped, Mono Z falls only at the start of the table:
                ' state 1 for Index 180, and states 0 and 1 for 360. With 4 rows per state, 180
                ' sets Z on rows 4 to 7.
                Select Case Index
                    Case 180
                        If Posizione = 1 Then CANZ = True Else CANZ = False
                    Case 360
                        If Posizione < 2 Then CANZ = True Else CANZ = False
                End Select
            Else
                ' Z can be high only in states 2 to 5, the first full cycle after state 0, and is
                ' low on every other row. Index 90 keeps the single state with A and B both high,
                ' and 180 keeps the two states with A high. B has already been inverted for "BA"
                ' at this point.
                If Posizione >= 2 And Posizione <= 5 Then
                    Select Case Index
                        Case 90
                            CANZ = CANA And CANB
                        Case 180
                            CANZ = CANA
                        ' Traced for either leading order, 270 sets Z in states 2, 3 and 5, and
                        ' 360 sets it in all four.
                        Case 270
                            If Leading = "AB" Then
                                CANZ = CANA Or CANB
                            Else
                                CANZ = CANA Or Not CANB
                            End If
                        Case 360
                            CANZ = True
                    End Select
                Else
                    CANZ = False
                End If
            End If

            'Scrittura delle Way dell'eprom
            If INC_Way(0) < 8 Then frmCAM.EPROM_BIN(i, INC_Way(0)) = CANA
            ' EPROM_BIN has eight columns, 0 to 7, so only way numbers below 8 are written.
            If INC_Way(1) < 8 Then frmCAM.EPROM_BIN(i, INC_Way(1)) = CANB
            If INC_Way(2) < 8 Then frmCAM.EPROM_BIN(i, INC_Way(2)) = CANZ
        Next

        'Rinominazione dei pulsanti
        If Rename Then
            ' The button text joins the channel letter with PPR, for example "A1024".
            If INC_Way(0) < 8 Then frmCAM.ArrayColButton(INC_Way(0)).Text = "A" & PPR
            If INC_Way(1) < 8 Then frmCAM.ArrayColButton(INC_Way(1)).Text = "B" & PPR
            If INC_Way(2) < 8 Then frmCAM.ArrayColButton(INC_Way(2)).Text = "Z" & PPR
        End If

        frmCAM.TABLE_Update() 'Aggiorna tabella di visualizzazione
        frmCAM.FormText_Update()

    End Sub
    Private Sub btnENC_HALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnENC_HALL.Click
        frmENC_HALL.Show()
    End Sub
    ''' <summary>
    ''' Three Hall signals are generated over a six-state cycle, each high for three consecutive
    ''' states and each shifted by one state from the previous signal.
    ''' </summary>
    Public Shared Sub ENC_HALL(ByVal HALL_Way() As Byte, ByVal PPR As Integer, ByVal Leading As String, ByVal Rename As Boolean)
        'Variabili Generiche
        Dim Posizione As Integer
        Dim CANA, CANB, CANZ As Boolean
        ' The table is split into PPR / 2 × 3 states, and div is the number of rows per state. For
        ' example, 8192 rows at PPR 8 give 12 states, with div about 682.67.
        Dim div = frmCAM.RowsNumber / ((PPR / 2) * 3)
        Dim i As Integer

        'Inizio assimilazioni dati Encoder-Eprom
        For i = 0 To frmCAM.RowsNumber - 1
            If Leading = "AB" Then
                Posizione = Int(i / div)
            Else
                ' For "BA", the row index is mirrored against the fixed value 8191, so the states
                ' run backwards as i rises.
                Posizione = Int((8191 - i) / div)
            End If
            ' Takes Posizione modulo 6, giving the state within the current cycle.
            Posizione = Posizione - (Int(Posizione / 6) * 6)

            ' A is high in states 0 to 2, B in 1 to 3, and the third signal in 2 to 4. For
            ' example, row 700 in the example above is state 1, so A and B are high and the third
            ' signal is low.
            If (Posizione < 3) Then CANA = True Else CANA = False
            If (Posizione > 0) And (Posizione < 4) Then CANB = True Else CANB = False
            If (Posizione > 1) And (Posizione < 5) Then CANZ = True Else CANZ = False

            'Scrittura delle Way dell'eprom
            If HALL_Way(0) < 8 Then frmCAM.EPROM_BIN(i, HALL_Way(0)) = CANA
            If HALL_Way(1) < 8 Then frmCAM.EPROM_BIN(i, HALL_Way(1)) = CANB
            If HALL_Way(2) < 8 Then frmCAM.EPROM_BIN(i, HALL_Way(2)) = CANZ
        Next

        'Rinominazione dei pulsanti
        If Rename Then
            If HALL_Way(0) < 8 Then frmCAM.ArrayColButton(HALL_Way(0)).Text = "H1"
            If HALL_Way(1) < 8 Then frmCAM.ArrayColButton(HALL_Way(1)).Text = "H2"
            If HALL_Way(2) < 8 Then frmCAM.ArrayColButton(HALL_Way(2)).Text = "H3"
        End If

        frmCAM.TABLE_Update()
        frmCAM.FormText_Update()
    End Sub

    Private Sub btnENC_ABS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnENC_ABS.Click
        frmENC_ABS.Show()
    End Sub

#End Region

End Class
