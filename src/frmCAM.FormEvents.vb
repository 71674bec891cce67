' Handles the CAM editor form's start-up, keyboard editing and shutdown. Load sets up resources,
' text formats, the cell button grid and the title. The title also serves as the unsaved-changes
' flag: FormText_Update appends a trailing "*" on each edit, and Closing asks to save only when
' that "*" is present. ProcessCmdKey lets the arrow keys move focus around the grid with
' wrap-around, and lets Delete, 0, 1 and the pipe key clear, set or flip the focused cell both on
' screen and in EPROM_BIN. Closed shuts the serial port and the application unless a language
' change is in progress.
Imports System.ComponentModel
Imports System.IO.Ports
Imports System.Drawing.Text

Partial Public Class frmCAM
    Inherits System.Windows.Forms.Form

    Private Sub frmCAM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        myManager = My.Resources.ResourceManager
        'Creiamo collezione font
        Dim mFontFamily As PrivateFontCollection = New PrivateFontCollection
        ' From here to the end of the Sub, any runtime error moves on to the next statement, not
        ' just one raised by the font file.
        On Error Resume Next
        'Aggiungiamo un font da file
        mFontFamily.AddFontFile("MyFont-Bold.ttf")
        mFontFamily.Dispose()

        ' Takes the full height of the screen's working area, which excludes the taskbar, and sits
        ' at its top edge.
        Me.Height = My.Computer.Screen.WorkingArea.Height
        Me.Top = 0

        Me.Icon = myManager.GetObject("Welvemex_Icon_64")
        USB_State = USB_NOT_CONNECTED
        ' Switches off, for every control in the process, the check that throws when a control is
        ' used from a thread other than the one that created it.
        Control.CheckForIllegalCrossThreadCalls = False
        ProgressBar1.Maximum = xPulse_ProgrammingTimeout


        xPulse_Connected = False
        xPulse_Search = False

        '---------------------INIZIALIZZA AREA CAM
        gformat1.LineAlignment = StringAlignment.Center
        gformat1.Alignment = StringAlignment.Center

        ' Unlike gformat1, which centres both ways, this format centres vertically but aligns text
        ' to the left.
        gformat2.LineAlignment = StringAlignment.Center
        gformat2.Alignment = StringAlignment.Near
        '---------------------INIZIALIZZA AREA CAM END
        '---------------------INIZIALIZZA COLORE ON/OFF E BUTTON ZOOM
        gOffColor = panelCAM.BackColor
        '---------------------INIZIALIZZA COLORE ON/OFF E BUTTON ZOOM END

        btnZoomPlus.Image = New Bitmap(myManager.GetObject("Zoom_in"), btnZoomPlus.Width - 5, btnZoomPlus.Height - 5)
        ' The icon above is scaled 5 pixels smaller than the button in each dimension, and the
        ' caption is cleared so only the icon shows.
        btnZoomPlus.Text = ""

        btnZoomMinus.Image = New Bitmap(myManager.GetObject("Zoom_out"), btnZoomMinus.Width - 5, btnZoomMinus.Height - 5)
        btnZoomMinus.Text = ""
        '-----------------CREA I PULSANTI NELLA TABELLA Riquadro CAM
        Table_Inizialize()
        TABLE_Update()

        ToolStripStatusLabel1.Text = "Selected Cells:"
        StatusLabel1.Text = "0"

        ' Runs the mouse-leave handler with placeholder arguments, so the picture box starts in
        ' its no-mouse state.
        pbCAM_MouseLeave(New Object, New EventArgs)

        ' Sets the title without a trailing "*", so a freshly loaded form counts as having no
        ' unsaved changes.
        Me.Text = FormText

        LanguageButton_Update()

        ToolTip_Inizializza()
    End Sub

    Private Sub frmCAM_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
        If Text <> vbNullString Then
            ' A title ending in "*" marks unsaved edits (see FormText_Update), and only then is
            ' the user asked.
            If Mid(Text, Len(Text), 1) = "*" Then
                ' The second button, No, is the default, so pressing Enter closes without saving.
                If MsgBox(Messaggi.msg_SAVE_BEFORE_EXIT(CodiceLingua), MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Critical + MsgBoxStyle.YesNo, Messaggi.msg_ATTENTION(CodiceLingua)) = MsgBoxResult.Yes Then
                    ' With a known file name the toolbar save handler is reused; otherwise the
                    ' save dialog runs, and closing is cancelled only when FileName is still empty
                    ' afterwards.
                    If NomeFile <> vbNullString Then
                        SalvaToolStripButton_Click(New Object, New EventArgs)
                    Else
                        SaveFileDialog1.ShowDialog()
                        If SaveFileDialog1.FileName = "" Then
                            e.Cancel = True
                        End If
                    End If
                End If

            End If
        End If
    End Sub

    Private Sub frmCAM_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' During a language change the form closes without stopping the serial port or the
        ' application.
        If Not CambioLinguaInCorso Then
            SP1.Close()
            ' Application.Exit raises Closing again on the forms still open; the empty title
            ' keeps this form from asking to save a second time.
            Text = vbNullString
            Application.Exit()
        End If
    End Sub




    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' While the password box has focus, every key gets normal handling, so digits and arrows
        ' edit its text instead of the grid.
        If txtPWD.Focused Then Return MyBase.ProcessCmdKey(msg, keyData)
        Select Case keyData
            Case Keys.Left
                For Each MyCnt As Control In panelCAM.Controls
                    If MyCnt.Focused And TypeOf MyCnt Is Button Then
                        ' A cell button's name holds the row in characters 5 and 6 and the column
                        ' in character 7. If those characters are "123", the row is 12 and the
                        ' column is 3. A single digit can address columns 0 to 9 only.
                        Dim IndexRow As Double = Val(Mid(MyCnt.Name, 5, 2))
                        Dim IndexCol As Double = Val(Mid(MyCnt.Name, 7, 1))
                        ' At the first column, focus wraps to the last column of the same row.
                        If IndexCol > 0 Then
                            ArrayCellButton(IndexRow, IndexCol - 1).Focus()
                        Else
                            ArrayCellButton(IndexRow, gColsNumber - 1).Focus()
                        End If
                        Exit For
                    End If
                Next

            Case Keys.Right
                For Each MyCnt As Control In panelCAM.Controls
                    If MyCnt.Focused And TypeOf MyCnt Is Button Then
                        Dim IndexRow As Double = Val(Mid(MyCnt.Name, 5, 2))
                        Dim IndexCol As Double = Val(Mid(MyCnt.Name, 7, 1))
                        If IndexCol < gColsNumber - 1 Then
                            ArrayCellButton(IndexRow, IndexCol + 1).Focus()
                        Else
                            ArrayCellButton(IndexRow, 0).Focus()
                        End If
                        Exit For
                    End If
                Next
            Case Keys.Up
                For Each MyCnt As Control In panelCAM.Controls
                    If MyCnt.Focused And TypeOf MyCnt Is Button Then
                        Dim IndexRow As Double = Val(Mid(MyCnt.Name, 5, 2))
                        Dim IndexCol As Double = Val(Mid(MyCnt.Name, 7, 1))
                        ' At the top row, focus wraps to the bottom visible row in the same
                        ' column.
                        If IndexRow > 0 Then
                            ArrayCellButton(IndexRow - 1, IndexCol).Focus()
                        Else
                            ArrayCellButton(gRowsNumber - 1, IndexCol).Focus()
                        End If
                        Exit For
                    End If
                Next

            Case Keys.Down
                For Each MyCnt As Control In panelCAM.Controls
                    If MyCnt.Focused And TypeOf MyCnt Is Button Then
                        Dim IndexRow As Double = Val(Mid(MyCnt.Name, 5, 2))
                        Dim IndexCol As Double = Val(Mid(MyCnt.Name, 7, 1))
                        If IndexRow < gRowsNumber - 1 Then
                            ArrayCellButton(IndexRow + 1, IndexCol).Focus()
                        Else
                            ArrayCellButton(0, IndexCol).Focus()
                        End If
                        Exit For
                    End If
                Next

            Case Keys.Delete, Keys.D0, Keys.NumPad0
                For Each MyCnt As Control In panelCAM.Controls
                    If MyCnt.Focused And TypeOf MyCnt Is Button Then
                        Dim IndexRow As Double = Val(Mid(MyCnt.Name, 5, 2))
                        Dim IndexCol As Double = Val(Mid(MyCnt.Name, 7, 1))
                        MyCnt.BackColor = gOffColor
                        ' The grid shows a window of the buffer that starts at gStartRowToShow and
                        ' wraps past the end. With RowsNumber 360, gStartRowToShow 355 and visible
                        ' row 7, the sum 362 maps to buffer row 2. A single subtraction is enough
                        ' only while the sum stays below twice RowsNumber.
                        If gStartRowToShow + IndexRow < RowsNumber Then
                            EPROM_BIN(gStartRowToShow + IndexRow, IndexCol) = False
                        Else
                            EPROM_BIN(gStartRowToShow + IndexRow - RowsNumber, IndexCol) = False
                        End If
                        FormText_Update()
                    End If
                Next
            Case Keys.D1, Keys.NumPad1
                For Each MyCnt As Control In panelCAM.Controls
                    If MyCnt.Focused And TypeOf MyCnt Is Button Then
                        Dim IndexRow As Double = Val(Mid(MyCnt.Name, 5, 2))
                        Dim IndexCol As Double = Val(Mid(MyCnt.Name, 7, 1))
                        ' This always uses the plain on colour, even for a cell that would
                        ' otherwise show gOnAngleColor.
                        MyCnt.BackColor = gOnColor
                        If gStartRowToShow + IndexRow < RowsNumber Then
                            EPROM_BIN(gStartRowToShow + IndexRow, IndexCol) = True
                        Else
                            EPROM_BIN(gStartRowToShow + IndexRow - RowsNumber, IndexCol) = True
                        End If
                        FormText_Update()
                    End If
                Next
            Case Keys.OemPipe
                For Each MyCnt As Control In panelCAM.Controls
                    If MyCnt.Focused And TypeOf MyCnt Is Button Then
                        Dim IndexRow As Double = Val(Mid(MyCnt.Name, 5, 2))
                        Dim IndexCol As Double = Val(Mid(MyCnt.Name, 7, 1))
                        ' The button colour and the buffer bit are flipped separately, so they
                        ' stay in step only if the colour matched the bit beforehand. A lit cell
                        ' of a CANG way shows the angle colour.
                        If MyCnt.BackColor = gOnColor Or MyCnt.BackColor = gOnAngleColor Then
                            MyCnt.BackColor = gOffColor
                        Else
                            MyCnt.BackColor = gOnColor
                        End If
                        If gStartRowToShow + IndexRow < RowsNumber Then
                            IndexRow = gStartRowToShow + IndexRow
                        Else
                            IndexRow = gStartRowToShow + IndexRow - RowsNumber
                        End If
                        ' IndexRow now holds the buffer row rather than the visible row, so the
                        ' bit is flipped at its real position.
                        EPROM_BIN(IndexRow, IndexCol) = Not EPROM_BIN(IndexRow, IndexCol)
                        FormText_Update()
                    End If
                Next
            Case Else
                ' Tab, letters and shortcuts get the form's normal handling.
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
        ' The keys above are handled here and go no further.
        Return True
    End Function

    Public Sub FormText_Update()
        ' An empty title is left alone, so nothing gets marked after Closed has blanked it.
        If Me.Text <> vbNullString Then
            ' The "*" is added only once: "Name" becomes "Name*" and stays that way on later
            ' edits. With no file name, the title is rebuilt from FormText, dropping anything else
            ' it held.
            If Mid(Me.Text, Len(Me.Text), 1) <> "*" Then
                If NomeFile <> vbNullString Then
                    Me.Text = Me.Text & "*"
                Else
                    Me.Text = FormText & "*"
                End If
            End If
        End If
    End Sub

    Private Sub ckTips_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckTips.CheckedChanged

        ' Clearing the box disables every tip of ToolTip1 at once without removing any of them.
        ToolTip1.Active = ckTips.Checked

    End Sub

End Class
