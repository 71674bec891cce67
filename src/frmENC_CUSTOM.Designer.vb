<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmENC_CUSTOM
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.grpMode = New System.Windows.Forms.GroupBox
        Me.radModeAngle = New System.Windows.Forms.RadioButton
        Me.radModeFull = New System.Windows.Forms.RadioButton
        Me.grpExportImportData = New System.Windows.Forms.GroupBox
        Me.btnImportData = New System.Windows.Forms.Button
        Me.btnExportData = New System.Windows.Forms.Button
        Me.grpClear = New System.Windows.Forms.GroupBox
        Me.btnClear = New System.Windows.Forms.Button
        Me.grpGetWay = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnGet = New System.Windows.Forms.Button
        Me.cmbWayGet = New System.Windows.Forms.ComboBox
        Me.grpChannel = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ckRename = New System.Windows.Forms.CheckBox
        Me.cmbWAY = New System.Windows.Forms.ComboBox
        Me.grpWaveform = New System.Windows.Forms.GroupBox
        Me.tbZoom = New System.Windows.Forms.TrackBar
        Me.pbWaveform = New System.Windows.Forms.PictureBox
        Me.grpEdit = New System.Windows.Forms.GroupBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblEnd = New System.Windows.Forms.Label
        Me.lblStart = New System.Windows.Forms.Label
        Me.txtEnd = New System.Windows.Forms.TextBox
        Me.txtStart = New System.Windows.Forms.TextBox
        Me.btnSet1 = New System.Windows.Forms.Button
        Me.btnSet0 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ckTips = New System.Windows.Forms.CheckBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Panel1.SuspendLayout()
        Me.grpMode.SuspendLayout()
        Me.grpExportImportData.SuspendLayout()
        Me.grpClear.SuspendLayout()
        Me.grpGetWay.SuspendLayout()
        Me.grpChannel.SuspendLayout()
        Me.grpWaveform.SuspendLayout()
        CType(Me.tbZoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbWaveform, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpEdit.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(1372, 305)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(87, 30)
        Me.btnOK.TabIndex = 30
        Me.btnOK.Text = "Add"
        Me.ToolTip1.SetToolTip(Me.btnOK, "Add waveform on selected Way on CAM view")
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(1275, 305)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(87, 30)
        Me.btnCancel.TabIndex = 31
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.grpMode)
        Me.Panel1.Controls.Add(Me.grpExportImportData)
        Me.Panel1.Controls.Add(Me.grpClear)
        Me.Panel1.Controls.Add(Me.grpGetWay)
        Me.Panel1.Controls.Add(Me.grpChannel)
        Me.Panel1.Controls.Add(Me.grpWaveform)
        Me.Panel1.Controls.Add(Me.grpEdit)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1471, 299)
        Me.Panel1.TabIndex = 32
        '
        'grpMode
        '
        Me.grpMode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpMode.Controls.Add(Me.radModeAngle)
        Me.grpMode.Controls.Add(Me.radModeFull)
        Me.grpMode.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.grpMode.Location = New System.Drawing.Point(957, 210)
        Me.grpMode.Name = "grpMode"
        Me.grpMode.Size = New System.Drawing.Size(134, 79)
        Me.grpMode.TabIndex = 108
        Me.grpMode.TabStop = False
        Me.grpMode.Text = "WAY Mode"
        '
        'radModeAngle
        '
        Me.radModeAngle.AutoSize = True
        Me.radModeAngle.CausesValidation = False
        Me.radModeAngle.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radModeAngle.Location = New System.Drawing.Point(17, 51)
        Me.radModeAngle.Name = "radModeAngle"
        Me.radModeAngle.Size = New System.Drawing.Size(53, 19)
        Me.radModeAngle.TabIndex = 58
        Me.radModeAngle.Text = "0.25°"
        Me.ToolTip1.SetToolTip(Me.radModeAngle, "Resolution 0.25° - 1440 positions")
        Me.radModeAngle.UseVisualStyleBackColor = True
        '
        'radModeFull
        '
        Me.radModeFull.AutoSize = True
        Me.radModeFull.Checked = True
        Me.radModeFull.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radModeFull.Location = New System.Drawing.Point(17, 26)
        Me.radModeFull.Name = "radModeFull"
        Me.radModeFull.Size = New System.Drawing.Size(79, 19)
        Me.radModeFull.TabIndex = 57
        Me.radModeFull.TabStop = True
        Me.radModeFull.Text = "8192 step"
        Me.ToolTip1.SetToolTip(Me.radModeFull, "Resolution 8192 positions")
        Me.radModeFull.UseVisualStyleBackColor = True
        '
        'grpExportImportData
        '
        Me.grpExportImportData.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpExportImportData.Controls.Add(Me.btnImportData)
        Me.grpExportImportData.Controls.Add(Me.btnExportData)
        Me.grpExportImportData.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.grpExportImportData.Location = New System.Drawing.Point(839, 210)
        Me.grpExportImportData.Name = "grpExportImportData"
        Me.grpExportImportData.Size = New System.Drawing.Size(112, 79)
        Me.grpExportImportData.TabIndex = 107
        Me.grpExportImportData.TabStop = False
        Me.grpExportImportData.Text = "CSV Table"
        '
        'btnImportData
        '
        Me.btnImportData.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnImportData.Location = New System.Drawing.Point(13, 48)
        Me.btnImportData.Name = "btnImportData"
        Me.btnImportData.Size = New System.Drawing.Size(88, 25)
        Me.btnImportData.TabIndex = 106
        Me.btnImportData.Text = "Import"
        Me.ToolTip1.SetToolTip(Me.btnImportData, "Set all the waveform to 0")
        Me.btnImportData.UseVisualStyleBackColor = True
        '
        'btnExportData
        '
        Me.btnExportData.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnExportData.Location = New System.Drawing.Point(13, 20)
        Me.btnExportData.Name = "btnExportData"
        Me.btnExportData.Size = New System.Drawing.Size(88, 25)
        Me.btnExportData.TabIndex = 105
        Me.btnExportData.Text = "Export"
        Me.ToolTip1.SetToolTip(Me.btnExportData, "Set all the waveform to 0")
        Me.btnExportData.UseVisualStyleBackColor = True
        '
        'grpClear
        '
        Me.grpClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpClear.Controls.Add(Me.btnClear)
        Me.grpClear.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.grpClear.Location = New System.Drawing.Point(697, 210)
        Me.grpClear.Name = "grpClear"
        Me.grpClear.Size = New System.Drawing.Size(136, 79)
        Me.grpClear.TabIndex = 106
        Me.grpClear.TabStop = False
        Me.grpClear.Text = "Clear Waveform"
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnClear.Location = New System.Drawing.Point(25, 48)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(88, 25)
        Me.btnClear.TabIndex = 105
        Me.btnClear.Text = "Clear"
        Me.ToolTip1.SetToolTip(Me.btnClear, "Set all the waveform to 0")
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'grpGetWay
        '
        Me.grpGetWay.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpGetWay.Controls.Add(Me.Label1)
        Me.grpGetWay.Controls.Add(Me.Label2)
        Me.grpGetWay.Controls.Add(Me.btnGet)
        Me.grpGetWay.Controls.Add(Me.cmbWayGet)
        Me.grpGetWay.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.grpGetWay.Location = New System.Drawing.Point(1226, 210)
        Me.grpGetWay.Name = "grpGetWay"
        Me.grpGetWay.Size = New System.Drawing.Size(232, 79)
        Me.grpGetWay.TabIndex = 40
        Me.grpGetWay.TabStop = False
        Me.grpGetWay.Text = "CAM View"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(6, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 14)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "Way #"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.Label2.Location = New System.Drawing.Point(6, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(185, 14)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "Import Waveform from CAM View"
        '
        'btnGet
        '
        Me.btnGet.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnGet.Location = New System.Drawing.Point(151, 48)
        Me.btnGet.Name = "btnGet"
        Me.btnGet.Size = New System.Drawing.Size(75, 25)
        Me.btnGet.TabIndex = 43
        Me.btnGet.Text = "Import"
        Me.ToolTip1.SetToolTip(Me.btnGet, "Import way data on Waveform")
        Me.btnGet.UseVisualStyleBackColor = True
        '
        'cmbWayGet
        '
        Me.cmbWayGet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbWayGet.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cmbWayGet.FormattingEnabled = True
        Me.cmbWayGet.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cmbWayGet.Location = New System.Drawing.Point(73, 51)
        Me.cmbWayGet.Name = "cmbWayGet"
        Me.cmbWayGet.Size = New System.Drawing.Size(32, 22)
        Me.cmbWayGet.TabIndex = 36
        Me.cmbWayGet.Text = "0"
        Me.ToolTip1.SetToolTip(Me.cmbWayGet, "Select way to import")
        '
        'grpChannel
        '
        Me.grpChannel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpChannel.Controls.Add(Me.Label4)
        Me.grpChannel.Controls.Add(Me.ckRename)
        Me.grpChannel.Controls.Add(Me.cmbWAY)
        Me.grpChannel.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.grpChannel.Location = New System.Drawing.Point(427, 210)
        Me.grpChannel.Name = "grpChannel"
        Me.grpChannel.Size = New System.Drawing.Size(264, 79)
        Me.grpChannel.TabIndex = 39
        Me.grpChannel.TabStop = False
        Me.grpChannel.Text = "Channel Assignment"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(21, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 18)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "Way #"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ckRename
        '
        Me.ckRename.AutoSize = True
        Me.ckRename.Checked = True
        Me.ckRename.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckRename.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.ckRename.Location = New System.Drawing.Point(151, 52)
        Me.ckRename.Name = "ckRename"
        Me.ckRename.Size = New System.Drawing.Size(71, 18)
        Me.ckRename.TabIndex = 38
        Me.ckRename.Text = "Rename"
        Me.ToolTip1.SetToolTip(Me.ckRename, "Rename selected way on CAM View")
        Me.ckRename.UseVisualStyleBackColor = True
        '
        'cmbWAY
        '
        Me.cmbWAY.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbWAY.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cmbWAY.FormattingEnabled = True
        Me.cmbWAY.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cmbWAY.Location = New System.Drawing.Point(91, 50)
        Me.cmbWAY.Name = "cmbWAY"
        Me.cmbWAY.Size = New System.Drawing.Size(34, 22)
        Me.cmbWAY.TabIndex = 36
        Me.cmbWAY.Text = "0"
        Me.ToolTip1.SetToolTip(Me.cmbWAY, "Target way for custom signal")
        '
        'grpWaveform
        '
        Me.grpWaveform.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpWaveform.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.grpWaveform.Controls.Add(Me.tbZoom)
        Me.grpWaveform.Controls.Add(Me.pbWaveform)
        Me.grpWaveform.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.grpWaveform.Location = New System.Drawing.Point(12, 12)
        Me.grpWaveform.Name = "grpWaveform"
        Me.grpWaveform.Size = New System.Drawing.Size(1446, 191)
        Me.grpWaveform.TabIndex = 31
        Me.grpWaveform.TabStop = False
        Me.grpWaveform.Text = "Waveform Scope"
        '
        'tbZoom
        '
        Me.tbZoom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbZoom.AutoSize = False
        Me.tbZoom.LargeChange = 1
        Me.tbZoom.Location = New System.Drawing.Point(1406, 15)
        Me.tbZoom.Margin = New System.Windows.Forms.Padding(0)
        Me.tbZoom.Maximum = 6
        Me.tbZoom.Name = "tbZoom"
        Me.tbZoom.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tbZoom.Size = New System.Drawing.Size(35, 168)
        Me.tbZoom.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.tbZoom, "Zoom Waveform")
        '
        'pbWaveform
        '
        Me.pbWaveform.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbWaveform.BackColor = System.Drawing.Color.Black
        Me.pbWaveform.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbWaveform.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbWaveform.Location = New System.Drawing.Point(15, 23)
        Me.pbWaveform.Name = "pbWaveform"
        Me.pbWaveform.Size = New System.Drawing.Size(1382, 151)
        Me.pbWaveform.TabIndex = 0
        Me.pbWaveform.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbWaveform, "Scroll waveform with mouse wheel. Wheel+Shift to scroll 1 position")
        '
        'grpEdit
        '
        Me.grpEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpEdit.Controls.Add(Me.PictureBox2)
        Me.grpEdit.Controls.Add(Me.Label3)
        Me.grpEdit.Controls.Add(Me.lblEnd)
        Me.grpEdit.Controls.Add(Me.lblStart)
        Me.grpEdit.Controls.Add(Me.txtEnd)
        Me.grpEdit.Controls.Add(Me.txtStart)
        Me.grpEdit.Controls.Add(Me.btnSet1)
        Me.grpEdit.Controls.Add(Me.btnSet0)
        Me.grpEdit.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.grpEdit.Location = New System.Drawing.Point(12, 210)
        Me.grpEdit.Name = "grpEdit"
        Me.grpEdit.Size = New System.Drawing.Size(409, 79)
        Me.grpEdit.TabIndex = 30
        Me.grpEdit.TabStop = False
        Me.grpEdit.Text = "Edit"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.Sel
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Location = New System.Drawing.Point(291, 28)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 38)
        Me.PictureBox2.TabIndex = 35
        Me.PictureBox2.TabStop = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.Label3.Location = New System.Drawing.Point(220, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 14)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "imposta a"
        '
        'lblEnd
        '
        Me.lblEnd.AutoSize = True
        Me.lblEnd.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.lblEnd.Location = New System.Drawing.Point(123, 40)
        Me.lblEnd.Name = "lblEnd"
        Me.lblEnd.Size = New System.Drawing.Size(18, 14)
        Me.lblEnd.TabIndex = 11
        Me.lblEnd.Text = "to"
        '
        'lblStart
        '
        Me.lblStart.AutoSize = True
        Me.lblStart.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.lblStart.Location = New System.Drawing.Point(12, 40)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(34, 14)
        Me.lblStart.TabIndex = 10
        Me.lblStart.Text = "From"
        '
        'txtEnd
        '
        Me.txtEnd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEnd.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Bold)
        Me.txtEnd.Location = New System.Drawing.Point(147, 35)
        Me.txtEnd.Name = "txtEnd"
        Me.txtEnd.Size = New System.Drawing.Size(67, 25)
        Me.txtEnd.TabIndex = 9
        Me.txtEnd.Text = "8191"
        Me.txtEnd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtEnd, "Select ending position to edit")
        '
        'txtStart
        '
        Me.txtStart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStart.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Bold)
        Me.txtStart.Location = New System.Drawing.Point(50, 35)
        Me.txtStart.Name = "txtStart"
        Me.txtStart.Size = New System.Drawing.Size(67, 25)
        Me.txtStart.TabIndex = 8
        Me.txtStart.Text = "0"
        Me.txtStart.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtStart, "Select start position to edit")
        '
        'btnSet1
        '
        Me.btnSet1.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnSet1.Location = New System.Drawing.Point(326, 17)
        Me.btnSet1.Name = "btnSet1"
        Me.btnSet1.Size = New System.Drawing.Size(75, 25)
        Me.btnSet1.TabIndex = 5
        Me.btnSet1.Text = "High (1)"
        Me.ToolTip1.SetToolTip(Me.btnSet1, "Set selected range to 1")
        Me.btnSet1.UseVisualStyleBackColor = True
        '
        'btnSet0
        '
        Me.btnSet0.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnSet0.Location = New System.Drawing.Point(326, 48)
        Me.btnSet0.Name = "btnSet0"
        Me.btnSet0.Size = New System.Drawing.Size(75, 25)
        Me.btnSet0.TabIndex = 4
        Me.btnSet0.Text = "Low (0)"
        Me.ToolTip1.SetToolTip(Me.btnSet0, "Set selected range to 0")
        Me.btnSet0.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.Welvemex_Group
        Me.PictureBox1.Location = New System.Drawing.Point(1, 302)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(146, 36)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 33
        Me.PictureBox1.TabStop = False
        '
        'ckTips
        '
        Me.ckTips.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ckTips.AutoSize = True
        Me.ckTips.BackColor = System.Drawing.Color.Transparent
        Me.ckTips.Checked = True
        Me.ckTips.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckTips.Location = New System.Drawing.Point(1186, 318)
        Me.ckTips.Name = "ckTips"
        Me.ckTips.Size = New System.Drawing.Size(72, 17)
        Me.ckTips.TabIndex = 101
        Me.ckTips.Text = "Show tips"
        Me.ckTips.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "*.xpl"
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Filter = "File xPulse - Custom Way|*.csv"
        Me.OpenFileDialog1.Title = "Select file to load"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "File xPulse - Custom Way|*.csv"
        Me.SaveFileDialog1.Title = "Select file to save"
        '
        'frmENC_CUSTOM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.ClientSize = New System.Drawing.Size(1470, 340)
        Me.Controls.Add(Me.ckTips)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmENC_CUSTOM"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Form2"
        Me.Panel1.ResumeLayout(False)
        Me.grpMode.ResumeLayout(False)
        Me.grpMode.PerformLayout()
        Me.grpExportImportData.ResumeLayout(False)
        Me.grpClear.ResumeLayout(False)
        Me.grpGetWay.ResumeLayout(False)
        Me.grpGetWay.PerformLayout()
        Me.grpChannel.ResumeLayout(False)
        Me.grpChannel.PerformLayout()
        Me.grpWaveform.ResumeLayout(False)
        CType(Me.tbZoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbWaveform, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpEdit.ResumeLayout(False)
        Me.grpEdit.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grpWaveform As System.Windows.Forms.GroupBox
    Friend WithEvents grpEdit As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnSet0 As System.Windows.Forms.Button
    Friend WithEvents txtEnd As System.Windows.Forms.TextBox
    Friend WithEvents txtStart As System.Windows.Forms.TextBox
    Friend WithEvents btnSet1 As System.Windows.Forms.Button
    Friend WithEvents lblStart As System.Windows.Forms.Label
    Friend WithEvents lblEnd As System.Windows.Forms.Label
    Friend WithEvents grpChannel As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ckRename As System.Windows.Forms.CheckBox
    Friend WithEvents cmbWAY As System.Windows.Forms.ComboBox
    Friend WithEvents pbWaveform As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents grpGetWay As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnGet As System.Windows.Forms.Button
    Friend WithEvents cmbWayGet As System.Windows.Forms.ComboBox
    Friend WithEvents tbZoom As System.Windows.Forms.TrackBar
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ckTips As System.Windows.Forms.CheckBox
    Friend WithEvents grpClear As System.Windows.Forms.GroupBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents grpExportImportData As System.Windows.Forms.GroupBox
    Friend WithEvents btnImportData As System.Windows.Forms.Button
    Friend WithEvents btnExportData As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpMode As System.Windows.Forms.GroupBox
    Friend WithEvents radModeAngle As System.Windows.Forms.RadioButton
    Friend WithEvents radModeFull As System.Windows.Forms.RadioButton

End Class
