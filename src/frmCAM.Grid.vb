' Shows and edits the two-dimensional boolean table EPROM_BIN as a scrolling grid of buttons, with
' one grid row per visible table row and one column per way. Table_Inizialize fits the row count
' to the panel, lays out the surrounding controls and creates the cell, row-label and column
' buttons. TABLE_Update then recolours the cells and relabels the rows for the window that starts
' at gStartRowToShow, wrapping past the last table row back to row 0. The mouse wheel moves that
' window or zooms, and cell clicks set, clear or invert entries or, with Shift, highlight a
' rectangle. Visible row i always maps to table row gStartRowToShow + i, wrapped modulo
' RowsNumber.
Partial Public Class frmCAM
    Inherits System.Windows.Forms.Form



    Private Sub Table_Inizialize()
        ' Drops rows until each one is at least 20 px tall under integer division, e.g. a 510 px
        ' panel and 32 rows stop at 25 rows (510 \ 25 = 20). The panel must be at least 20 px
        ' tall, otherwise gRowsNumber reaches zero and the next division throws.
        While (panelCAM.Height \ gRowsNumber) < 20
            gRowsNumber -= 1
        End While
        ' Shrinks the form by the pixels left over after whole rows, 510 - 20 * 25 = 10 in the
        ' example, so the rows fill the grid exactly.
        Me.Height -= (panelCAM.Height - ((panelCAM.Height \ gRowsNumber) * gRowsNumber))
        gRowHeight = panelCAM.Height \ gRowsNumber
        gColWidth = panelCAM.Width \ gColsNumber
        ' The extra 2 px are added after gRowHeight and gColWidth are taken, so they leave room
        ' for the outer cell borders without changing cell sizes.
        panelCAM.Height += 2
        panelCAM.Width += 2

        pbCAM.Height = panelCAM.Height

        pbZoomEti.Top = pbCAM.Top
        pbZoomEti.Height = pbCAM.Height
        pbZoomEti.Left = pbCAM.Left + pbCAM.Width

        pbZoomDimensione.Top = pbZoomEti.Top
        pbZoomDimensione.Left = pbZoomEti.Left + pbZoomEti.Width + 5
        pbZoomDimensione.Height = pbZoomEti.Height

        pbZoomToView.Top = pbZoomEti.Top
        pbZoomToView.Left = panelCAM.Left + panelCAM.Width
        pbZoomToView.Height = pbZoomEti.Height
        ' Stretches the zoom view across the gap between the grid panel's right edge and pbCAM.
        pbZoomToView.Width = pbCAM.Left - pbZoomToView.Left


        panelRow.Height = panelCAM.Height
        panelRow.Top = panelCAM.Top
        panelRow.Left = panelCAM.Left - panelRow.Width

        panelCol.Width = panelCAM.Width
        panelCol.Left = panelCAM.Left
        panelCol.Top = panelCAM.Top - panelCol.Height

        pbCAM_Etichette.Top = panelCol.Top
        pbCAM_Etichette.Left = pbCAM.Left
        pbCAM_Etichette.Width = pbCAM.Width
        pbCAM_Etichette.Height = panelCol.Height

        panelWAYlabel.Top = panelCAM.Top + panelCAM.Height
        panelWAYlabel.Left = panelCAM.Left
        panelWAYlabel.Width = panelCAM.Width
        panelWAYlabel.Height = panelCol.Height

        btnZoomPlus.Top = panelWAYlabel.Top
        btnZoomPlus.Left = pbCAM.Left
        btnZoomMinus.Top = btnZoomPlus.Top
        btnZoomMinus.Left = pbCAM.Left + pbCAM.Width - btnZoomMinus.Width
        lblZoom.Top = btnZoomPlus.Top
        lblZoom.Left = pbCAM.Left + (pbCAM.Width / 2) - (lblZoom.Width / 2)

        ' Buttons are created only while their array slot is Nothing, so calling this again
        ' resizes nothing and adds no second control or Click handler; only colours and labels are
        ' refreshed. These first colours read EPROM_BIN(i, j) without the gStartRowToShow offset.
        For i = 0 To gRowsNumber - 1 'ciclo sulle righe
            For j = 0 To gColsNumber - 1 'ciclo sulle colonne

                If ArrayCellButton(i, j) Is Nothing Then
                    ArrayCellButton(i, j) = New Button

                    panelCAM.Controls.Add(ArrayCellButton(i, j))
                    With ArrayCellButton(i, j)
                        AddHandler .Click, AddressOf HandleDynamicCellButtonClick

                        .Top = i * gRowHeight
                        .Left = j * gColWidth
                        .Width = gColWidth
                        .Height = gRowHeight
                        .Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
                        .Padding = New System.Windows.Forms.Padding(0, 0, 0, 0)
                        .FlatStyle = System.Windows.Forms.FlatStyle.Flat
                        .FlatAppearance.BorderSize = 1
                        .FlatAppearance.BorderColor = panelRow.BackColor

                        ToolTip1.SetToolTip(ArrayCellButton(i, j), "Cell view and editing")

                        ' The name encodes the position that the click handler parses back: row 7,
                        ' column 3 gives "Cell073", with the row in characters 5–6 and the column
                        ' in character 7.
                        .Name = "Cell" & Format(i, "00") & j
                    End With
                End If
                With ArrayCellButton(i, j)
                    If EPROM_BIN(i, j) = True Then
                        .BackColor = gOnColor
                    Else
                        .BackColor = gOffColor
                    End If
                    ' Matching the text colour to the fill keeps any button text invisible.
                    .ForeColor = .BackColor
                End With
            Next
        Next


        For i = 0 To gRowsNumber - 1 'ciclo sulle righe
            If ArrayRowButton(i) Is Nothing Then
                ArrayRowButton(i) = New Button

                panelRow.Controls.Add(ArrayRowButton(i))
                With ArrayRowButton(i)
                    AddHandler .Click, AddressOf HandleDynamicRowButtonClick
                    .Name = "Row" & Format(i, "00")
                    .Top = i * gRowHeight
                    .Left = 0
                    .Width = panelRow.Width
                    .Height = gRowHeight
                    .Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
                    .Padding = New System.Windows.Forms.Padding(0, 0, 0, 0)
                    .FlatStyle = System.Windows.Forms.FlatStyle.Flat
                    .FlatAppearance.BorderSize = 0


                    ToolTip1.SetToolTip(ArrayRowButton(i), "Showed positions")
                End With
            End If

            With ArrayRowButton(i)
                .Font = New System.Drawing.Font("Arial", 8, FontStyle.Bold)

                ' When RowsNumber equals RowsNumber1 the labels are plain row indexes. Otherwise
                ' each row is a quarter degree: row 4 shows "1°" in bold 8 pt, and row 5 shows
                ' only the fraction "0.25°" in regular 6 pt.
                If RowsNumber = RowsNumber1 Then
                    .Text = i
                    .TextAlign = System.Drawing.ContentAlignment.MiddleCenter

                Else
                    If (i * 0.25 - Fix(i * 0.25)) = 0 Then
                        .Text = (i * 0.25) & "°"
                    Else
                        .Font = New System.Drawing.Font("Arial", 6, FontStyle.Regular)
                        .Text = (i * 0.25 - Fix(i * 0.25)) & "°"
                    End If
                    .TextAlign = System.Drawing.ContentAlignment.MiddleCenter
                End If

            End With
        Next

        ' Column buttons use the same gColWidth and offsets as the cells, so each way label sits
        ' above its column.
        For i = 0 To gColsNumber - 1 'ciclo sulle righe SUL PANEL COL
            If ArrayColButton(i) Is Nothing Then
                ArrayColButton(i) = New Button

                panelCol.Controls.Add(ArrayColButton(i))
                With ArrayColButton(i)
                    AddHandler .MouseDown, AddressOf HandleDynamicColButtonMouseDown
                    .Name = "Col" & Format(i, "00")
                    .Top = 0
                    .Left = i * gColWidth
                    .Width = gColWidth
                    .Height = panelCol.Height
                    .Margin = New System.Windows.Forms.Padding(0, 0, 0, 0)
                    .Padding = New System.Windows.Forms.Padding(0, 0, 0, 0)
                    .FlatStyle = System.Windows.Forms.FlatStyle.Flat
                    .FlatAppearance.BorderSize = 0
                    .Text = "WAY" & i

                    .Font = New System.Drawing.Font("Arial", 8, FontStyle.Bold)
                    ToolTip1.SetToolTip(ArrayColButton(i), "WAYs names and editing")
                End With
            End If
        Next
        pbCAM.Refresh()
        pbZoomToView.Refresh()
    End Sub

    Public Sub TABLE_Update()
        Dim R As Integer
        Dim tmpIndex As Integer = 0

        ' tmpIndex counts controls in panelCol's collection order, so the n-th control sets
        ' WAY_ColorON(n). The cell loop below depends on that order matching the column index j.
        For Each C As Button In panelCol.Controls
            ' Ways whose label begins with "CANG" show lit cells in the angle colour instead of
            ' gOnColor, and their header is highlighted too.
            If Mid(C.Text, 1, 4) = "CANG" Then
                WAY_ColorON(tmpIndex) = gOnAngleColor
                C.BackColor = gOnAngleColor
            Else
                WAY_ColorON(tmpIndex) = gOnColor
                C.BackColor = panelCol.BackColor
            End If
            tmpIndex += 1
        Next
        For i = 0 To gRowsNumber - 1
            ' Wraps the window past the table's end. For example, with RowsNumber 1440, start 1430
            ' and i = 15, R = 1445 - 1440 = 5. A single subtraction suffices because
            ' gStartRowToShow stays below RowsNumber and i stays below gRowsNumber.
            If gStartRowToShow + i >= RowsNumber Then
                R = gStartRowToShow + i - RowsNumber
            Else
                R = gStartRowToShow + i
            End If
            For j = 0 To gColsNumber - 1
                With ArrayCellButton(i, j)
                    If EPROM_BIN(R, j) = True Then
                        ' SelectedWay is 1-based while j is 0-based, hence j + 1.
                        If j + 1 = SelectedWay Then
                            .BackColor = gOnSelectedColor
                        Else
                            .BackColor = WAY_ColorON(j)
                        End If
                    Else
                        If j + 1 = SelectedWay Then
                            .BackColor = gOffSelectedColor
                        Else
                            .BackColor = gOffColor
                        End If
                    End If
                    .ForeColor = .BackColor
                End With
            Next
        Next

        For i = 0 To gRowsNumber - 1
            If gStartRowToShow + i >= RowsNumber Then
                R = gStartRowToShow + i - RowsNumber
            Else
                R = gStartRowToShow + i
            End If
            With ArrayRowButton(i)
                If RowsNumber = RowsNumber1 Then
                    .Text = R
                Else
                    ' Same quarter-degree labelling as in Table_Inizialize, but based on the table
                    ' row R. The font is set in both branches because a button that showed a
                    ' fraction keeps its small font until it is reset.
                    If (R * 0.25 - Fix(R * 0.25)) = 0 Then
                        .Text = (R * 0.25) & "°"
                        .Font = New System.Drawing.Font("Arial", 8, FontStyle.Bold)
                    Else
                        .Font = New System.Drawing.Font("Arial", 6, FontStyle.Regular)
                        .Text = (R * 0.25 - Fix(R * 0.25)) & "°"
                    End If

                End If

            End With
        Next

        pbCAM.Refresh()
    End Sub

    Private Sub panelCAM_MouseWheel(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseWheel
        Dim numberRowsRoll As Integer
        Dim flag_scroll As Boolean = False

        ' Shift scrolls one row and no modifier scrolls one page of gRowsNumber rows. Ctrl routes
        ' to the zoom buttons' handler with the matching button as sender. Any other key
        ' combination does nothing.
        Select Case Control.ModifierKeys

            Case Keys.Shift
                If e.Delta > 0 Then numberRowsRoll = 1 Else numberRowsRoll = -1
                flag_scroll = True
            Case Keys.None 'Nessun tasto premuto
                If e.Delta > 0 Then
                    numberRowsRoll = gRowsNumber
                Else
                    numberRowsRoll = -gRowsNumber
                End If
                flag_scroll = True
            Case Keys.Control 'tasto CTRL premuto
                If e.Delta > 0 Then
                    btnZoom_Click(btnZoomPlus, New System.EventArgs())
                Else
                    btnZoom_Click(btnZoomMinus, New System.EventArgs())
                End If
        End Select

        If flag_scroll = True Then
            ' Wheel-up (positive Delta) moves the window back. The result is wrapped once into
            ' 0..RowsNumber-1: with RowsNumber 1440, start 10 and a 25-row page, 10 - 25 = -15
            ' becomes 1425; going down from 1430 gives 1455 - 1440 = 15.
            If (gStartRowToShow - numberRowsRoll) < RowsNumber Then
                If (gStartRowToShow - numberRowsRoll) < 0 Then
                    gStartRowToShow = RowsNumber + (gStartRowToShow - numberRowsRoll)
                Else
                    gStartRowToShow = gStartRowToShow - numberRowsRoll
                End If
            Else
                gStartRowToShow = (gStartRowToShow - numberRowsRoll) - RowsNumber
            End If

            TABLE_Update()
            pbZoomEti.Refresh()
        End If
    End Sub

    Private Sub HandleDynamicCellButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CellClicked As Button = sender

        ' Repainting first clears any earlier Shift highlight and makes the clicked button's
        ' colour reflect the stored value, which the toggle branch reads.
        WAYSelected_Update(0)
        TABLE_Update()

        With CellClicked
            Select Case Control.ModifierKeys

                Case Keys.None  'senza shift
                    ' A plain click records the anchor as a visible row and column parsed from the
                    ' button name; later Shift-clicks span from this anchor. These stay visible
                    ' indexes and are converted to table rows only when EPROM_BIN is written.
                    ActualRow = Mid(.Name, 5, 2)
                    ActualCol = Mid(.Name, 7, 1)
                    Select Case CELLClickMode
                        ' In none mode a plain click only moves the anchor and leaves the data
                        ' unchanged.
                        Case CELLClickModeNone
                        Case CELLClickModeSet
                            .BackColor = gOnColor
                            ' gStartRowToShow + ActualRow is wrapped by hand in each branch, with
                            ' the same rule TABLE_Update uses.
                            If gStartRowToShow + ActualRow < RowsNumber Then
                                EPROM_BIN(gStartRowToShow + ActualRow, ActualCol) = True
                            Else
                                EPROM_BIN((gStartRowToShow + ActualRow) - RowsNumber, ActualCol) = True
                            End If
                            FormText_Update()
                        Case CELLClickModeClear
                            .BackColor = gOffColor
                            If gStartRowToShow + ActualRow < RowsNumber Then
                                EPROM_BIN(gStartRowToShow + ActualRow, ActualCol) = False
                            Else
                                EPROM_BIN((gStartRowToShow + ActualRow) - RowsNumber, ActualCol) = False
                            End If
                            FormText_Update()
                        Case CELLClickModeToggle
                            ' INVERT takes the current state from the button colour, not from
                            ' EPROM_BIN. A lit cell of a CANG way shows the angle colour.
                            If .BackColor = gOnColor Or .BackColor = gOnAngleColor Then
                                .BackColor = gOffColor
                                If gStartRowToShow + ActualRow < RowsNumber Then
                                    EPROM_BIN(gStartRowToShow + ActualRow, ActualCol) = False
                                Else
                                    EPROM_BIN((gStartRowToShow + ActualRow) - RowsNumber, ActualCol) = False
                                End If
                            Else
                                .BackColor = gOnColor
                                If gStartRowToShow + ActualRow < RowsNumber Then
                                    EPROM_BIN(gStartRowToShow + ActualRow, ActualCol) = True
                                Else
                                    EPROM_BIN((gStartRowToShow + ActualRow) - RowsNumber, ActualCol) = True
                                End If
                            End If
                            FormText_Update()
                    End Select

                    .ForeColor = .BackColor
                    ' Repaints once more so the rectangle left by an earlier Shift selection
                    ' disappears, then reports a selection of one cell.
                    If SelectionModeShift = True Then
                        SelectionModeShift = False
                        TABLE_Update()
                    End If
                    StatusLabel1.Text = 1


                Case Keys.Shift  'con shift
                    SelectionModeShift = True
                    EndSelectedRow = Mid(.Name, 5, 2)
                    EndSelectedCol = Mid(.Name, 7, 1)

                    ' The Min/Max bounds let the rectangle extend in any direction from the
                    ' anchor. Only button colours change, not EPROM_BIN.
                    For i = Math.Min(ActualRow, EndSelectedRow) To Math.Max(ActualRow, EndSelectedRow)

                        For j = Math.Min(ActualCol, EndSelectedCol) To Math.Max(ActualCol, EndSelectedCol)

                            Dim R As Integer = gStartRowToShow + i
                            If R >= RowsNumber Then R -= RowsNumber
                            If EPROM_BIN(R, j) = True Then
                                ArrayCellButton(i, j).BackColor = gOnSelectedColor
                            Else
                                ArrayCellButton(i, j).BackColor = gOffSelectedColor
                            End If
                        Next
                    Next

                    ' Shows the number of highlighted cells, e.g. anchor (3,1) and end (5,2) give
                    ' 3 rows × 2 columns = 6.
                    StatusLabel1.Text = (Math.Max(ActualRow, EndSelectedRow) - Math.Min(ActualRow, EndSelectedRow) + 1) * (Math.Max(ActualCol, EndSelectedCol) - Math.Min(ActualCol, EndSelectedCol) + 1)

                Case Keys.Control 'CTRL premuto

            End Select
        End With
    End Sub

    ''' <summary>
    ''' Clicks on row-label buttons are wired here but have no effect.
    ''' </summary>
    Private Sub HandleDynamicRowButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
End Class
