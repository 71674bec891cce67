<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmENC_INC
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
        Me.components = New System.ComponentModel.Container()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.grpMono = New System.Windows.Forms.GroupBox()
        Me.ckMono = New System.Windows.Forms.CheckBox()
        Me.grpChannel = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblWAY2 = New System.Windows.Forms.Label()
        Me.lblWAY1 = New System.Windows.Forms.Label()
        Me.lblWAY0 = New System.Windows.Forms.Label()
        Me.ckRename = New System.Windows.Forms.CheckBox()
        Me.cmbWAY2 = New System.Windows.Forms.ComboBox()
        Me.cmbWAY0 = New System.Windows.Forms.ComboBox()
        Me.cmbWAY1 = New System.Windows.Forms.ComboBox()
        Me.grpIndex = New System.Windows.Forms.GroupBox()
        Me.radZ_360 = New System.Windows.Forms.RadioButton()
        Me.radZ_270 = New System.Windows.Forms.RadioButton()
        Me.radZ_180 = New System.Windows.Forms.RadioButton()
        Me.radZ_90 = New System.Windows.Forms.RadioButton()
        Me.grpLeading = New System.Windows.Forms.GroupBox()
        Me.btnLeading = New System.Windows.Forms.Button()
        Me.grpPPR = New System.Windows.Forms.GroupBox()
        Me.txtPPR = New System.Windows.Forms.TextBox()
        Me.grpWaveform = New System.Windows.Forms.GroupBox()
        Me.pbWaveform = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ckTips = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.grpMono.SuspendLayout()
        Me.grpChannel.SuspendLayout()
        Me.grpIndex.SuspendLayout()
        Me.grpLeading.SuspendLayout()
        Me.grpPPR.SuspendLayout()
        Me.grpWaveform.SuspendLayout()
        CType(Me.pbWaveform, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(342, 436)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(87, 30)
        Me.btnOK.TabIndex = 30
        Me.btnOK.Text = "Add"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(245, 436)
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
        Me.Panel1.Controls.Add(Me.grpMono)
        Me.Panel1.Controls.Add(Me.grpChannel)
        Me.Panel1.Controls.Add(Me.grpIndex)
        Me.Panel1.Controls.Add(Me.grpLeading)
        Me.Panel1.Controls.Add(Me.grpPPR)
        Me.Panel1.Controls.Add(Me.grpWaveform)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(440, 429)
        Me.Panel1.TabIndex = 32
        '
        'grpMono
        '
        Me.grpMono.Controls.Add(Me.ckMono)
        Me.grpMono.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.grpMono.Location = New System.Drawing.Point(328, 162)
        Me.grpMono.Name = "grpMono"
        Me.grpMono.Size = New System.Drawing.Size(101, 64)
        Me.grpMono.TabIndex = 39
        Me.grpMono.TabStop = False
        Me.grpMono.Text = "Mono"
        '
        'ckMono
        '
        Me.ckMono.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ckMono.AutoSize = True
        Me.ckMono.BackColor = System.Drawing.Color.Transparent
        Me.ckMono.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.ckMono.Location = New System.Drawing.Point(13, 40)
        Me.ckMono.Name = "ckMono"
        Me.ckMono.Size = New System.Drawing.Size(76, 18)
        Me.ckMono.TabIndex = 103
        Me.ckMono.Text = "Mono Dir"
        Me.ckMono.UseVisualStyleBackColor = False
        '
        'grpChannel
        '
        Me.grpChannel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpChannel.Controls.Add(Me.Label4)
        Me.grpChannel.Controls.Add(Me.lblWAY2)
        Me.grpChannel.Controls.Add(Me.lblWAY1)
        Me.grpChannel.Controls.Add(Me.lblWAY0)
        Me.grpChannel.Controls.Add(Me.ckRename)
        Me.grpChannel.Controls.Add(Me.cmbWAY2)
        Me.grpChannel.Controls.Add(Me.cmbWAY0)
        Me.grpChannel.Controls.Add(Me.cmbWAY1)
        Me.grpChannel.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.grpChannel.Location = New System.Drawing.Point(12, 162)
        Me.grpChannel.Name = "grpChannel"
        Me.grpChannel.Size = New System.Drawing.Size(310, 64)
        Me.grpChannel.TabIndex = 38
        Me.grpChannel.TabStop = False
        Me.grpChannel.Text = "Channel Assignment"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 14)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "Way"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWAY2
        '
        Me.lblWAY2.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWAY2.Location = New System.Drawing.Point(116, 19)
        Me.lblWAY2.Name = "lblWAY2"
        Me.lblWAY2.Size = New System.Drawing.Size(32, 14)
        Me.lblWAY2.TabIndex = 41
        Me.lblWAY2.Text = "Z"
        Me.lblWAY2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWAY1
        '
        Me.lblWAY1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWAY1.Location = New System.Drawing.Point(78, 19)
        Me.lblWAY1.Name = "lblWAY1"
        Me.lblWAY1.Size = New System.Drawing.Size(32, 14)
        Me.lblWAY1.TabIndex = 40
        Me.lblWAY1.Text = "B"
        Me.lblWAY1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWAY0
        '
        Me.lblWAY0.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWAY0.Location = New System.Drawing.Point(40, 19)
        Me.lblWAY0.Name = "lblWAY0"
        Me.lblWAY0.Size = New System.Drawing.Size(32, 14)
        Me.lblWAY0.TabIndex = 39
        Me.lblWAY0.Text = "A"
        Me.lblWAY0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ckRename
        '
        Me.ckRename.AutoSize = True
        Me.ckRename.Checked = True
        Me.ckRename.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckRename.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.ckRename.Location = New System.Drawing.Point(157, 40)
        Me.ckRename.Name = "ckRename"
        Me.ckRename.Size = New System.Drawing.Size(103, 18)
        Me.ckRename.TabIndex = 38
        Me.ckRename.Text = "Rename Ways"
        Me.ckRename.UseVisualStyleBackColor = True
        '
        'cmbWAY2
        '
        Me.cmbWAY2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWAY2.DropDownWidth = 57
        Me.cmbWAY2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbWAY2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cmbWAY2.FormattingEnabled = True
        Me.cmbWAY2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "X"})
        Me.cmbWAY2.Location = New System.Drawing.Point(116, 36)
        Me.cmbWAY2.Name = "cmbWAY2"
        Me.cmbWAY2.Size = New System.Drawing.Size(32, 22)
        Me.cmbWAY2.TabIndex = 35
        '
        'cmbWAY0
        '
        Me.cmbWAY0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWAY0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbWAY0.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cmbWAY0.FormattingEnabled = True
        Me.cmbWAY0.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "X"})
        Me.cmbWAY0.Location = New System.Drawing.Point(40, 36)
        Me.cmbWAY0.Name = "cmbWAY0"
        Me.cmbWAY0.Size = New System.Drawing.Size(32, 22)
        Me.cmbWAY0.TabIndex = 36
        '
        'cmbWAY1
        '
        Me.cmbWAY1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWAY1.DropDownWidth = 57
        Me.cmbWAY1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbWAY1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cmbWAY1.FormattingEnabled = True
        Me.cmbWAY1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "X"})
        Me.cmbWAY1.Location = New System.Drawing.Point(78, 36)
        Me.cmbWAY1.Name = "cmbWAY1"
        Me.cmbWAY1.Size = New System.Drawing.Size(32, 22)
        Me.cmbWAY1.TabIndex = 37
        '
        'grpIndex
        '
        Me.grpIndex.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpIndex.Controls.Add(Me.radZ_360)
        Me.grpIndex.Controls.Add(Me.radZ_270)
        Me.grpIndex.Controls.Add(Me.radZ_180)
        Me.grpIndex.Controls.Add(Me.radZ_90)
        Me.grpIndex.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.grpIndex.Location = New System.Drawing.Point(328, 3)
        Me.grpIndex.Name = "grpIndex"
        Me.grpIndex.Size = New System.Drawing.Size(101, 78)
        Me.grpIndex.TabIndex = 30
        Me.grpIndex.TabStop = False
        Me.grpIndex.Text = "Index - Z"
        '
        'radZ_360
        '
        Me.radZ_360.AutoSize = True
        Me.radZ_360.BackColor = System.Drawing.Color.Transparent
        Me.radZ_360.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.radZ_360.Location = New System.Drawing.Point(53, 49)
        Me.radZ_360.Name = "radZ_360"
        Me.radZ_360.Size = New System.Drawing.Size(47, 18)
        Me.radZ_360.TabIndex = 3
        Me.radZ_360.Text = "360°"
        Me.radZ_360.UseVisualStyleBackColor = False
        '
        'radZ_270
        '
        Me.radZ_270.AutoSize = True
        Me.radZ_270.BackColor = System.Drawing.Color.Transparent
        Me.radZ_270.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.radZ_270.Location = New System.Drawing.Point(7, 49)
        Me.radZ_270.Name = "radZ_270"
        Me.radZ_270.Size = New System.Drawing.Size(47, 18)
        Me.radZ_270.TabIndex = 2
        Me.radZ_270.Text = "270°"
        Me.radZ_270.UseVisualStyleBackColor = False
        '
        'radZ_180
        '
        Me.radZ_180.AutoSize = True
        Me.radZ_180.BackColor = System.Drawing.Color.Transparent
        Me.radZ_180.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.radZ_180.Location = New System.Drawing.Point(53, 25)
        Me.radZ_180.Name = "radZ_180"
        Me.radZ_180.Size = New System.Drawing.Size(47, 18)
        Me.radZ_180.TabIndex = 1
        Me.radZ_180.Text = "180°"
        Me.radZ_180.UseVisualStyleBackColor = False
        '
        'radZ_90
        '
        Me.radZ_90.AutoSize = True
        Me.radZ_90.BackColor = System.Drawing.Color.Transparent
        Me.radZ_90.Checked = True
        Me.radZ_90.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.radZ_90.Location = New System.Drawing.Point(7, 25)
        Me.radZ_90.Name = "radZ_90"
        Me.radZ_90.Size = New System.Drawing.Size(41, 18)
        Me.radZ_90.TabIndex = 0
        Me.radZ_90.TabStop = True
        Me.radZ_90.Text = "90°"
        Me.radZ_90.UseVisualStyleBackColor = False
        '
        'grpLeading
        '
        Me.grpLeading.Controls.Add(Me.btnLeading)
        Me.grpLeading.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.grpLeading.Location = New System.Drawing.Point(328, 89)
        Me.grpLeading.Name = "grpLeading"
        Me.grpLeading.Size = New System.Drawing.Size(101, 64)
        Me.grpLeading.TabIndex = 32
        Me.grpLeading.TabStop = False
        Me.grpLeading.Text = "Leading"
        '
        'btnLeading
        '
        Me.btnLeading.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.btnLeading.Location = New System.Drawing.Point(14, 31)
        Me.btnLeading.Name = "btnLeading"
        Me.btnLeading.Size = New System.Drawing.Size(75, 23)
        Me.btnLeading.TabIndex = 3
        Me.btnLeading.Text = "A -> B"
        Me.btnLeading.UseVisualStyleBackColor = True
        '
        'grpPPR
        '
        Me.grpPPR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpPPR.Controls.Add(Me.txtPPR)
        Me.grpPPR.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.grpPPR.Location = New System.Drawing.Point(12, 3)
        Me.grpPPR.Name = "grpPPR"
        Me.grpPPR.Size = New System.Drawing.Size(310, 150)
        Me.grpPPR.TabIndex = 31
        Me.grpPPR.TabStop = False
        Me.grpPPR.Text = "PPR"
        '
        'txtPPR
        '
        Me.txtPPR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPPR.BackColor = System.Drawing.SystemColors.Control
        Me.txtPPR.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPPR.Font = New System.Drawing.Font("SevenSeg_Lorrovia", 115.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.txtPPR.ForeColor = System.Drawing.Color.Green
        Me.txtPPR.Location = New System.Drawing.Point(6, 18)
        Me.txtPPR.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.txtPPR.MaxLength = 4
        Me.txtPPR.Name = "txtPPR"
        Me.txtPPR.Size = New System.Drawing.Size(298, 115)
        Me.txtPPR.TabIndex = 12
        Me.txtPPR.Text = "02048"
        Me.txtPPR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpWaveform
        '
        Me.grpWaveform.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpWaveform.Controls.Add(Me.pbWaveform)
        Me.grpWaveform.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.grpWaveform.Location = New System.Drawing.Point(12, 232)
        Me.grpWaveform.Name = "grpWaveform"
        Me.grpWaveform.Size = New System.Drawing.Size(417, 189)
        Me.grpWaveform.TabIndex = 29
        Me.grpWaveform.TabStop = False
        Me.grpWaveform.Text = "Waveforms"
        '
        'pbWaveform
        '
        Me.pbWaveform.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbWaveform.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pbWaveform.Image = My.Resources.Resources.MONO_AB_90
        Me.pbWaveform.Location = New System.Drawing.Point(6, 20)
        Me.pbWaveform.Name = "pbWaveform"
        Me.pbWaveform.Size = New System.Drawing.Size(405, 160)
        Me.pbWaveform.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbWaveform.TabIndex = 0
        Me.pbWaveform.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.Welvemex_Group
        Me.PictureBox1.Location = New System.Drawing.Point(1, 432)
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
        Me.ckTips.Location = New System.Drawing.Point(167, 449)
        Me.ckTips.Name = "ckTips"
        Me.ckTips.Size = New System.Drawing.Size(72, 17)
        Me.ckTips.TabIndex = 102
        Me.ckTips.Text = "Show tips"
        Me.ckTips.UseVisualStyleBackColor = False
        '
        'frmENC_INC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.ClientSize = New System.Drawing.Size(439, 468)
        Me.Controls.Add(Me.ckTips)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "frmENC_INC"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Form2"
        Me.Panel1.ResumeLayout(False)
        Me.grpMono.ResumeLayout(False)
        Me.grpMono.PerformLayout()
        Me.grpChannel.ResumeLayout(False)
        Me.grpChannel.PerformLayout()
        Me.grpIndex.ResumeLayout(False)
        Me.grpIndex.PerformLayout()
        Me.grpLeading.ResumeLayout(False)
        Me.grpPPR.ResumeLayout(False)
        Me.grpPPR.PerformLayout()
        Me.grpWaveform.ResumeLayout(False)
        CType(Me.pbWaveform, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grpLeading As System.Windows.Forms.GroupBox
    Friend WithEvents btnLeading As System.Windows.Forms.Button
    Friend WithEvents grpPPR As System.Windows.Forms.GroupBox
    Friend WithEvents txtPPR As System.Windows.Forms.TextBox
    Friend WithEvents grpIndex As System.Windows.Forms.GroupBox
    Friend WithEvents radZ_360 As System.Windows.Forms.RadioButton
    Friend WithEvents radZ_270 As System.Windows.Forms.RadioButton
    Friend WithEvents radZ_180 As System.Windows.Forms.RadioButton
    Friend WithEvents radZ_90 As System.Windows.Forms.RadioButton
    Friend WithEvents grpWaveform As System.Windows.Forms.GroupBox
    Friend WithEvents pbWaveform As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents grpChannel As System.Windows.Forms.GroupBox
    Friend WithEvents cmbWAY2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbWAY0 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbWAY1 As System.Windows.Forms.ComboBox
    Friend WithEvents ckRename As System.Windows.Forms.CheckBox
    Friend WithEvents lblWAY0 As System.Windows.Forms.Label
    Friend WithEvents lblWAY2 As System.Windows.Forms.Label
    Friend WithEvents lblWAY1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ckTips As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents grpMono As System.Windows.Forms.GroupBox
    Friend WithEvents ckMono As System.Windows.Forms.CheckBox
End Class
