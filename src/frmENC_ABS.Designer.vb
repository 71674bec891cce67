<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmENC_ABS
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla all'interno dell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.grpRES = New System.Windows.Forms.GroupBox()
        Me.txtPPR = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.grpWaveform = New System.Windows.Forms.GroupBox()
        Me.pbWaveform = New System.Windows.Forms.PictureBox()
        Me.btnLeading = New System.Windows.Forms.Button()
        Me.grpLeading = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtStrobe = New System.Windows.Forms.TextBox()
        Me.btnStrobe = New System.Windows.Forms.Button()
        Me.grpChannel = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ckRename = New System.Windows.Forms.CheckBox()
        Me.grpCode = New System.Windows.Forms.GroupBox()
        Me.btnCode = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.ckTips = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpRES.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpWaveform.SuspendLayout()
        CType(Me.pbWaveform, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLeading.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpChannel.SuspendLayout()
        Me.grpCode.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpRES
        '
        Me.grpRES.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpRES.Controls.Add(Me.txtPPR)
        Me.grpRES.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.grpRES.Location = New System.Drawing.Point(12, 3)
        Me.grpRES.Name = "grpRES"
        Me.grpRES.Size = New System.Drawing.Size(310, 150)
        Me.grpRES.TabIndex = 31
        Me.grpRES.TabStop = False
        Me.grpRES.Text = "Resolution"
        '
        'txtPPR
        '
        Me.txtPPR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPPR.BackColor = System.Drawing.SystemColors.Control
        Me.txtPPR.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPPR.Font = New System.Drawing.Font("SevenSeg_Lorrovia", 115.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.txtPPR.ForeColor = System.Drawing.Color.Green
        Me.txtPPR.Location = New System.Drawing.Point(6, 23)
        Me.txtPPR.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.txtPPR.MaxLength = 3
        Me.txtPPR.Name = "txtPPR"
        Me.txtPPR.Size = New System.Drawing.Size(297, 115)
        Me.txtPPR.TabIndex = 0
        Me.txtPPR.Text = "00256"
        Me.txtPPR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me.PictureBox1.TabIndex = 41
        Me.PictureBox1.TabStop = False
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
        Me.pbWaveform.Image = My.Resources.Resources.ABS_BIN_CW
        Me.pbWaveform.Location = New System.Drawing.Point(7, 20)
        Me.pbWaveform.Name = "pbWaveform"
        Me.pbWaveform.Size = New System.Drawing.Size(404, 159)
        Me.pbWaveform.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbWaveform.TabIndex = 0
        Me.pbWaveform.TabStop = False
        '
        'btnLeading
        '
        Me.btnLeading.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.btnLeading.Location = New System.Drawing.Point(7, 18)
        Me.btnLeading.Name = "btnLeading"
        Me.btnLeading.Size = New System.Drawing.Size(86, 23)
        Me.btnLeading.TabIndex = 2
        Me.btnLeading.Text = "CW"
        Me.btnLeading.UseVisualStyleBackColor = True
        '
        'grpLeading
        '
        Me.grpLeading.Controls.Add(Me.btnLeading)
        Me.grpLeading.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.grpLeading.Location = New System.Drawing.Point(327, 56)
        Me.grpLeading.Name = "grpLeading"
        Me.grpLeading.Size = New System.Drawing.Size(100, 47)
        Me.grpLeading.TabIndex = 32
        Me.grpLeading.TabStop = False
        Me.grpLeading.Text = "Count Dir"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.grpChannel)
        Me.Panel1.Controls.Add(Me.grpCode)
        Me.Panel1.Controls.Add(Me.grpLeading)
        Me.Panel1.Controls.Add(Me.grpRES)
        Me.Panel1.Controls.Add(Me.grpWaveform)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(446, 430)
        Me.Panel1.TabIndex = 40
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtStrobe)
        Me.GroupBox1.Controls.Add(Me.btnStrobe)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox1.Location = New System.Drawing.Point(328, 106)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(99, 47)
        Me.GroupBox1.TabIndex = 39
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Strobe"
        '
        'txtStrobe
        '
        Me.txtStrobe.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStrobe.Location = New System.Drawing.Point(51, 18)
        Me.txtStrobe.Name = "txtStrobe"
        Me.txtStrobe.Size = New System.Drawing.Size(40, 23)
        Me.txtStrobe.TabIndex = 4
        Me.txtStrobe.Text = "2"
        Me.txtStrobe.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnStrobe
        '
        Me.btnStrobe.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.btnStrobe.Location = New System.Drawing.Point(7, 18)
        Me.btnStrobe.Name = "btnStrobe"
        Me.btnStrobe.Size = New System.Drawing.Size(40, 23)
        Me.btnStrobe.TabIndex = 3
        Me.btnStrobe.Text = "HI"
        Me.btnStrobe.UseVisualStyleBackColor = True
        '
        'grpChannel
        '
        Me.grpChannel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpChannel.Controls.Add(Me.Label2)
        Me.grpChannel.Controls.Add(Me.Label1)
        Me.grpChannel.Controls.Add(Me.ckRename)
        Me.grpChannel.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.grpChannel.Location = New System.Drawing.Point(12, 162)
        Me.grpChannel.Name = "grpChannel"
        Me.grpChannel.Size = New System.Drawing.Size(415, 64)
        Me.grpChannel.TabIndex = 38
        Me.grpChannel.TabStop = False
        Me.grpChannel.Text = "Channels Assignment"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(339, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 14)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Ways"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(330, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 14)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Rename"
        '
        'ckRename
        '
        Me.ckRename.AutoSize = True
        Me.ckRename.Checked = True
        Me.ckRename.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckRename.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.ckRename.Location = New System.Drawing.Point(391, 35)
        Me.ckRename.Name = "ckRename"
        Me.ckRename.Size = New System.Drawing.Size(15, 14)
        Me.ckRename.TabIndex = 13
        Me.ckRename.UseVisualStyleBackColor = True
        '
        'grpCode
        '
        Me.grpCode.Controls.Add(Me.btnCode)
        Me.grpCode.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.grpCode.Location = New System.Drawing.Point(328, 3)
        Me.grpCode.Name = "grpCode"
        Me.grpCode.Size = New System.Drawing.Size(99, 47)
        Me.grpCode.TabIndex = 33
        Me.grpCode.TabStop = False
        Me.grpCode.Text = "Code"
        '
        'btnCode
        '
        Me.btnCode.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.btnCode.Location = New System.Drawing.Point(7, 18)
        Me.btnCode.Name = "btnCode"
        Me.btnCode.Size = New System.Drawing.Size(86, 23)
        Me.btnCode.TabIndex = 1
        Me.btnCode.Text = "BINARY"
        Me.btnCode.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(248, 436)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(87, 30)
        Me.btnCancel.TabIndex = 15
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(345, 436)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(87, 30)
        Me.btnOK.TabIndex = 16
        Me.btnOK.TabStop = False
        Me.btnOK.Text = "Add"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'ckTips
        '
        Me.ckTips.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ckTips.AutoSize = True
        Me.ckTips.BackColor = System.Drawing.Color.Transparent
        Me.ckTips.Checked = True
        Me.ckTips.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckTips.Location = New System.Drawing.Point(153, 449)
        Me.ckTips.Name = "ckTips"
        Me.ckTips.Size = New System.Drawing.Size(72, 17)
        Me.ckTips.TabIndex = 14
        Me.ckTips.Text = "Show tips"
        Me.ckTips.UseVisualStyleBackColor = False
        '
        'frmENC_ABS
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
        Me.MinimizeBox = False
        Me.Name = "frmENC_ABS"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "frmENC_ABS"
        Me.grpRES.ResumeLayout(False)
        Me.grpRES.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpWaveform.ResumeLayout(False)
        CType(Me.pbWaveform, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLeading.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpChannel.ResumeLayout(False)
        Me.grpChannel.PerformLayout()
        Me.grpCode.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpRES As System.Windows.Forms.GroupBox
    Friend WithEvents txtPPR As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents grpWaveform As System.Windows.Forms.GroupBox
    Friend WithEvents pbWaveform As System.Windows.Forms.PictureBox
    Friend WithEvents btnLeading As System.Windows.Forms.Button
    Friend WithEvents grpLeading As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents grpCode As System.Windows.Forms.GroupBox
    Friend WithEvents btnCode As System.Windows.Forms.Button
    Friend WithEvents grpChannel As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ckTips As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ckRename As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtStrobe As System.Windows.Forms.TextBox
    Friend WithEvents btnStrobe As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
