' Draws the overview strip of the whole cam table and edits whole columns ("ways") of the table
' through a per-column context menu. EPROM_BIN(row, column) holds every on/off cell, and
' EPROM_BIN_WayCopy is a one-column buffer shared by copy, cut, paste and shift. The overview
' paint works out a window of rows around the middle of the grid's visible rows (gStartRowToShow,
' gRowsNumber) and stores its ends in pbStartRowToShow/pbEndRowToShow. Mouse move and click then
' read those stored ends, so they rely on pbCAM having painted at least once. A click recentres
' the grid on the clicked row and calls TABLE_Update, and every edit calls TABLE_Update and
' FormText_Update afterwards.
Partial Public Class frmCAM
    Inherits System.Windows.Forms.Form

#Region "PictureBox"

#Region "WAY Current Selected"

    Private Sub HandleDynamicColButtonMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim pb As Button = CType(sender, Button)
        ' The column index is the fifth character of the button's name read as a single digit, so
        ' this only tells apart columns 0 to 9; it stays in ActualCol for the context-menu handler
        ' below.
        ActualCol = CType(Mid(pb.Name, 5, 1), Integer)
        Select Case e.Button
            Case MouseButtons.Left
                ' SelectedWay is one-based, with 0 meaning no way selected, so column 0 is passed
                ' as 1.
                WAYSelected_Update(ActualCol + 1)
                TABLE_Update()
            Case MouseButtons.Right
                ctxtCAM_WAYRename.Text = "WAY" & ActualCol & " Rename"
                ctxtCAM_WAYClear.Text = "WAY" & ActualCol & " to 0"
                ctxtCAM_WAYSet.Text = "WAY" & ActualCol & " to 1"
                ctxtCAM_WAYToggle.Text = "WAY" & ActualCol & " Negate"
                ctxtCAM_WAYCopy.Text = "WAY" & ActualCol & " Copy"
                ctxtCAM_WAYPaste.Text = "WAY" & ActualCol & " Paste"
                ctxtCAM_WAYCut.Text = "WAY" & ActualCol & " Cut"
                ' Each menu caption is relabelled with the clicked column before the menu opens,
                ' so the handler can act on ActualCol without knowing which button was pressed.
                ctxtCol.Show(pb, New Point(e.X, e.Y))
        End Select
    End Sub
    Private Sub WAYSelected_Update(ByVal valore As Integer)
        Select Case valore
            ' This case is tested first, so clicking the way that is already selected deselects it
            ' and disables the edit group.
            Case SelectedWay
                SelectedWay = 0
                grpWAYEdit.Enabled = False
            Case 0
                SelectedWay = 0
                grpWAYEdit.Enabled = False
            Case Else
                SelectedWay = valore
                grpWAYEdit.Enabled = True
        End Select
    End Sub
#End Region
    Private Sub ctxtCAM_WAY_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxtCAM_WAYShift.Click, ctxtCAM_WAYCut.Click, ctxtCAM_WAYPaste.Click, ctxtCAM_WAYCopy.Click, ctxtCAM_WAYRename.Click, ctxtCAM_WAYToggle.Click, ctxtCAM_WAYSet.Click, ctxtCAM_WAYClear.Click
        Select Case sender.name
            Case "ctxtCAM_WAYRename"
                ' InputBox returns an empty string on Cancel, so an empty answer leaves the name
                ' unchanged.
                Dim res As String = InputBox(msg_WAY_RENAME(CodiceLingua), msg_RENAME(CodiceLingua), "")
                If res <> "" Then
                    ' Names are cut to their first five characters, so "Motor1" becomes "Motor".
                    If Len(res) > 5 Then
                        res = Mid(res, 1, 5)
                    End If
                    ArrayColButton(ActualCol).Text = res
                    FormText_Update()
                End If
            Case "ctxtCAM_WAYClear"
                ' DefaultButton2 makes No the default answer, so pressing Enter does not wipe the
                ' column; the same guard is used for set, negate and paste.
                Dim res As MsgBoxResult = MsgBox(msg_WAY_CLEAR(CodiceLingua), MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, msg_ATTENTION(CodiceLingua))
                If res = MsgBoxResult.Yes Then
                    Me.Cursor = Cursors.WaitCursor
                    ' Only column ActualCol is written, across all RowsNumber rows; the other ways
                    ' are untouched.
                    For i = 0 To RowsNumber - 1
                        EPROM_BIN(i, ActualCol) = False
                    Next
                    TABLE_Update()
                    FormText_Update()
                    Me.Cursor = Cursors.Default
                End If
            Case "ctxtCAM_WAYSet"
                Dim res As MsgBoxResult = MsgBox(msg_WAY_SET(CodiceLingua), MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, msg_ATTENTION(CodiceLingua))
                If res = MsgBoxResult.Yes Then
                    Me.Cursor = Cursors.WaitCursor
                    For i = 0 To RowsNumber - 1
                        EPROM_BIN(i, ActualCol) = True
                    Next
                    TABLE_Update()
                    FormText_Update()
                    Me.Cursor = Cursors.Default
                End If
            Case "ctxtCAM_WAYToggle"
                Dim res As MsgBoxResult = MsgBox(msg_WAY_TOGGLE(CodiceLingua), MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, msg_ATTENTION(CodiceLingua))
                If res = MsgBoxResult.Yes Then
                    Me.Cursor = Cursors.WaitCursor
                    For i = 0 To RowsNumber - 1
                        EPROM_BIN(i, ActualCol) = Not EPROM_BIN(i, ActualCol)
                    Next
                    TABLE_Update()
                    FormText_Update()
                    Me.Cursor = Cursors.Default
                End If
            Case "ctxtCAM_WAYCopy"
                ' Copying asks no confirmation: the message is only informative, and the buffer is
                ' filled after it closes.
                MsgBox(msg_WAY_COPY(CodiceLingua), MsgBoxStyle.Information, "Info")
                For i = 0 To RowsNumber - 1
                    EPROM_BIN_WayCopy(i) = EPROM_BIN(i, ActualCol)
                Next
            Case "ctxtCAM_WAYPaste"
                Dim res As MsgBoxResult = MsgBox(msg_WAY_PASTE(CodiceLingua), MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, msg_ATTENTION(CodiceLingua))
                If res = MsgBoxResult.Yes Then
                    Me.Cursor = Cursors.WaitCursor
                    For i = 0 To RowsNumber - 1
                        ' The buffer holds whatever the last copy, cut or shift put there, from
                        ' any column, so a paste can move one way onto another.
                        EPROM_BIN(i, ActualCol) = EPROM_BIN_WayCopy(i)
                    Next
                    TABLE_Update()
                    FormText_Update()
                    Me.Cursor = Cursors.Default
                End If
            Case "ctxtCAM_WAYCut"
                ' Cut asks no confirmation, unlike clear; it fills the buffer and zeroes the
                ' column in one pass.
                Me.Cursor = Cursors.WaitCursor
                For i = 0 To RowsNumber - 1
                    EPROM_BIN_WayCopy(i) = EPROM_BIN(i, ActualCol)
                    EPROM_BIN(i, ActualCol) = False
                Next
                TABLE_Update()
                FormText_Update()
                Me.Cursor = Cursors.Default
            Case "ctxtCAM_WAYShift"
                Dim res As String = InputBox(msg_WAY_SHIFT(CodiceLingua), "Shift Way", 0)
                If res <> "" Then
                    On Error Resume Next
                    ' Only positive amounts act; zero, negative or non-numeric input (Val gives 0)
                    ' leaves the column as it is.
                    If Val(res) > 0 Then
                        Me.Cursor = Cursors.WaitCursor
                        ' Whole rows, taken round the table once at most, so every row moves by
                        ' the same amount.
                        Dim shift_val As Integer = Int(Val(res)) Mod RowsNumber
                        ' The column is first saved to the shared buffer so reads are not
                        ' disturbed by writes to it; this also replaces any earlier copy.
                        For i = 0 To RowsNumber - 1
                            EPROM_BIN_WayCopy(i) = EPROM_BIN(i, ActualCol)
                        Next
                        For i = 0 To RowsNumber - 1
                            ' Each row moves down by shift_val and wraps past the end: with 8 rows
                            ' and an input of 10, shift_val is 2 and row 7 lands on row 7+2-8 = 1.
                            If (i + shift_val) < RowsNumber Then
                                EPROM_BIN(i + shift_val, ActualCol) = EPROM_BIN_WayCopy(i)
                            Else
                                EPROM_BIN(i + shift_val - RowsNumber, ActualCol) = EPROM_BIN_WayCopy(i)
                            End If
                        Next
                        TABLE_Update()
                        FormText_Update()
                        Me.Cursor = Cursors.Default
                    End If
                End If
        End Select
    End Sub
    Private Sub pbCAM_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbCAM.Paint
        Dim PBGRaphics As Graphics = e.Graphics
        ' The overview is centred on the middle row of the grid's visible rows, e.g.
        ' gStartRowToShow 90 with gRowsNumber 20 gives 100.
        pbMidRowToShow = gStartRowToShow + (gRowsNumber \ 2)
        ' How many table rows the strip shows: all of them when ZoomValue equals ZoomValueMin,
        ' half when it is twice that, and so on.
        Dim EtichettaRowsDiVisibiliNumber As Object = RowsNumber / (ZoomValue / ZoomValueMin)
        ' With 360 rows at half zoom (180 visible) and a middle of 100, this gives start 10 and
        ' end 189.
        pbStartRowToShow = pbMidRowToShow - (EtichettaRowsDiVisibiliNumber \ 2)
        pbEndRowToShow = (pbStartRowToShow + EtichettaRowsDiVisibiliNumber) - 1

        Dim RowDelCam As Object = (pbCAM.Height / EtichettaRowsDiVisibiliNumber)
        Dim ColDelCam As Object = (pbCAM.Width) / (gColsNumber)

        ' The window wraps round the table, so after these corrections the start can be greater
        ' than the end; mouse move and click rely on that to count the rows.
        If pbStartRowToShow < 0 Then
            pbStartRowToShow = RowsNumber + pbStartRowToShow
        End If

        EtichettaMin = pbStartRowToShow
        If pbEndRowToShow >= RowsNumber Then
            pbEndRowToShow = (pbEndRowToShow) - RowsNumber
        End If
        EtichettaMax = pbEndRowToShow

        Dim xCAM As Single
        Dim yCAM As Single
        Dim xWidthCAM As Single
        Dim yHeightCAM As Single
        Dim EPROM_BIN_CurrentRow As Object
        ' Paint goes from screen row 0 down; the table row is the start row plus the screen row,
        ' wrapped back to 0 past RowsNumber.
        For CAMRowVal = 0 To (EtichettaRowsDiVisibiliNumber - 1)
            For CAMColVal = 0 To gColsNumber - 1
                xCAM = CAMColVal * ColDelCam
                yCAM = CAMRowVal * RowDelCam
                xWidthCAM = ColDelCam
                yHeightCAM = RowDelCam

                If (pbStartRowToShow + CAMRowVal) < RowsNumber Then
                    EPROM_BIN_CurrentRow = pbStartRowToShow + CAMRowVal
                Else
                    EPROM_BIN_CurrentRow = (pbStartRowToShow + CAMRowVal) - RowsNumber
                End If

                ' While the pointer is over the strip, the rows under it are drawn orange (on) or
                ' light gray (off); elsewhere only on cells are painted, in that way's colour, and
                ' off cells keep the background.
                If CAMZoom_MouseMove Then
                    If CAMRowVal >= CAMZoom_MouseStartPos And CAMRowVal < CAMZoom_MouseEndPos Then
                        If EPROM_BIN(EPROM_BIN_CurrentRow, CAMColVal) Then
                            PBGRaphics.FillRectangle(Brushes.Orange, xCAM, yCAM, xWidthCAM, yHeightCAM)
                        Else
                            PBGRaphics.FillRectangle(Brushes.LightGray, xCAM, yCAM, xWidthCAM, yHeightCAM)
                        End If
                    Else
                        If EPROM_BIN(EPROM_BIN_CurrentRow, CAMColVal) Then
                            Using Pennello As New SolidBrush(WAY_ColorON(CAMColVal))
                                PBGRaphics.FillRectangle(Pennello, xCAM, yCAM, xWidthCAM, yHeightCAM)
                            End Using
                        End If
                    End If
                Else
                    ' With the pointer away, the highlighted band is the gRowsNumber rows around
                    ' the middle of the strip, the same rows the grid shows: 180 visible rows and
                    ' gRowsNumber 20 highlight screen rows 80 to 99.
                    If CAMRowVal >= (EtichettaRowsDiVisibiliNumber \ 2) - (gRowsNumber \ 2) And CAMRowVal < (EtichettaRowsDiVisibiliNumber \ 2) + (gRowsNumber \ 2) Then
                        If EPROM_BIN(EPROM_BIN_CurrentRow, CAMColVal) Then
                            PBGRaphics.FillRectangle(Brushes.Orange, xCAM, yCAM, xWidthCAM, yHeightCAM)
                        Else
                            PBGRaphics.FillRectangle(Brushes.LightGray, xCAM, yCAM, xWidthCAM, yHeightCAM)
                        End If
                    Else
                        If EPROM_BIN(EPROM_BIN_CurrentRow, CAMColVal) Then
                            Using Pennello As New SolidBrush(WAY_ColorON(CAMColVal))
                                PBGRaphics.FillRectangle(Pennello, xCAM, yCAM, xWidthCAM, yHeightCAM)
                            End Using
                        End If
                    End If
                End If
            Next

        Next
        Dim CAM_WaysDelimit As Single
        ' Gray vertical lines are drawn after the cells so they stay visible on top of filled
        ' cells.
        For CAMW = 0 To gColsNumber - 1

            CAM_WaysDelimit = CAMW * ColDelCam
            PBGRaphics.DrawLine(Pens.Gray, CAM_WaysDelimit, 0, CAM_WaysDelimit, pbCAM.Height)

        Next

        ' The label strip above is repainted each time so its colours follow any change in
        ' WAY_ColorON.
        pbCAM_Etichette.Refresh()
    End Sub
    Private Sub pbCAM_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbCAM.MouseLeave
        Using PBETIClear As Graphics = pbZoomEti.CreateGraphics()
            PBETIClear.Clear(pbZoomEti.BackColor)
        End Using
        ' Clearing the flag makes the next paint go back to highlighting the grid's own rows
        ' instead of the rows under the pointer.
        CAMZoom_MouseMove = False
        pbCAM.Refresh()
        pbZoomEti.Refresh()
    End Sub
    Private Sub pbCAM_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbCAM.MouseMove
        Dim EtichettaRowsDiVisibiliNumber, RowDelCam As Object
        Dim CAMZoomRowsNumber As Single
        Dim CAMPartialMouseHeight As Integer
        ' The visible row count is rebuilt from the stored ends, allowing for wrap: with 360 rows,
        ' start 350 and end 9 gives 9 + 10 + 1 = 20.
        If pbStartRowToShow < pbEndRowToShow Then
            EtichettaRowsDiVisibiliNumber = pbEndRowToShow - pbStartRowToShow + 1
        Else
            EtichettaRowsDiVisibiliNumber = (pbEndRowToShow + (RowsNumber - pbStartRowToShow)) + 1
        End If
        RowDelCam = pbCAM.Height / EtichettaRowsDiVisibiliNumber
        ' The pointer band is gRowsNumber rows tall, here in pixels.
        CAMZoomRowsNumber = gRowsNumber * RowDelCam
        CAMPartialMouseHeight = e.Y
        CAMZoom_MouseMove = True
        ' The band is centred on the pointer and kept in screen-row units for the paint handler:
        ' with 2 px rows, gRowsNumber 20 and e.Y 100, it runs from (100-20)/2 = 40 to 60.
        CAMZoom_MouseStartPos = (CAMPartialMouseHeight - (CAMZoomRowsNumber / 2)) / RowDelCam
        CAMZoom_MouseEndPos = CAMZoom_MouseStartPos + (CAMZoomRowsNumber / RowDelCam)
        pbCAM.Refresh()

        ' The row under the pointer is the start row plus the pixel offset divided by the row
        ' height, truncated and wrapped past the last row.
        If Fix((pbStartRowToShow + (e.Y / RowDelCam))) < RowsNumber Then
            EtichettaSel = Fix((pbStartRowToShow + (e.Y / RowDelCam)))
        Else
            EtichettaSel = Fix((pbStartRowToShow + (e.Y / RowDelCam))) - RowsNumber
        End If

        EtichettaMin = pbStartRowToShow
        EtichettaMid = pbMidRowToShow
        EtichettaMax = pbEndRowToShow

        Dim PBETIClear As Graphics = pbZoomEti.CreateGraphics
        Dim ImageXPos As Integer = 0
        Dim ImageWidth As Integer = 40
        Dim ImageHeight As Integer = 20
        Dim ImageYPos As Integer = e.Y - ImageHeight \ 2
        Dim VizoneEtichetteFont As Font = New Font("Arial", 9, FontStyle.Bold)
        Dim VizoneEtichetteBrush As System.Drawing.Brush = Brushes.Black
        Dim VizoneEtichetteFormat As StringFormat = New StringFormat()
        VizoneEtichetteFormat.Alignment = StringAlignment.Center
        VizoneEtichetteFormat.LineAlignment = StringAlignment.Center

        ' In the RowsNumber2 mode labels are shown as degrees: each row index is multiplied by
        ' 0.25, truncated and given a degree sign, so row 101 reads "25°".
        Select Case RowsNumber
            Case RowsNumber2
                EtichettaSel = Fix(EtichettaSel * 0.25) & "°"
                EtichettaMin = Fix(EtichettaMin * 0.25) & "°"
                EtichettaMid = Fix(EtichettaMid * 0.25) & "°"
                EtichettaMax = Fix(EtichettaMax * 0.25) & "°"
        End Select
        ' The label box is repainted first to wipe the previous marker; the marker below is drawn
        ' straight onto the control, so the next repaint removes it again.
        pbZoomEti.Refresh()

        PBETIClear.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        PBETIClear.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
        PBETIClear.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

        ' The marker image is 40 by 20 pixels, centred vertically on the pointer, and the text is
        ' moved 5 pixels right inside it.
        PBETIClear.DrawImage(myManager.GetObject("Eti_Sel"), ImageXPos, ImageYPos, ImageWidth, ImageHeight)
        PBETIClear.DrawString(EtichettaSel, VizoneEtichetteFont, VizoneEtichetteBrush, New Rectangle(ImageXPos + 5, ImageYPos, ImageWidth, ImageHeight), VizoneEtichetteFormat)
        PBETIClear.Dispose()
        VizoneEtichetteFont.Dispose()


    End Sub
    Private Sub pbCAM_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbCAM.MouseClick

        Dim EtichettaRowsDiVisibiliNumber, RowDelCam, RowToSel As Object
        If pbStartRowToShow < pbEndRowToShow Then
            EtichettaRowsDiVisibiliNumber = pbEndRowToShow - pbStartRowToShow + 1
        Else
            EtichettaRowsDiVisibiliNumber = (pbEndRowToShow + (RowsNumber - pbStartRowToShow)) + 1
        End If
        RowDelCam = pbCAM.Height / EtichettaRowsDiVisibiliNumber
        ' The clicked row is found the same way as the hovered row in the mouse move handler, then
        ' wrapped past the end of the table.
        RowToSel = pbStartRowToShow + Int(e.Y / RowDelCam)
        If RowToSel >= RowsNumber Then
            RowToSel -= RowsNumber
        End If
        ' gStartRowToShow is set so that the clicked row sits in the middle of the grid's rows,
        ' wrapping below zero: row 3 with gRowsNumber 20 gives RowsNumber - 7.
        If (RowToSel - (gRowsNumber \ 2)) >= 0 Then
            gStartRowToShow = RowToSel - (gRowsNumber \ 2)
        Else
            gStartRowToShow = RowsNumber + (RowToSel - (gRowsNumber \ 2))
        End If
        Call TABLE_Update()
    End Sub
    Private Sub pbCAM_Etichette_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles pbCAM_Etichette.Paint
        Dim grafico As Graphics = e.Graphics
        Dim CenterFormat As New StringFormat
        CenterFormat.Alignment = StringAlignment.Center
        CenterFormat.LineAlignment = StringAlignment.Center

        Dim xEti As Single
        Dim yEti As Single

        ' One label cell per way, each as wide as a column of the strip below, so labels line up
        ' with the columns.
        Dim widthEti As Single = pbCAM_Etichette.Width / gColsNumber
        Dim heightEti As Single = pbCAM_Etichette.Height

        For Eti = 0 To gColsNumber - 1
            xEti = pbCAM_Etichette.Width / gColsNumber / 2 + (pbCAM_Etichette.Width / gColsNumber * Eti)
            yEti = pbCAM_Etichette.Height / 2

            ' A label is filled only when its way's colour equals gOnAngleColor; otherwise it gets
            ' the strip's background colour.
            If WAY_ColorON(Eti) = gOnAngleColor Then
                Using LabelBrush As New SolidBrush(WAY_ColorON(Eti))
                    grafico.FillRectangle(LabelBrush, New RectangleF(xEti - widthEti / 2, yEti - heightEti / 2, widthEti, heightEti))
                End Using
            Else
                Using LabelBrush As New SolidBrush(pbCAM_Etichette.BackColor)
                    grafico.FillRectangle(LabelBrush, New RectangleF(xEti - widthEti / 2, yEti - heightEti / 2, widthEti, heightEti))
                End Using
            End If
            Using LabelFont As New Font("Arial", 8, FontStyle.Bold)
                ' The label is the column index starting at 0, not the name typed through rename.
                grafico.DrawString(CStr(Eti), LabelFont, Brushes.Black, New PointF(xEti, yEti), CenterFormat)
            End Using
        Next
    End Sub
#End Region

End Class
