Partial Class frmCAM
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCAM))
        Me.SP1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnENC_CUSTOM = New System.Windows.Forms.Button
        Me.btnENC_HALL = New System.Windows.Forms.Button
        Me.btnENC_ABS = New System.Windows.Forms.Button
        Me.btnENC_INC = New System.Windows.Forms.Button
        Me.grpCELLClickMode = New System.Windows.Forms.GroupBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.radCELLToggle = New System.Windows.Forms.RadioButton
        Me.radCELLClear = New System.Windows.Forms.RadioButton
        Me.radCELLSet = New System.Windows.Forms.RadioButton
        Me.radCELLNone = New System.Windows.Forms.RadioButton
        Me.grpCAMView = New System.Windows.Forms.GroupBox
        Me.panelWAYlabel = New System.Windows.Forms.Panel
        Me.pbZoomToView = New System.Windows.Forms.PictureBox
        Me.pbZoomDimensione = New System.Windows.Forms.PictureBox
        Me.pbZoomEti = New System.Windows.Forms.PictureBox
        Me.pbCAM_Etichette = New System.Windows.Forms.PictureBox
        Me.lblZoom = New System.Windows.Forms.Label
        Me.btnZoomMinus = New System.Windows.Forms.Button
        Me.btnZoomPlus = New System.Windows.Forms.Button
        Me.pbCAM = New System.Windows.Forms.PictureBox
        Me.panelCol = New System.Windows.Forms.Panel
        Me.panelRow = New System.Windows.Forms.Panel
        Me.panelCAM = New System.Windows.Forms.Panel
        Me.grpCAMResolution = New System.Windows.Forms.GroupBox
        Me.radResolution2 = New System.Windows.Forms.RadioButton
        Me.radResolution1 = New System.Windows.Forms.RadioButton
        Me.led_Connection = New System.Windows.Forms.PictureBox
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.NuovoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ApriToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.SalvaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SalvaconnomeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.EsciToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LanguageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ItalianoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeutschToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EspañolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ModificaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AnnullaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RipristinaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.TagliaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopiaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IncollaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.SelezionatuttoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StrumentiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ResolutionModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenu025g = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenu8192 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SommarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IndiceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CercaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.InformazionisuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.NuovoToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ApriToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.SalvaToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.StampaToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.TagliaToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.CopiaToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.IncollaToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.Panel_Base = New System.Windows.Forms.Panel
        Me.ckTips = New System.Windows.Forms.CheckBox
        Me.btnRead = New System.Windows.Forms.Button
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.btnWrite = New System.Windows.Forms.Button
        Me.btnConnect = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ctxtCol = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxtCAM_WAYRename = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ctxtCAM_WAYClear = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxtCAM_WAYSet = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxtCAM_WAYToggle = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ctxtCAM_WAYShift = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ctxtCAM_WAYCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxtCAM_WAYCut = New System.Windows.Forms.ToolStripMenuItem
        Me.ctxtCAM_WAYPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnPWD_Read = New System.Windows.Forms.Button
        Me.btnPWD_Write = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.txtPWD = New System.Windows.Forms.TextBox
        Me.grpWAYEdit = New System.Windows.Forms.GroupBox
        Me.btnWAYShift = New System.Windows.Forms.Button
        Me.btnWAYToggle = New System.Windows.Forms.Button
        Me.btnWAYSet = New System.Windows.Forms.Button
        Me.btnWAYClear = New System.Windows.Forms.Button
        Me.grpFunctionIncremental = New System.Windows.Forms.GroupBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.tmr_Program = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_SP1 = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.grpCELLClickMode.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCAMView.SuspendLayout()
        CType(Me.pbZoomToView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbZoomDimensione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbZoomEti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCAM_Etichette, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCAM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCAMResolution.SuspendLayout()
        CType(Me.led_Connection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel_Base.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxtCol.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpWAYEdit.SuspendLayout()
        Me.grpFunctionIncremental.SuspendLayout()
        Me.SuspendLayout()
        '
        'SP1
        '
        Me.SP1.PortName = "COM15"
        '
        'Timer1
        '
        Me.Timer1.Interval = 2000
        '
        'tmr_SP1
        '
        Me.tmr_SP1.Enabled = True
        Me.tmr_SP1.Interval = 1
        '
        'btnENC_CUSTOM
        '
        resources.ApplyResources(Me.btnENC_CUSTOM, "btnENC_CUSTOM")
        Me.btnENC_CUSTOM.Image = My.Resources.Resources.ENC_REPETITIVE
        Me.btnENC_CUSTOM.Name = "btnENC_CUSTOM"
        Me.ToolTip1.SetToolTip(Me.btnENC_CUSTOM, resources.GetString("btnENC_CUSTOM.ToolTip"))
        Me.btnENC_CUSTOM.UseVisualStyleBackColor = True
        '
        'btnENC_HALL
        '
        resources.ApplyResources(Me.btnENC_HALL, "btnENC_HALL")
        Me.btnENC_HALL.Image = My.Resources.Resources.ENC_HALL
        Me.btnENC_HALL.Name = "btnENC_HALL"
        Me.ToolTip1.SetToolTip(Me.btnENC_HALL, resources.GetString("btnENC_HALL.ToolTip"))
        Me.btnENC_HALL.UseVisualStyleBackColor = True
        '
        'btnENC_ABS
        '
        resources.ApplyResources(Me.btnENC_ABS, "btnENC_ABS")
        Me.btnENC_ABS.Image = My.Resources.Resources.ENC_ABS
        Me.btnENC_ABS.Name = "btnENC_ABS"
        Me.ToolTip1.SetToolTip(Me.btnENC_ABS, resources.GetString("btnENC_ABS.ToolTip"))
        Me.btnENC_ABS.UseVisualStyleBackColor = True
        '
        'btnENC_INC
        '
        resources.ApplyResources(Me.btnENC_INC, "btnENC_INC")
        Me.btnENC_INC.Name = "btnENC_INC"
        Me.ToolTip1.SetToolTip(Me.btnENC_INC, resources.GetString("btnENC_INC.ToolTip"))
        Me.btnENC_INC.UseVisualStyleBackColor = True
        '
        'grpCELLClickMode
        '
        resources.ApplyResources(Me.grpCELLClickMode, "grpCELLClickMode")
        Me.grpCELLClickMode.Controls.Add(Me.PictureBox5)
        Me.grpCELLClickMode.Controls.Add(Me.PictureBox4)
        Me.grpCELLClickMode.Controls.Add(Me.PictureBox3)
        Me.grpCELLClickMode.Controls.Add(Me.radCELLToggle)
        Me.grpCELLClickMode.Controls.Add(Me.radCELLClear)
        Me.grpCELLClickMode.Controls.Add(Me.radCELLSet)
        Me.grpCELLClickMode.Controls.Add(Me.radCELLNone)
        Me.grpCELLClickMode.Name = "grpCELLClickMode"
        Me.grpCELLClickMode.TabStop = False
        Me.ToolTip1.SetToolTip(Me.grpCELLClickMode, resources.GetString("grpCELLClickMode.ToolTip"))
        '
        'PictureBox5
        '
        resources.ApplyResources(Me.PictureBox5, "PictureBox5")
        Me.PictureBox5.Image = My.Resources.Resources.WAY_Negate
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox5, resources.GetString("PictureBox5.ToolTip"))
        '
        'PictureBox4
        '
        resources.ApplyResources(Me.PictureBox4, "PictureBox4")
        Me.PictureBox4.Image = My.Resources.Resources.WAY_Set0
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox4, resources.GetString("PictureBox4.ToolTip"))
        '
        'PictureBox3
        '
        resources.ApplyResources(Me.PictureBox3, "PictureBox3")
        Me.PictureBox3.Image = My.Resources.Resources.WAY_Set1
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox3, resources.GetString("PictureBox3.ToolTip"))
        '
        'radCELLToggle
        '
        resources.ApplyResources(Me.radCELLToggle, "radCELLToggle")
        Me.radCELLToggle.Name = "radCELLToggle"
        Me.ToolTip1.SetToolTip(Me.radCELLToggle, resources.GetString("radCELLToggle.ToolTip"))
        Me.radCELLToggle.UseVisualStyleBackColor = True
        '
        'radCELLClear
        '
        resources.ApplyResources(Me.radCELLClear, "radCELLClear")
        Me.radCELLClear.Name = "radCELLClear"
        Me.ToolTip1.SetToolTip(Me.radCELLClear, resources.GetString("radCELLClear.ToolTip"))
        Me.radCELLClear.UseVisualStyleBackColor = True
        '
        'radCELLSet
        '
        resources.ApplyResources(Me.radCELLSet, "radCELLSet")
        Me.radCELLSet.Name = "radCELLSet"
        Me.ToolTip1.SetToolTip(Me.radCELLSet, resources.GetString("radCELLSet.ToolTip"))
        Me.radCELLSet.UseVisualStyleBackColor = True
        '
        'radCELLNone
        '
        resources.ApplyResources(Me.radCELLNone, "radCELLNone")
        Me.radCELLNone.Checked = True
        Me.radCELLNone.Name = "radCELLNone"
        Me.radCELLNone.TabStop = True
        Me.ToolTip1.SetToolTip(Me.radCELLNone, resources.GetString("radCELLNone.ToolTip"))
        Me.radCELLNone.UseVisualStyleBackColor = True
        '
        'grpCAMView
        '
        resources.ApplyResources(Me.grpCAMView, "grpCAMView")
        Me.grpCAMView.Controls.Add(Me.panelWAYlabel)
        Me.grpCAMView.Controls.Add(Me.pbZoomToView)
        Me.grpCAMView.Controls.Add(Me.pbZoomDimensione)
        Me.grpCAMView.Controls.Add(Me.pbZoomEti)
        Me.grpCAMView.Controls.Add(Me.pbCAM_Etichette)
        Me.grpCAMView.Controls.Add(Me.lblZoom)
        Me.grpCAMView.Controls.Add(Me.btnZoomMinus)
        Me.grpCAMView.Controls.Add(Me.btnZoomPlus)
        Me.grpCAMView.Controls.Add(Me.pbCAM)
        Me.grpCAMView.Controls.Add(Me.panelCol)
        Me.grpCAMView.Controls.Add(Me.panelRow)
        Me.grpCAMView.Controls.Add(Me.panelCAM)
        Me.grpCAMView.Name = "grpCAMView"
        Me.grpCAMView.TabStop = False
        Me.ToolTip1.SetToolTip(Me.grpCAMView, resources.GetString("grpCAMView.ToolTip"))
        '
        'panelWAYlabel
        '
        resources.ApplyResources(Me.panelWAYlabel, "panelWAYlabel")
        Me.panelWAYlabel.BackColor = System.Drawing.Color.Silver
        Me.panelWAYlabel.Name = "panelWAYlabel"
        Me.ToolTip1.SetToolTip(Me.panelWAYlabel, resources.GetString("panelWAYlabel.ToolTip"))
        '
        'pbZoomToView
        '
        resources.ApplyResources(Me.pbZoomToView, "pbZoomToView")
        Me.pbZoomToView.BackColor = System.Drawing.Color.Transparent
        Me.pbZoomToView.Name = "pbZoomToView"
        Me.pbZoomToView.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbZoomToView, resources.GetString("pbZoomToView.ToolTip"))
        '
        'pbZoomDimensione
        '
        resources.ApplyResources(Me.pbZoomDimensione, "pbZoomDimensione")
        Me.pbZoomDimensione.BackColor = System.Drawing.Color.Transparent
        Me.pbZoomDimensione.BackgroundImage = My.Resources.Resources.Dimensione_Sfondo
        Me.pbZoomDimensione.Name = "pbZoomDimensione"
        Me.pbZoomDimensione.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbZoomDimensione, resources.GetString("pbZoomDimensione.ToolTip"))
        '
        'pbZoomEti
        '
        resources.ApplyResources(Me.pbZoomEti, "pbZoomEti")
        Me.pbZoomEti.BackColor = System.Drawing.Color.Silver
        Me.pbZoomEti.Name = "pbZoomEti"
        Me.pbZoomEti.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbZoomEti, resources.GetString("pbZoomEti.ToolTip"))
        '
        'pbCAM_Etichette
        '
        resources.ApplyResources(Me.pbCAM_Etichette, "pbCAM_Etichette")
        Me.pbCAM_Etichette.BackColor = System.Drawing.Color.Silver
        Me.pbCAM_Etichette.Name = "pbCAM_Etichette"
        Me.pbCAM_Etichette.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbCAM_Etichette, resources.GetString("pbCAM_Etichette.ToolTip"))
        '
        'lblZoom
        '
        resources.ApplyResources(Me.lblZoom, "lblZoom")
        Me.lblZoom.BackColor = System.Drawing.Color.Transparent
        Me.lblZoom.Name = "lblZoom"
        Me.ToolTip1.SetToolTip(Me.lblZoom, resources.GetString("lblZoom.ToolTip"))
        '
        'btnZoomMinus
        '
        resources.ApplyResources(Me.btnZoomMinus, "btnZoomMinus")
        Me.btnZoomMinus.BackColor = System.Drawing.Color.Transparent
        Me.btnZoomMinus.FlatAppearance.BorderSize = 0
        Me.btnZoomMinus.Name = "btnZoomMinus"
        Me.ToolTip1.SetToolTip(Me.btnZoomMinus, resources.GetString("btnZoomMinus.ToolTip"))
        Me.btnZoomMinus.UseVisualStyleBackColor = False
        '
        'btnZoomPlus
        '
        resources.ApplyResources(Me.btnZoomPlus, "btnZoomPlus")
        Me.btnZoomPlus.BackColor = System.Drawing.Color.Transparent
        Me.btnZoomPlus.FlatAppearance.BorderSize = 0
        Me.btnZoomPlus.Name = "btnZoomPlus"
        Me.ToolTip1.SetToolTip(Me.btnZoomPlus, resources.GetString("btnZoomPlus.ToolTip"))
        Me.btnZoomPlus.UseVisualStyleBackColor = False
        '
        'pbCAM
        '
        resources.ApplyResources(Me.pbCAM, "pbCAM")
        Me.pbCAM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbCAM.Name = "pbCAM"
        Me.pbCAM.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbCAM, resources.GetString("pbCAM.ToolTip"))
        '
        'panelCol
        '
        resources.ApplyResources(Me.panelCol, "panelCol")
        Me.panelCol.BackColor = System.Drawing.Color.Silver
        Me.panelCol.Name = "panelCol"
        Me.ToolTip1.SetToolTip(Me.panelCol, resources.GetString("panelCol.ToolTip"))
        '
        'panelRow
        '
        resources.ApplyResources(Me.panelRow, "panelRow")
        Me.panelRow.BackColor = System.Drawing.Color.Silver
        Me.panelRow.Name = "panelRow"
        Me.ToolTip1.SetToolTip(Me.panelRow, resources.GetString("panelRow.ToolTip"))
        '
        'panelCAM
        '
        resources.ApplyResources(Me.panelCAM, "panelCAM")
        Me.panelCAM.BackColor = System.Drawing.Color.Transparent
        Me.panelCAM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelCAM.Name = "panelCAM"
        Me.ToolTip1.SetToolTip(Me.panelCAM, resources.GetString("panelCAM.ToolTip"))
        '
        'grpCAMResolution
        '
        resources.ApplyResources(Me.grpCAMResolution, "grpCAMResolution")
        Me.grpCAMResolution.Controls.Add(Me.radResolution2)
        Me.grpCAMResolution.Controls.Add(Me.radResolution1)
        Me.grpCAMResolution.Name = "grpCAMResolution"
        Me.grpCAMResolution.TabStop = False
        Me.ToolTip1.SetToolTip(Me.grpCAMResolution, resources.GetString("grpCAMResolution.ToolTip"))
        '
        'radResolution2
        '
        resources.ApplyResources(Me.radResolution2, "radResolution2")
        Me.radResolution2.CausesValidation = False
        Me.radResolution2.Name = "radResolution2"
        Me.ToolTip1.SetToolTip(Me.radResolution2, resources.GetString("radResolution2.ToolTip"))
        Me.radResolution2.UseVisualStyleBackColor = True
        '
        'radResolution1
        '
        resources.ApplyResources(Me.radResolution1, "radResolution1")
        Me.radResolution1.Checked = True
        Me.radResolution1.Name = "radResolution1"
        Me.radResolution1.TabStop = True
        Me.ToolTip1.SetToolTip(Me.radResolution1, resources.GetString("radResolution1.ToolTip"))
        Me.radResolution1.UseVisualStyleBackColor = True
        '
        'led_Connection
        '
        resources.ApplyResources(Me.led_Connection, "led_Connection")
        Me.led_Connection.Image = My.Resources.Resources.Led_GREEN_OFF
        Me.led_Connection.Name = "led_Connection"
        Me.led_Connection.TabStop = False
        Me.ToolTip1.SetToolTip(Me.led_Connection, resources.GetString("led_Connection.ToolTip"))
        '
        'StatusStrip1
        '
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgressBar1, Me.ToolStripStatusLabel1, Me.StatusLabel1})
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.SizingGrip = False
        Me.ToolTip1.SetToolTip(Me.StatusStrip1, resources.GetString("StatusStrip1.ToolTip"))
        '
        'ProgressBar1
        '
        resources.ApplyResources(Me.ProgressBar1, "ProgressBar1")
        Me.ProgressBar1.Name = "ProgressBar1"
        '
        'ToolStripStatusLabel1
        '
        resources.ApplyResources(Me.ToolStripStatusLabel1, "ToolStripStatusLabel1")
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        '
        'StatusLabel1
        '
        resources.ApplyResources(Me.StatusLabel1, "StatusLabel1")
        Me.StatusLabel1.BackColor = System.Drawing.Color.Transparent
        Me.StatusLabel1.Name = "StatusLabel1"
        Me.StatusLabel1.Spring = True
        '
        'MenuStrip1
        '
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem1, Me.LanguageToolStripMenuItem, Me.ModificaToolStripMenuItem, Me.StrumentiToolStripMenuItem, Me.ToolStripMenuItem})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.ToolTip1.SetToolTip(Me.MenuStrip1, resources.GetString("MenuStrip1.ToolTip"))
        '
        'FileToolStripMenuItem1
        '
        resources.ApplyResources(Me.FileToolStripMenuItem1, "FileToolStripMenuItem1")
        Me.FileToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuovoToolStripMenuItem, Me.ApriToolStripMenuItem, Me.toolStripSeparator7, Me.SalvaToolStripMenuItem, Me.SalvaconnomeToolStripMenuItem, Me.toolStripSeparator8, Me.EsciToolStripMenuItem})
        Me.FileToolStripMenuItem1.Name = "FileToolStripMenuItem1"
        '
        'NuovoToolStripMenuItem
        '
        resources.ApplyResources(Me.NuovoToolStripMenuItem, "NuovoToolStripMenuItem")
        Me.NuovoToolStripMenuItem.Name = "NuovoToolStripMenuItem"
        '
        'ApriToolStripMenuItem
        '
        resources.ApplyResources(Me.ApriToolStripMenuItem, "ApriToolStripMenuItem")
        Me.ApriToolStripMenuItem.Name = "ApriToolStripMenuItem"
        '
        'toolStripSeparator7
        '
        resources.ApplyResources(Me.toolStripSeparator7, "toolStripSeparator7")
        Me.toolStripSeparator7.Name = "toolStripSeparator7"
        '
        'SalvaToolStripMenuItem
        '
        resources.ApplyResources(Me.SalvaToolStripMenuItem, "SalvaToolStripMenuItem")
        Me.SalvaToolStripMenuItem.Name = "SalvaToolStripMenuItem"
        '
        'SalvaconnomeToolStripMenuItem
        '
        resources.ApplyResources(Me.SalvaconnomeToolStripMenuItem, "SalvaconnomeToolStripMenuItem")
        Me.SalvaconnomeToolStripMenuItem.Name = "SalvaconnomeToolStripMenuItem"
        '
        'toolStripSeparator8
        '
        resources.ApplyResources(Me.toolStripSeparator8, "toolStripSeparator8")
        Me.toolStripSeparator8.Name = "toolStripSeparator8"
        '
        'EsciToolStripMenuItem
        '
        resources.ApplyResources(Me.EsciToolStripMenuItem, "EsciToolStripMenuItem")
        Me.EsciToolStripMenuItem.Name = "EsciToolStripMenuItem"
        '
        'LanguageToolStripMenuItem
        '
        resources.ApplyResources(Me.LanguageToolStripMenuItem, "LanguageToolStripMenuItem")
        Me.LanguageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnglishToolStripMenuItem, Me.ItalianoToolStripMenuItem, Me.DeutschToolStripMenuItem, Me.EspañolToolStripMenuItem})
        Me.LanguageToolStripMenuItem.Name = "LanguageToolStripMenuItem"
        '
        'EnglishToolStripMenuItem
        '
        resources.ApplyResources(Me.EnglishToolStripMenuItem, "EnglishToolStripMenuItem")
        Me.EnglishToolStripMenuItem.Checked = True
        Me.EnglishToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EnglishToolStripMenuItem.Image = My.Resources.Resources.flag_en
        Me.EnglishToolStripMenuItem.Name = "EnglishToolStripMenuItem"
        '
        'ItalianoToolStripMenuItem
        '
        resources.ApplyResources(Me.ItalianoToolStripMenuItem, "ItalianoToolStripMenuItem")
        Me.ItalianoToolStripMenuItem.Image = My.Resources.Resources.flag_it
        Me.ItalianoToolStripMenuItem.Name = "ItalianoToolStripMenuItem"
        '
        'DeutschToolStripMenuItem
        '
        resources.ApplyResources(Me.DeutschToolStripMenuItem, "DeutschToolStripMenuItem")
        Me.DeutschToolStripMenuItem.Image = My.Resources.Resources.flag_de
        Me.DeutschToolStripMenuItem.Name = "DeutschToolStripMenuItem"
        '
        'EspañolToolStripMenuItem
        '
        resources.ApplyResources(Me.EspañolToolStripMenuItem, "EspañolToolStripMenuItem")
        Me.EspañolToolStripMenuItem.Image = My.Resources.Resources.flag_es
        Me.EspañolToolStripMenuItem.Name = "EspañolToolStripMenuItem"
        '
        'ModificaToolStripMenuItem
        '
        resources.ApplyResources(Me.ModificaToolStripMenuItem, "ModificaToolStripMenuItem")
        Me.ModificaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnnullaToolStripMenuItem, Me.RipristinaToolStripMenuItem, Me.toolStripSeparator12, Me.TagliaToolStripMenuItem, Me.CopiaToolStripMenuItem, Me.IncollaToolStripMenuItem, Me.toolStripSeparator13, Me.SelezionatuttoToolStripMenuItem})
        Me.ModificaToolStripMenuItem.Name = "ModificaToolStripMenuItem"
        '
        'AnnullaToolStripMenuItem
        '
        resources.ApplyResources(Me.AnnullaToolStripMenuItem, "AnnullaToolStripMenuItem")
        Me.AnnullaToolStripMenuItem.Name = "AnnullaToolStripMenuItem"
        '
        'RipristinaToolStripMenuItem
        '
        resources.ApplyResources(Me.RipristinaToolStripMenuItem, "RipristinaToolStripMenuItem")
        Me.RipristinaToolStripMenuItem.Name = "RipristinaToolStripMenuItem"
        '
        'toolStripSeparator12
        '
        resources.ApplyResources(Me.toolStripSeparator12, "toolStripSeparator12")
        Me.toolStripSeparator12.Name = "toolStripSeparator12"
        '
        'TagliaToolStripMenuItem
        '
        resources.ApplyResources(Me.TagliaToolStripMenuItem, "TagliaToolStripMenuItem")
        Me.TagliaToolStripMenuItem.Name = "TagliaToolStripMenuItem"
        '
        'CopiaToolStripMenuItem
        '
        resources.ApplyResources(Me.CopiaToolStripMenuItem, "CopiaToolStripMenuItem")
        Me.CopiaToolStripMenuItem.Name = "CopiaToolStripMenuItem"
        '
        'IncollaToolStripMenuItem
        '
        resources.ApplyResources(Me.IncollaToolStripMenuItem, "IncollaToolStripMenuItem")
        Me.IncollaToolStripMenuItem.Name = "IncollaToolStripMenuItem"
        '
        'toolStripSeparator13
        '
        resources.ApplyResources(Me.toolStripSeparator13, "toolStripSeparator13")
        Me.toolStripSeparator13.Name = "toolStripSeparator13"
        '
        'SelezionatuttoToolStripMenuItem
        '
        resources.ApplyResources(Me.SelezionatuttoToolStripMenuItem, "SelezionatuttoToolStripMenuItem")
        Me.SelezionatuttoToolStripMenuItem.Name = "SelezionatuttoToolStripMenuItem"
        '
        'StrumentiToolStripMenuItem
        '
        resources.ApplyResources(Me.StrumentiToolStripMenuItem, "StrumentiToolStripMenuItem")
        Me.StrumentiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResolutionModeToolStripMenuItem})
        Me.StrumentiToolStripMenuItem.Name = "StrumentiToolStripMenuItem"
        '
        'ResolutionModeToolStripMenuItem
        '
        resources.ApplyResources(Me.ResolutionModeToolStripMenuItem, "ResolutionModeToolStripMenuItem")
        Me.ResolutionModeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenu025g, Me.ToolStripMenu8192})
        Me.ResolutionModeToolStripMenuItem.Name = "ResolutionModeToolStripMenuItem"
        '
        'ToolStripMenu025g
        '
        resources.ApplyResources(Me.ToolStripMenu025g, "ToolStripMenu025g")
        Me.ToolStripMenu025g.Name = "ToolStripMenu025g"
        '
        'ToolStripMenu8192
        '
        resources.ApplyResources(Me.ToolStripMenu8192, "ToolStripMenu8192")
        Me.ToolStripMenu8192.Checked = True
        Me.ToolStripMenu8192.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenu8192.Name = "ToolStripMenu8192"
        '
        'ToolStripMenuItem
        '
        resources.ApplyResources(Me.ToolStripMenuItem, "ToolStripMenuItem")
        Me.ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SommarioToolStripMenuItem, Me.IndiceToolStripMenuItem, Me.CercaToolStripMenuItem, Me.toolStripSeparator5, Me.InformazionisuToolStripMenuItem})
        Me.ToolStripMenuItem.Name = "ToolStripMenuItem"
        '
        'SommarioToolStripMenuItem
        '
        resources.ApplyResources(Me.SommarioToolStripMenuItem, "SommarioToolStripMenuItem")
        Me.SommarioToolStripMenuItem.Name = "SommarioToolStripMenuItem"
        '
        'IndiceToolStripMenuItem
        '
        resources.ApplyResources(Me.IndiceToolStripMenuItem, "IndiceToolStripMenuItem")
        Me.IndiceToolStripMenuItem.Name = "IndiceToolStripMenuItem"
        '
        'CercaToolStripMenuItem
        '
        resources.ApplyResources(Me.CercaToolStripMenuItem, "CercaToolStripMenuItem")
        Me.CercaToolStripMenuItem.Name = "CercaToolStripMenuItem"
        '
        'toolStripSeparator5
        '
        resources.ApplyResources(Me.toolStripSeparator5, "toolStripSeparator5")
        Me.toolStripSeparator5.Name = "toolStripSeparator5"
        '
        'InformazionisuToolStripMenuItem
        '
        resources.ApplyResources(Me.InformazionisuToolStripMenuItem, "InformazionisuToolStripMenuItem")
        Me.InformazionisuToolStripMenuItem.Name = "InformazionisuToolStripMenuItem"
        '
        'ToolStrip1
        '
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuovoToolStripButton, Me.ApriToolStripButton, Me.SalvaToolStripButton, Me.StampaToolStripButton, Me.toolStripSeparator10, Me.TagliaToolStripButton, Me.CopiaToolStripButton, Me.IncollaToolStripButton})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolTip1.SetToolTip(Me.ToolStrip1, resources.GetString("ToolStrip1.ToolTip"))
        '
        'NuovoToolStripButton
        '
        resources.ApplyResources(Me.NuovoToolStripButton, "NuovoToolStripButton")
        Me.NuovoToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NuovoToolStripButton.Name = "NuovoToolStripButton"
        '
        'ApriToolStripButton
        '
        resources.ApplyResources(Me.ApriToolStripButton, "ApriToolStripButton")
        Me.ApriToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ApriToolStripButton.Name = "ApriToolStripButton"
        '
        'SalvaToolStripButton
        '
        resources.ApplyResources(Me.SalvaToolStripButton, "SalvaToolStripButton")
        Me.SalvaToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SalvaToolStripButton.Name = "SalvaToolStripButton"
        '
        'StampaToolStripButton
        '
        resources.ApplyResources(Me.StampaToolStripButton, "StampaToolStripButton")
        Me.StampaToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.StampaToolStripButton.Name = "StampaToolStripButton"
        '
        'toolStripSeparator10
        '
        resources.ApplyResources(Me.toolStripSeparator10, "toolStripSeparator10")
        Me.toolStripSeparator10.Name = "toolStripSeparator10"
        '
        'TagliaToolStripButton
        '
        resources.ApplyResources(Me.TagliaToolStripButton, "TagliaToolStripButton")
        Me.TagliaToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TagliaToolStripButton.Name = "TagliaToolStripButton"
        '
        'CopiaToolStripButton
        '
        resources.ApplyResources(Me.CopiaToolStripButton, "CopiaToolStripButton")
        Me.CopiaToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CopiaToolStripButton.Name = "CopiaToolStripButton"
        '
        'IncollaToolStripButton
        '
        resources.ApplyResources(Me.IncollaToolStripButton, "IncollaToolStripButton")
        Me.IncollaToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.IncollaToolStripButton.Name = "IncollaToolStripButton"
        '
        'Panel_Base
        '
        resources.ApplyResources(Me.Panel_Base, "Panel_Base")
        Me.Panel_Base.Controls.Add(Me.ckTips)
        Me.Panel_Base.Controls.Add(Me.led_Connection)
        Me.Panel_Base.Controls.Add(Me.btnRead)
        Me.Panel_Base.Controls.Add(Me.PictureBox2)
        Me.Panel_Base.Controls.Add(Me.btnWrite)
        Me.Panel_Base.Controls.Add(Me.btnConnect)
        Me.Panel_Base.Controls.Add(Me.PictureBox1)
        Me.Panel_Base.Name = "Panel_Base"
        Me.ToolTip1.SetToolTip(Me.Panel_Base, resources.GetString("Panel_Base.ToolTip"))
        '
        'ckTips
        '
        resources.ApplyResources(Me.ckTips, "ckTips")
        Me.ckTips.BackColor = System.Drawing.Color.Transparent
        Me.ckTips.Checked = True
        Me.ckTips.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckTips.Name = "ckTips"
        Me.ToolTip1.SetToolTip(Me.ckTips, resources.GetString("ckTips.ToolTip"))
        Me.ckTips.UseVisualStyleBackColor = False
        '
        'btnRead
        '
        resources.ApplyResources(Me.btnRead, "btnRead")
        Me.btnRead.Name = "btnRead"
        Me.ToolTip1.SetToolTip(Me.btnRead, resources.GetString("btnRead.ToolTip"))
        Me.btnRead.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Image = My.Resources.Resources.xPulse
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox2, resources.GetString("PictureBox2.ToolTip"))
        '
        'btnWrite
        '
        resources.ApplyResources(Me.btnWrite, "btnWrite")
        Me.btnWrite.Name = "btnWrite"
        Me.ToolTip1.SetToolTip(Me.btnWrite, resources.GetString("btnWrite.ToolTip"))
        Me.btnWrite.UseVisualStyleBackColor = True
        '
        'btnConnect
        '
        resources.ApplyResources(Me.btnConnect, "btnConnect")
        Me.btnConnect.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnConnect.Name = "btnConnect"
        Me.ToolTip1.SetToolTip(Me.btnConnect, resources.GetString("btnConnect.ToolTip"))
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Image = My.Resources.Resources.Welvemex_Group
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, resources.GetString("PictureBox1.ToolTip"))
        '
        'ctxtCol
        '
        resources.ApplyResources(Me.ctxtCol, "ctxtCol")
        Me.ctxtCol.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxtCAM_WAYRename, Me.ToolStripSeparator1, Me.ctxtCAM_WAYClear, Me.ctxtCAM_WAYSet, Me.ctxtCAM_WAYToggle, Me.ToolStripSeparator2, Me.ctxtCAM_WAYShift, Me.ToolStripSeparator3, Me.ctxtCAM_WAYCopy, Me.ctxtCAM_WAYCut, Me.ctxtCAM_WAYPaste})
        Me.ctxtCol.Name = "ContextMenuStrip1"
        Me.ToolTip1.SetToolTip(Me.ctxtCol, resources.GetString("ctxtCol.ToolTip"))
        '
        'ctxtCAM_WAYRename
        '
        resources.ApplyResources(Me.ctxtCAM_WAYRename, "ctxtCAM_WAYRename")
        Me.ctxtCAM_WAYRename.Name = "ctxtCAM_WAYRename"
        '
        'ToolStripSeparator1
        '
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'ctxtCAM_WAYClear
        '
        resources.ApplyResources(Me.ctxtCAM_WAYClear, "ctxtCAM_WAYClear")
        Me.ctxtCAM_WAYClear.Name = "ctxtCAM_WAYClear"
        '
        'ctxtCAM_WAYSet
        '
        resources.ApplyResources(Me.ctxtCAM_WAYSet, "ctxtCAM_WAYSet")
        Me.ctxtCAM_WAYSet.Name = "ctxtCAM_WAYSet"
        '
        'ctxtCAM_WAYToggle
        '
        resources.ApplyResources(Me.ctxtCAM_WAYToggle, "ctxtCAM_WAYToggle")
        Me.ctxtCAM_WAYToggle.Name = "ctxtCAM_WAYToggle"
        '
        'ToolStripSeparator2
        '
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'ctxtCAM_WAYShift
        '
        resources.ApplyResources(Me.ctxtCAM_WAYShift, "ctxtCAM_WAYShift")
        Me.ctxtCAM_WAYShift.Name = "ctxtCAM_WAYShift"
        '
        'ToolStripSeparator3
        '
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'ctxtCAM_WAYCopy
        '
        resources.ApplyResources(Me.ctxtCAM_WAYCopy, "ctxtCAM_WAYCopy")
        Me.ctxtCAM_WAYCopy.Name = "ctxtCAM_WAYCopy"
        '
        'ctxtCAM_WAYCut
        '
        resources.ApplyResources(Me.ctxtCAM_WAYCut, "ctxtCAM_WAYCut")
        Me.ctxtCAM_WAYCut.Name = "ctxtCAM_WAYCut"
        '
        'ctxtCAM_WAYPaste
        '
        resources.ApplyResources(Me.ctxtCAM_WAYPaste, "ctxtCAM_WAYPaste")
        Me.ctxtCAM_WAYPaste.Name = "ctxtCAM_WAYPaste"
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.grpWAYEdit)
        Me.Panel1.Controls.Add(Me.grpFunctionIncremental)
        Me.Panel1.Controls.Add(Me.grpCELLClickMode)
        Me.Panel1.Controls.Add(Me.grpCAMView)
        Me.Panel1.Controls.Add(Me.grpCAMResolution)
        Me.Panel1.Name = "Panel1"
        Me.ToolTip1.SetToolTip(Me.Panel1, resources.GetString("Panel1.ToolTip"))
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.btnPWD_Read)
        Me.GroupBox1.Controls.Add(Me.btnPWD_Write)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.txtPWD)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox1, resources.GetString("GroupBox1.ToolTip"))
        '
        'btnPWD_Read
        '
        resources.ApplyResources(Me.btnPWD_Read, "btnPWD_Read")
        Me.btnPWD_Read.Name = "btnPWD_Read"
        Me.ToolTip1.SetToolTip(Me.btnPWD_Read, resources.GetString("btnPWD_Read.ToolTip"))
        Me.btnPWD_Read.UseVisualStyleBackColor = True
        '
        'btnPWD_Write
        '
        resources.ApplyResources(Me.btnPWD_Write, "btnPWD_Write")
        Me.btnPWD_Write.Name = "btnPWD_Write"
        Me.ToolTip1.SetToolTip(Me.btnPWD_Write, resources.GetString("btnPWD_Write.ToolTip"))
        Me.btnPWD_Write.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        Me.ToolTip1.SetToolTip(Me.TextBox1, resources.GetString("TextBox1.ToolTip"))
        '
        'txtPWD
        '
        resources.ApplyResources(Me.txtPWD, "txtPWD")
        Me.txtPWD.Name = "txtPWD"
        Me.ToolTip1.SetToolTip(Me.txtPWD, resources.GetString("txtPWD.ToolTip"))
        '
        'grpWAYEdit
        '
        resources.ApplyResources(Me.grpWAYEdit, "grpWAYEdit")
        Me.grpWAYEdit.Controls.Add(Me.btnWAYShift)
        Me.grpWAYEdit.Controls.Add(Me.btnWAYToggle)
        Me.grpWAYEdit.Controls.Add(Me.btnWAYSet)
        Me.grpWAYEdit.Controls.Add(Me.btnWAYClear)
        Me.grpWAYEdit.Name = "grpWAYEdit"
        Me.grpWAYEdit.TabStop = False
        Me.ToolTip1.SetToolTip(Me.grpWAYEdit, resources.GetString("grpWAYEdit.ToolTip"))
        '
        'btnWAYShift
        '
        resources.ApplyResources(Me.btnWAYShift, "btnWAYShift")
        Me.btnWAYShift.Image = My.Resources.Resources.WAY_Shift
        Me.btnWAYShift.Name = "btnWAYShift"
        Me.ToolTip1.SetToolTip(Me.btnWAYShift, resources.GetString("btnWAYShift.ToolTip"))
        Me.btnWAYShift.UseVisualStyleBackColor = True
        '
        'btnWAYToggle
        '
        resources.ApplyResources(Me.btnWAYToggle, "btnWAYToggle")
        Me.btnWAYToggle.Image = My.Resources.Resources.WAY_Negate
        Me.btnWAYToggle.Name = "btnWAYToggle"
        Me.ToolTip1.SetToolTip(Me.btnWAYToggle, resources.GetString("btnWAYToggle.ToolTip"))
        Me.btnWAYToggle.UseVisualStyleBackColor = True
        '
        'btnWAYSet
        '
        resources.ApplyResources(Me.btnWAYSet, "btnWAYSet")
        Me.btnWAYSet.Image = My.Resources.Resources.WAY_Set1
        Me.btnWAYSet.Name = "btnWAYSet"
        Me.ToolTip1.SetToolTip(Me.btnWAYSet, resources.GetString("btnWAYSet.ToolTip"))
        Me.btnWAYSet.UseVisualStyleBackColor = True
        '
        'btnWAYClear
        '
        resources.ApplyResources(Me.btnWAYClear, "btnWAYClear")
        Me.btnWAYClear.Image = My.Resources.Resources.WAY_Set0
        Me.btnWAYClear.Name = "btnWAYClear"
        Me.ToolTip1.SetToolTip(Me.btnWAYClear, resources.GetString("btnWAYClear.ToolTip"))
        Me.btnWAYClear.UseVisualStyleBackColor = True
        '
        'grpFunctionIncremental
        '
        resources.ApplyResources(Me.grpFunctionIncremental, "grpFunctionIncremental")
        Me.grpFunctionIncremental.Controls.Add(Me.btnENC_CUSTOM)
        Me.grpFunctionIncremental.Controls.Add(Me.btnENC_HALL)
        Me.grpFunctionIncremental.Controls.Add(Me.btnENC_ABS)
        Me.grpFunctionIncremental.Controls.Add(Me.btnENC_INC)
        Me.grpFunctionIncremental.Name = "grpFunctionIncremental"
        Me.grpFunctionIncremental.TabStop = False
        Me.ToolTip1.SetToolTip(Me.grpFunctionIncremental, resources.GetString("grpFunctionIncremental.ToolTip"))
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        resources.ApplyResources(Me.ImageList1, "ImageList1")
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'SaveFileDialog1
        '
        resources.ApplyResources(Me.SaveFileDialog1, "SaveFileDialog1")
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "xpl"
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        resources.ApplyResources(Me.OpenFileDialog1, "OpenFileDialog1")
        '
        'frmCAM
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel_Base)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "frmCAM"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.grpCELLClickMode.ResumeLayout(False)
        Me.grpCELLClickMode.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCAMView.ResumeLayout(False)
        CType(Me.pbZoomToView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbZoomDimensione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbZoomEti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCAM_Etichette, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCAM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCAMResolution.ResumeLayout(False)
        Me.grpCAMResolution.PerformLayout()
        CType(Me.led_Connection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel_Base.ResumeLayout(False)
        Me.Panel_Base.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxtCol.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpWAYEdit.ResumeLayout(False)
        Me.grpFunctionIncremental.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
