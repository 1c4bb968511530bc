Partial Class frmGenerate
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGenerate))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Tools = New System.Windows.Forms.ToolStripDropDownButton
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenLogFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EncryptTextUtilityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripDropDownButton
        Me.mnuItemShowHelpTips = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.RegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PurchaseSerialKeyMakerOnlineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CheckForUpdatesOnlineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.tsbtnOrderNow = New System.Windows.Forms.ToolStripButton
        Me.sbMain = New System.Windows.Forms.StatusStrip
        Me.sbMainStatusLable = New System.Windows.Forms.ToolStripStatusLabel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblHelp_PrivateKey = New System.Windows.Forms.Label
        Me.txtPrivateKey = New System.Windows.Forms.TextBox
        Me.chkTogglePasswordText = New System.Windows.Forms.CheckBox
        Me.btnShowCode = New System.Windows.Forms.Button
        Me.btnGenerate = New System.Windows.Forms.Button
        Me.optLimited = New System.Windows.Forms.RadioButton
        Me.lblNrKeys = New System.Windows.Forms.Label
        Me.lblnumberOfKeysLabel = New System.Windows.Forms.Label
        Me.lblNumMaximum = New System.Windows.Forms.Label
        Me.numKeys = New System.Windows.Forms.NumericUpDown
        Me.numMaximum = New System.Windows.Forms.NumericUpDown
        Me.optUnlimited = New System.Windows.Forms.RadioButton
        Me.lblNumHelp = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblHelp_VaidateKey = New System.Windows.Forms.Label
        Me.OK_Button = New System.Windows.Forms.Button
        Me.btnValidate = New System.Windows.Forms.Button
        Me.btnCopy = New System.Windows.Forms.Button
        Me.txtValidate = New System.Windows.Forms.TextBox
        Me.ContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.About = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.tpMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.tabMain = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.dtePicker = New System.Windows.Forms.DateTimePicker
        Me.optLimited_DatePicker = New System.Windows.Forms.RadioButton
        Me.lblHelp_UnlimitedKey = New System.Windows.Forms.Label
        Me.lblHelp_NrDays = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.pnlSubComponents = New System.Windows.Forms.Panel
        Me.lnkNone = New System.Windows.Forms.LinkLabel
        Me.chkFeature1 = New System.Windows.Forms.CheckBox
        Me.lnkAll = New System.Windows.Forms.LinkLabel
        Me.chkFeature2 = New System.Windows.Forms.CheckBox
        Me.chkFeature5 = New System.Windows.Forms.CheckBox
        Me.chkFeature3 = New System.Windows.Forms.CheckBox
        Me.chkFeature4 = New System.Windows.Forms.CheckBox
        Me.lblHelp_UnlockSubComponents = New System.Windows.Forms.Label
        Me.chkEnableUnlockComponents = New System.Windows.Forms.CheckBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.pnlLockToMachine = New System.Windows.Forms.Panel
        Me.lblMachineKeyHelp = New System.Windows.Forms.Label
        Me.chkFreeformText = New System.Windows.Forms.CheckBox
        Me.chkMachineKey = New System.Windows.Forms.CheckBox
        Me.lblHelp_CustomersName = New System.Windows.Forms.Label
        Me.txtMachineKey = New System.Windows.Forms.TextBox
        Me.lblHelp_GeneratedMachineCode = New System.Windows.Forms.Label
        Me.txtFreeformText = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblExpired = New System.Windows.Forms.Label
        Me.btnRegister = New System.Windows.Forms.Button
        Me.btnPurchase = New System.Windows.Forms.Button
        Me.lblProfFeaturesHelp = New System.Windows.Forms.Label
        Me.tabHidden = New System.Windows.Forms.TabControl
        Me.tmrDemo = New System.Windows.Forms.Timer(Me.components)
        Me.tmrShowDemo = New System.Windows.Forms.Timer(Me.components)
        Me.tmrCheckClipboard = New System.Windows.Forms.Timer(Me.components)
        Me.btnLicenseWrapper = New System.Windows.Forms.Button
        Me.GenerateWebConfigAppSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1.SuspendLayout()
        Me.sbMain.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.numKeys, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMaximum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.ContextMenu.SuspendLayout()
        Me.tabMain.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.pnlSubComponents.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.pnlLockToMachine.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripDropDownButton1, Me.Tools, Me.ToolStripButton1, Me.ToolStripLabel1, Me.tsbtnOrderNow})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(403, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem7, Me.ExitToolStripMenuItem})
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(38, 22)
        Me.ToolStripDropDownButton1.Text = "&File"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Image = My.Resources.Resources.folder_app
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(161, 22)
        Me.ToolStripMenuItem7.Text = "License Wrapper"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = My.Resources.Resources._exit
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.ExitToolStripMenuItem.Text = "&Exit"
        '
        'Tools
        '
        Me.Tools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem4, Me.ToolStripSeparator3, Me.ToolStripMenuItem3, Me.OpenLogFileToolStripMenuItem, Me.EncryptTextUtilityToolStripMenuItem, Me.GenerateWebConfigAppSettingsToolStripMenuItem})
        Me.Tools.Name = "Tools"
        Me.Tools.Size = New System.Drawing.Size(49, 22)
        Me.Tools.Text = "&Tools"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Image = My.Resources.Resources.doc_edit
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(252, 22)
        Me.ToolStripMenuItem4.Text = "Open Last &Exported File"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(249, 6)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Image = My.Resources.Resources.folder_app
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(252, 22)
        Me.ToolStripMenuItem3.Text = "Open &Log Folder"
        '
        'OpenLogFileToolStripMenuItem
        '
        Me.OpenLogFileToolStripMenuItem.Image = My.Resources.Resources.doc_app
        Me.OpenLogFileToolStripMenuItem.Name = "OpenLogFileToolStripMenuItem"
        Me.OpenLogFileToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.OpenLogFileToolStripMenuItem.Text = "&Open Log File"
        '
        'EncryptTextUtilityToolStripMenuItem
        '
        Me.EncryptTextUtilityToolStripMenuItem.Image = My.Resources.Resources.triang_green
        Me.EncryptTextUtilityToolStripMenuItem.Name = "EncryptTextUtilityToolStripMenuItem"
        Me.EncryptTextUtilityToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.EncryptTextUtilityToolStripMenuItem.Text = "Encrypt Text Utility"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuItemShowHelpTips, Me.ToolStripSeparator7, Me.RegisterToolStripMenuItem, Me.PurchaseSerialKeyMakerOnlineToolStripMenuItem, Me.CheckForUpdatesOnlineToolStripMenuItem, Me.ToolStripSeparator1, Me.AboutToolStripMenuItem})
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(45, 22)
        Me.ToolStripButton1.Text = "&Help"
        '
        'mnuItemShowHelpTips
        '
        Me.mnuItemShowHelpTips.Checked = True
        Me.mnuItemShowHelpTips.CheckOnClick = True
        Me.mnuItemShowHelpTips.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuItemShowHelpTips.Name = "mnuItemShowHelpTips"
        Me.mnuItemShowHelpTips.Size = New System.Drawing.Size(257, 22)
        Me.mnuItemShowHelpTips.Text = "Show Help Tips"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(254, 6)
        '
        'RegisterToolStripMenuItem
        '
        Me.RegisterToolStripMenuItem.Image = My.Resources.Resources.key
        Me.RegisterToolStripMenuItem.Name = "RegisterToolStripMenuItem"
        Me.RegisterToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.RegisterToolStripMenuItem.Text = "&Registration Key"
        '
        'PurchaseSerialKeyMakerOnlineToolStripMenuItem
        '
        Me.PurchaseSerialKeyMakerOnlineToolStripMenuItem.Image = My.Resources.Resources.dollar
        Me.PurchaseSerialKeyMakerOnlineToolStripMenuItem.Name = "PurchaseSerialKeyMakerOnlineToolStripMenuItem"
        Me.PurchaseSerialKeyMakerOnlineToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.PurchaseSerialKeyMakerOnlineToolStripMenuItem.Text = "&Purchase Serial Key Maker (Online)"
        '
        'CheckForUpdatesOnlineToolStripMenuItem
        '
        Me.CheckForUpdatesOnlineToolStripMenuItem.Image = My.Resources.Resources.web_search
        Me.CheckForUpdatesOnlineToolStripMenuItem.Name = "CheckForUpdatesOnlineToolStripMenuItem"
        Me.CheckForUpdatesOnlineToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.CheckForUpdatesOnlineToolStripMenuItem.Text = "&Check for Updates (Online)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(254, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = My.Resources.Resources.info
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(25, 22)
        Me.ToolStripLabel1.Text = "      "
        '
        'tsbtnOrderNow
        '
        Me.tsbtnOrderNow.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbtnOrderNow.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbtnOrderNow.ForeColor = System.Drawing.Color.Black
        Me.tsbtnOrderNow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnOrderNow.Name = "tsbtnOrderNow"
        Me.tsbtnOrderNow.Size = New System.Drawing.Size(232, 17)
        Me.tsbtnOrderNow.Text = "Click Here: Order Serial Key Maker Now!"
        '
        'sbMain
        '
        Me.sbMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sbMainStatusLable})
        Me.sbMain.Location = New System.Drawing.Point(0, 463)
        Me.sbMain.Name = "sbMain"
        Me.sbMain.Size = New System.Drawing.Size(403, 22)
        Me.sbMain.SizingGrip = False
        Me.sbMain.TabIndex = 1
        Me.sbMain.Text = "StatusStrip1"
        '
        'sbMainStatusLable
        '
        Me.sbMainStatusLable.Name = "sbMainStatusLable"
        Me.sbMainStatusLable.Size = New System.Drawing.Size(0, 17)
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.lblHelp_PrivateKey)
        Me.GroupBox1.Controls.Add(Me.txtPrivateKey)
        Me.GroupBox1.Controls.Add(Me.chkTogglePasswordText)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 28)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(386, 53)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Your Private Key"
        '
        'lblHelp_PrivateKey
        '
        Me.lblHelp_PrivateKey.AutoSize = True
        Me.lblHelp_PrivateKey.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp_PrivateKey.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblHelp_PrivateKey.Location = New System.Drawing.Point(117, 0)
        Me.lblHelp_PrivateKey.Name = "lblHelp_PrivateKey"
        Me.lblHelp_PrivateKey.Size = New System.Drawing.Size(14, 14)
        Me.lblHelp_PrivateKey.TabIndex = 7
        Me.lblHelp_PrivateKey.Text = "?"
        '
        'txtPrivateKey
        '
        Me.txtPrivateKey.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPrivateKey.Location = New System.Drawing.Point(7, 22)
        Me.txtPrivateKey.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPrivateKey.MaxLength = 25
        Me.txtPrivateKey.Name = "txtPrivateKey"
        Me.txtPrivateKey.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPrivateKey.Size = New System.Drawing.Size(372, 22)
        Me.txtPrivateKey.TabIndex = 0
        '
        'chkTogglePasswordText
        '
        Me.chkTogglePasswordText.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkTogglePasswordText.AutoSize = True
        Me.chkTogglePasswordText.BackColor = System.Drawing.Color.Transparent
        Me.chkTogglePasswordText.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTogglePasswordText.Location = New System.Drawing.Point(251, -1)
        Me.chkTogglePasswordText.Margin = New System.Windows.Forms.Padding(4)
        Me.chkTogglePasswordText.Name = "chkTogglePasswordText"
        Me.chkTogglePasswordText.Size = New System.Drawing.Size(129, 18)
        Me.chkTogglePasswordText.TabIndex = 1
        Me.chkTogglePasswordText.Text = "View Characters"
        Me.chkTogglePasswordText.UseVisualStyleBackColor = False
        '
        'btnShowCode
        '
        Me.btnShowCode.Image = My.Resources.Resources.app
        Me.btnShowCode.Location = New System.Drawing.Point(134, 282)
        Me.btnShowCode.Name = "btnShowCode"
        Me.btnShowCode.Size = New System.Drawing.Size(124, 41)
        Me.btnShowCode.TabIndex = 8
        Me.btnShowCode.Text = "Show Me the Code!"
        Me.btnShowCode.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnShowCode.UseVisualStyleBackColor = True
        '
        'btnGenerate
        '
        Me.btnGenerate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGenerate.Image = My.Resources.Resources.options
        Me.btnGenerate.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGenerate.Location = New System.Drawing.Point(262, 282)
        Me.btnGenerate.Margin = New System.Windows.Forms.Padding(4)
        Me.btnGenerate.Name = "btnGenerate"
        Me.btnGenerate.Size = New System.Drawing.Size(129, 41)
        Me.btnGenerate.TabIndex = 20
        Me.btnGenerate.Text = "Generate Key"
        Me.btnGenerate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnGenerate.UseVisualStyleBackColor = True
        '
        'optLimited
        '
        Me.optLimited.AutoSize = True
        Me.optLimited.BackColor = System.Drawing.Color.Transparent
        Me.optLimited.Checked = True
        Me.optLimited.Location = New System.Drawing.Point(9, 10)
        Me.optLimited.Margin = New System.Windows.Forms.Padding(4)
        Me.optLimited.Name = "optLimited"
        Me.optLimited.Size = New System.Drawing.Size(97, 18)
        Me.optLimited.TabIndex = 3
        Me.optLimited.TabStop = True
        Me.optLimited.Text = "Limited Key"
        Me.optLimited.UseVisualStyleBackColor = False
        '
        'lblNrKeys
        '
        Me.lblNrKeys.AutoSize = True
        Me.lblNrKeys.BackColor = System.Drawing.Color.Transparent
        Me.lblNrKeys.Location = New System.Drawing.Point(13, 79)
        Me.lblNrKeys.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNrKeys.Name = "lblNrKeys"
        Me.lblNrKeys.Size = New System.Drawing.Size(119, 14)
        Me.lblNrKeys.TabIndex = 12
        Me.lblNrKeys.Text = "Bulk Keys Creator"
        '
        'lblnumberOfKeysLabel
        '
        Me.lblnumberOfKeysLabel.AutoSize = True
        Me.lblnumberOfKeysLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblnumberOfKeysLabel.Location = New System.Drawing.Point(91, 106)
        Me.lblnumberOfKeysLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblnumberOfKeysLabel.Name = "lblnumberOfKeysLabel"
        Me.lblnumberOfKeysLabel.Size = New System.Drawing.Size(40, 14)
        Me.lblnumberOfKeysLabel.TabIndex = 11
        Me.lblnumberOfKeysLabel.Text = "keys."
        '
        'lblNumMaximum
        '
        Me.lblNumMaximum.AutoSize = True
        Me.lblNumMaximum.BackColor = System.Drawing.Color.Transparent
        Me.lblNumMaximum.Enabled = False
        Me.lblNumMaximum.Location = New System.Drawing.Point(173, 15)
        Me.lblNumMaximum.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNumMaximum.Name = "lblNumMaximum"
        Me.lblNumMaximum.Size = New System.Drawing.Size(41, 14)
        Me.lblNumMaximum.TabIndex = 10
        Me.lblNumMaximum.Text = "days."
        '
        'numKeys
        '
        Me.numKeys.Enabled = False
        Me.numKeys.Location = New System.Drawing.Point(18, 99)
        Me.numKeys.Margin = New System.Windows.Forms.Padding(4)
        Me.numKeys.Maximum = New Decimal(New Integer() {mc_MaxNumberofKeys, 0, 0, 0})
        Me.numKeys.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numKeys.Name = "numKeys"
        Me.numKeys.Size = New System.Drawing.Size(65, 22)
        Me.numKeys.TabIndex = 5
        Me.numKeys.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numMaximum
        '
        Me.numMaximum.Enabled = False
        Me.numMaximum.Location = New System.Drawing.Point(106, 10)
        Me.numMaximum.Margin = New System.Windows.Forms.Padding(4)
        Me.numMaximum.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.numMaximum.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numMaximum.Name = "numMaximum"
        Me.numMaximum.Size = New System.Drawing.Size(65, 22)
        Me.numMaximum.TabIndex = 4
        Me.numMaximum.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'optUnlimited
        '
        Me.optUnlimited.AutoSize = True
        Me.optUnlimited.BackColor = System.Drawing.Color.Transparent
        Me.optUnlimited.Location = New System.Drawing.Point(243, 10)
        Me.optUnlimited.Margin = New System.Windows.Forms.Padding(4)
        Me.optUnlimited.Name = "optUnlimited"
        Me.optUnlimited.Size = New System.Drawing.Size(110, 18)
        Me.optUnlimited.TabIndex = 2
        Me.optUnlimited.Text = "Unlimited Key"
        Me.optUnlimited.UseVisualStyleBackColor = False
        '
        'lblNumHelp
        '
        Me.lblNumHelp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumHelp.ForeColor = System.Drawing.Color.Red
        Me.lblNumHelp.Location = New System.Drawing.Point(138, 75)
        Me.lblNumHelp.Name = "lblNumHelp"
        Me.lblNumHelp.Size = New System.Drawing.Size(214, 60)
        Me.lblNumHelp.TabIndex = 14
        Me.lblNumHelp.Text = "The ""Lock to Generated Machine Code"" option is enabled.  Multiple keys are not a" & _
            "llowed."
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.lblHelp_VaidateKey)
        Me.GroupBox3.Controls.Add(Me.OK_Button)
        Me.GroupBox3.Controls.Add(Me.btnValidate)
        Me.GroupBox3.Controls.Add(Me.btnCopy)
        Me.GroupBox3.Controls.Add(Me.txtValidate)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 328)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(385, 127)
        Me.GroupBox3.TabIndex = 22
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Validate Key"
        '
        'lblHelp_VaidateKey
        '
        Me.lblHelp_VaidateKey.AutoSize = True
        Me.lblHelp_VaidateKey.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp_VaidateKey.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblHelp_VaidateKey.Location = New System.Drawing.Point(91, 0)
        Me.lblHelp_VaidateKey.Name = "lblHelp_VaidateKey"
        Me.lblHelp_VaidateKey.Size = New System.Drawing.Size(14, 14)
        Me.lblHelp_VaidateKey.TabIndex = 8
        Me.lblHelp_VaidateKey.Text = "?"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OK_Button.Image = My.Resources.Resources._exit
        Me.OK_Button.Location = New System.Drawing.Point(153, 79)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(89, 41)
        Me.OK_Button.TabIndex = 30
        Me.OK_Button.Text = "&Close"
        Me.OK_Button.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'btnValidate
        '
        Me.btnValidate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnValidate.Enabled = False
        Me.btnValidate.Image = My.Resources.Resources.ok2
        Me.btnValidate.Location = New System.Drawing.Point(249, 79)
        Me.btnValidate.Margin = New System.Windows.Forms.Padding(4)
        Me.btnValidate.Name = "btnValidate"
        Me.btnValidate.Size = New System.Drawing.Size(129, 41)
        Me.btnValidate.TabIndex = 35
        Me.btnValidate.Text = "Validate Key"
        Me.btnValidate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnValidate.UseVisualStyleBackColor = True
        '
        'btnCopy
        '
        Me.btnCopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCopy.Enabled = False
        Me.btnCopy.Image = My.Resources.Resources.Pen1
        Me.btnCopy.Location = New System.Drawing.Point(346, 13)
        Me.btnCopy.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(32, 27)
        Me.btnCopy.TabIndex = 26
        Me.btnCopy.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'txtValidate
        '
        Me.txtValidate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtValidate.Location = New System.Drawing.Point(9, 16)
        Me.txtValidate.Margin = New System.Windows.Forms.Padding(4)
        Me.txtValidate.Multiline = True
        Me.txtValidate.Name = "txtValidate"
        Me.txtValidate.Size = New System.Drawing.Size(331, 55)
        Me.txtValidate.TabIndex = 25
        '
        'ContextMenu
        '
        Me.ContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem5, Me.ToolStripSeparator4, Me.ToolStripMenuItem2, Me.ToolStripMenuItem1, Me.About, Me.ToolStripSeparator2, Me.ToolStripMenuItem6, Me.ToolStripSeparator6, Me.ExitToolStripMenuItem1})
        Me.ContextMenu.Name = "ContextMenu"
        Me.ContextMenu.Size = New System.Drawing.Size(198, 154)
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Image = My.Resources.Resources.doc_edit
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(197, 22)
        Me.ToolStripMenuItem5.Text = "Open Last &Exported File"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(194, 6)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Image = My.Resources.Resources.folder_app
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(197, 22)
        Me.ToolStripMenuItem2.Text = "Open &Log Folder"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = My.Resources.Resources.doc_app
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(197, 22)
        Me.ToolStripMenuItem1.Text = "&Open Log File"
        '
        'About
        '
        Me.About.Image = My.Resources.Resources.info
        Me.About.Name = "About"
        Me.About.Size = New System.Drawing.Size(197, 22)
        Me.About.Text = "&About"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(194, 6)
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Image = My.Resources.Resources.triang_green
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(197, 22)
        Me.ToolStripMenuItem6.Text = "Encrypt Text Utility"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(194, 6)
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Image = My.Resources.Resources._exit
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(197, 22)
        Me.ExitToolStripMenuItem1.Text = "&Exit"
        '
        'tabMain
        '
        Me.tabMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabMain.Controls.Add(Me.TabPage1)
        Me.tabMain.Controls.Add(Me.TabPage2)
        Me.tabMain.Controls.Add(Me.TabPage3)
        Me.tabMain.Location = New System.Drawing.Point(4, 94)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(387, 177)
        Me.tabMain.TabIndex = 3
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(379, 150)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Basic Settings"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dtePicker)
        Me.Panel1.Controls.Add(Me.optLimited_DatePicker)
        Me.Panel1.Controls.Add(Me.lblHelp_UnlimitedKey)
        Me.Panel1.Controls.Add(Me.lblHelp_NrDays)
        Me.Panel1.Controls.Add(Me.lblNumHelp)
        Me.Panel1.Controls.Add(Me.optUnlimited)
        Me.Panel1.Controls.Add(Me.optLimited)
        Me.Panel1.Controls.Add(Me.numKeys)
        Me.Panel1.Controls.Add(Me.lblNrKeys)
        Me.Panel1.Controls.Add(Me.numMaximum)
        Me.Panel1.Controls.Add(Me.lblNumMaximum)
        Me.Panel1.Controls.Add(Me.lblnumberOfKeysLabel)
        Me.Panel1.Location = New System.Drawing.Point(4, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(374, 144)
        Me.Panel1.TabIndex = 7
        '
        'dtePicker
        '
        Me.dtePicker.Enabled = False
        Me.dtePicker.Location = New System.Drawing.Point(106, 37)
        Me.dtePicker.Name = "dtePicker"
        Me.dtePicker.Size = New System.Drawing.Size(247, 22)
        Me.dtePicker.TabIndex = 18
        '
        'optLimited_DatePicker
        '
        Me.optLimited_DatePicker.AutoSize = True
        Me.optLimited_DatePicker.BackColor = System.Drawing.Color.Transparent
        Me.optLimited_DatePicker.Location = New System.Drawing.Point(9, 39)
        Me.optLimited_DatePicker.Margin = New System.Windows.Forms.Padding(4)
        Me.optLimited_DatePicker.Name = "optLimited_DatePicker"
        Me.optLimited_DatePicker.Size = New System.Drawing.Size(97, 18)
        Me.optLimited_DatePicker.TabIndex = 17
        Me.optLimited_DatePicker.Text = "Limited Key"
        Me.optLimited_DatePicker.UseVisualStyleBackColor = False
        '
        'lblHelp_UnlimitedKey
        '
        Me.lblHelp_UnlimitedKey.AutoSize = True
        Me.lblHelp_UnlimitedKey.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp_UnlimitedKey.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblHelp_UnlimitedKey.Location = New System.Drawing.Point(352, 12)
        Me.lblHelp_UnlimitedKey.Name = "lblHelp_UnlimitedKey"
        Me.lblHelp_UnlimitedKey.Size = New System.Drawing.Size(14, 14)
        Me.lblHelp_UnlimitedKey.TabIndex = 16
        Me.lblHelp_UnlimitedKey.Text = "?"
        '
        'lblHelp_NrDays
        '
        Me.lblHelp_NrDays.AutoSize = True
        Me.lblHelp_NrDays.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp_NrDays.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblHelp_NrDays.Location = New System.Drawing.Point(210, 14)
        Me.lblHelp_NrDays.Name = "lblHelp_NrDays"
        Me.lblHelp_NrDays.Size = New System.Drawing.Size(14, 14)
        Me.lblHelp_NrDays.TabIndex = 15
        Me.lblHelp_NrDays.Text = "?"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.pnlSubComponents)
        Me.TabPage2.Controls.Add(Me.lblHelp_UnlockSubComponents)
        Me.TabPage2.Controls.Add(Me.chkEnableUnlockComponents)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(379, 150)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Feature Locking     "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'pnlSubComponents
        '
        Me.pnlSubComponents.Controls.Add(Me.lnkNone)
        Me.pnlSubComponents.Controls.Add(Me.chkFeature1)
        Me.pnlSubComponents.Controls.Add(Me.lnkAll)
        Me.pnlSubComponents.Controls.Add(Me.chkFeature2)
        Me.pnlSubComponents.Controls.Add(Me.chkFeature5)
        Me.pnlSubComponents.Controls.Add(Me.chkFeature3)
        Me.pnlSubComponents.Controls.Add(Me.chkFeature4)
        Me.pnlSubComponents.Location = New System.Drawing.Point(34, 31)
        Me.pnlSubComponents.Name = "pnlSubComponents"
        Me.pnlSubComponents.Size = New System.Drawing.Size(324, 100)
        Me.pnlSubComponents.TabIndex = 7
        '
        'lnkNone
        '
        Me.lnkNone.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkNone.AutoSize = True
        Me.lnkNone.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkNone.Location = New System.Drawing.Point(31, 78)
        Me.lnkNone.Name = "lnkNone"
        Me.lnkNone.Size = New System.Drawing.Size(36, 13)
        Me.lnkNone.TabIndex = 12
        Me.lnkNone.TabStop = True
        Me.lnkNone.Text = "None"
        Me.lnkNone.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'chkFeature1
        '
        Me.chkFeature1.AutoSize = True
        Me.chkFeature1.Location = New System.Drawing.Point(3, 3)
        Me.chkFeature1.Name = "chkFeature1"
        Me.chkFeature1.Size = New System.Drawing.Size(87, 18)
        Me.chkFeature1.TabIndex = 6
        Me.chkFeature1.Text = "Feature 1"
        Me.chkFeature1.UseVisualStyleBackColor = True
        '
        'lnkAll
        '
        Me.lnkAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkAll.AutoSize = True
        Me.lnkAll.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkAll.Location = New System.Drawing.Point(4, 78)
        Me.lnkAll.Name = "lnkAll"
        Me.lnkAll.Size = New System.Drawing.Size(21, 13)
        Me.lnkAll.TabIndex = 11
        Me.lnkAll.TabStop = True
        Me.lnkAll.Text = "All"
        Me.lnkAll.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'chkFeature2
        '
        Me.chkFeature2.AutoSize = True
        Me.chkFeature2.Location = New System.Drawing.Point(160, 3)
        Me.chkFeature2.Name = "chkFeature2"
        Me.chkFeature2.Size = New System.Drawing.Size(87, 18)
        Me.chkFeature2.TabIndex = 7
        Me.chkFeature2.Text = "Feature 2"
        Me.chkFeature2.UseVisualStyleBackColor = True
        '
        'chkFeature5
        '
        Me.chkFeature5.AutoSize = True
        Me.chkFeature5.Location = New System.Drawing.Point(3, 51)
        Me.chkFeature5.Name = "chkFeature5"
        Me.chkFeature5.Size = New System.Drawing.Size(87, 18)
        Me.chkFeature5.TabIndex = 10
        Me.chkFeature5.Text = "Feature 5"
        Me.chkFeature5.UseVisualStyleBackColor = True
        '
        'chkFeature3
        '
        Me.chkFeature3.AutoSize = True
        Me.chkFeature3.Location = New System.Drawing.Point(3, 27)
        Me.chkFeature3.Name = "chkFeature3"
        Me.chkFeature3.Size = New System.Drawing.Size(87, 18)
        Me.chkFeature3.TabIndex = 8
        Me.chkFeature3.Text = "Feature 3"
        Me.chkFeature3.UseVisualStyleBackColor = True
        '
        'chkFeature4
        '
        Me.chkFeature4.AutoSize = True
        Me.chkFeature4.Location = New System.Drawing.Point(160, 27)
        Me.chkFeature4.Name = "chkFeature4"
        Me.chkFeature4.Size = New System.Drawing.Size(87, 18)
        Me.chkFeature4.TabIndex = 9
        Me.chkFeature4.Text = "Feature 4"
        Me.chkFeature4.UseVisualStyleBackColor = True
        '
        'lblHelp_UnlockSubComponents
        '
        Me.lblHelp_UnlockSubComponents.AutoSize = True
        Me.lblHelp_UnlockSubComponents.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp_UnlockSubComponents.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblHelp_UnlockSubComponents.Location = New System.Drawing.Point(251, 8)
        Me.lblHelp_UnlockSubComponents.Name = "lblHelp_UnlockSubComponents"
        Me.lblHelp_UnlockSubComponents.Size = New System.Drawing.Size(14, 14)
        Me.lblHelp_UnlockSubComponents.TabIndex = 6
        Me.lblHelp_UnlockSubComponents.Text = "?"
        '
        'chkEnableUnlockComponents
        '
        Me.chkEnableUnlockComponents.AutoSize = True
        Me.chkEnableUnlockComponents.Location = New System.Drawing.Point(15, 7)
        Me.chkEnableUnlockComponents.Name = "chkEnableUnlockComponents"
        Me.chkEnableUnlockComponents.Size = New System.Drawing.Size(238, 18)
        Me.chkEnableUnlockComponents.TabIndex = 5
        Me.chkEnableUnlockComponents.Text = "Enable Feature Locking (optional)"
        Me.chkEnableUnlockComponents.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.pnlLockToMachine)
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(379, 150)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Machine Keys     "
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'pnlLockToMachine
        '
        Me.pnlLockToMachine.Controls.Add(Me.lblMachineKeyHelp)
        Me.pnlLockToMachine.Controls.Add(Me.chkFreeformText)
        Me.pnlLockToMachine.Controls.Add(Me.chkMachineKey)
        Me.pnlLockToMachine.Controls.Add(Me.lblHelp_CustomersName)
        Me.pnlLockToMachine.Controls.Add(Me.txtMachineKey)
        Me.pnlLockToMachine.Controls.Add(Me.lblHelp_GeneratedMachineCode)
        Me.pnlLockToMachine.Controls.Add(Me.txtFreeformText)
        Me.pnlLockToMachine.Location = New System.Drawing.Point(3, 7)
        Me.pnlLockToMachine.Name = "pnlLockToMachine"
        Me.pnlLockToMachine.Size = New System.Drawing.Size(373, 136)
        Me.pnlLockToMachine.TabIndex = 10
        '
        'lblMachineKeyHelp
        '
        Me.lblMachineKeyHelp.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMachineKeyHelp.ForeColor = System.Drawing.Color.Red
        Me.lblMachineKeyHelp.Location = New System.Drawing.Point(162, 25)
        Me.lblMachineKeyHelp.Name = "lblMachineKeyHelp"
        Me.lblMachineKeyHelp.Size = New System.Drawing.Size(208, 26)
        Me.lblMachineKeyHelp.TabIndex = 11
        '
        'chkFreeformText
        '
        Me.chkFreeformText.AutoSize = True
        Me.chkFreeformText.Location = New System.Drawing.Point(7, 51)
        Me.chkFreeformText.Name = "chkFreeformText"
        Me.chkFreeformText.Size = New System.Drawing.Size(178, 18)
        Me.chkFreeformText.TabIndex = 4
        Me.chkFreeformText.Text = "Freeform Text (optional)"
        Me.chkFreeformText.UseVisualStyleBackColor = True
        '
        'chkMachineKey
        '
        Me.chkMachineKey.AutoSize = True
        Me.chkMachineKey.Location = New System.Drawing.Point(7, 4)
        Me.chkMachineKey.Name = "chkMachineKey"
        Me.chkMachineKey.Size = New System.Drawing.Size(299, 18)
        Me.chkMachineKey.TabIndex = 2
        Me.chkMachineKey.Text = "Lock to Generated Machine Code (optional)"
        Me.chkMachineKey.UseVisualStyleBackColor = True
        '
        'lblHelp_CustomersName
        '
        Me.lblHelp_CustomersName.AutoSize = True
        Me.lblHelp_CustomersName.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp_CustomersName.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblHelp_CustomersName.Location = New System.Drawing.Point(181, 52)
        Me.lblHelp_CustomersName.Name = "lblHelp_CustomersName"
        Me.lblHelp_CustomersName.Size = New System.Drawing.Size(14, 14)
        Me.lblHelp_CustomersName.TabIndex = 8
        Me.lblHelp_CustomersName.Text = "?"
        '
        'txtMachineKey
        '
        Me.txtMachineKey.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMachineKey.Enabled = False
        Me.txtMachineKey.Location = New System.Drawing.Point(35, 26)
        Me.txtMachineKey.MaxLength = 5
        Me.txtMachineKey.Name = "txtMachineKey"
        Me.txtMachineKey.Size = New System.Drawing.Size(116, 22)
        Me.txtMachineKey.TabIndex = 3
        '
        'lblHelp_GeneratedMachineCode
        '
        Me.lblHelp_GeneratedMachineCode.AutoSize = True
        Me.lblHelp_GeneratedMachineCode.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp_GeneratedMachineCode.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblHelp_GeneratedMachineCode.Location = New System.Drawing.Point(302, 5)
        Me.lblHelp_GeneratedMachineCode.Name = "lblHelp_GeneratedMachineCode"
        Me.lblHelp_GeneratedMachineCode.Size = New System.Drawing.Size(14, 14)
        Me.lblHelp_GeneratedMachineCode.TabIndex = 6
        Me.lblHelp_GeneratedMachineCode.Text = "?"
        '
        'txtFreeformText
        '
        Me.txtFreeformText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFreeformText.Enabled = False
        Me.txtFreeformText.Location = New System.Drawing.Point(35, 71)
        Me.txtFreeformText.Multiline = True
        Me.txtFreeformText.Name = "txtFreeformText"
        Me.txtFreeformText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFreeformText.Size = New System.Drawing.Size(335, 49)
        Me.txtFreeformText.TabIndex = 5
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(321, 233)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(71, 50)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Key Properties"
        Me.GroupBox2.Visible = False
        '
        'lblExpired
        '
        Me.lblExpired.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpired.ForeColor = System.Drawing.Color.Red
        Me.lblExpired.Location = New System.Drawing.Point(30, 110)
        Me.lblExpired.Name = "lblExpired"
        Me.lblExpired.Size = New System.Drawing.Size(352, 120)
        Me.lblExpired.TabIndex = 23
        Me.lblExpired.Text = "Label1"
        Me.lblExpired.Visible = False
        '
        'btnRegister
        '
        Me.btnRegister.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRegister.Image = My.Resources.Resources.key
        Me.btnRegister.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRegister.Location = New System.Drawing.Point(99, 270)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(84, 49)
        Me.btnRegister.TabIndex = 25
        Me.btnRegister.Text = "&Register"
        Me.btnRegister.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnRegister.Visible = False
        '
        'btnPurchase
        '
        Me.btnPurchase.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPurchase.Image = My.Resources.Resources.dollar
        Me.btnPurchase.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPurchase.Location = New System.Drawing.Point(204, 270)
        Me.btnPurchase.Name = "btnPurchase"
        Me.btnPurchase.Size = New System.Drawing.Size(85, 49)
        Me.btnPurchase.TabIndex = 24
        Me.btnPurchase.Text = "&Purchase"
        Me.btnPurchase.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPurchase.Visible = False
        '
        'lblProfFeaturesHelp
        '
        Me.lblProfFeaturesHelp.AutoSize = True
        Me.lblProfFeaturesHelp.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfFeaturesHelp.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblProfFeaturesHelp.Location = New System.Drawing.Point(115, 100)
        Me.lblProfFeaturesHelp.Name = "lblProfFeaturesHelp"
        Me.lblProfFeaturesHelp.Size = New System.Drawing.Size(14, 14)
        Me.lblProfFeaturesHelp.TabIndex = 8
        Me.lblProfFeaturesHelp.Text = "?"
        '
        'tabHidden
        '
        Me.tabHidden.Location = New System.Drawing.Point(6, 301)
        Me.tabHidden.Name = "tabHidden"
        Me.tabHidden.SelectedIndex = 0
        Me.tabHidden.Size = New System.Drawing.Size(39, 21)
        Me.tabHidden.TabIndex = 26
        Me.tabHidden.Visible = False
        '
        'tmrDemo
        '
        Me.tmrDemo.Interval = 1000
        '
        'tmrShowDemo
        '
        Me.tmrShowDemo.Interval = 200
        '
        'tmrCheckClipboard
        '
        Me.tmrCheckClipboard.Interval = 1000
        '
        'btnLicenseWrapper
        '
        Me.btnLicenseWrapper.Image = My.Resources.Resources.folder_app
        Me.btnLicenseWrapper.Location = New System.Drawing.Point(4, 282)
        Me.btnLicenseWrapper.Name = "btnLicenseWrapper"
        Me.btnLicenseWrapper.Size = New System.Drawing.Size(124, 41)
        Me.btnLicenseWrapper.TabIndex = 27
        Me.btnLicenseWrapper.Text = "License Wrapper"
        Me.btnLicenseWrapper.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnLicenseWrapper.UseVisualStyleBackColor = True
        '
        'GenerateWebConfigAppSettingsToolStripMenuItem
        '
        Me.GenerateWebConfigAppSettingsToolStripMenuItem.Name = "GenerateWebConfigAppSettingsToolStripMenuItem"
        Me.GenerateWebConfigAppSettingsToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.GenerateWebConfigAppSettingsToolStripMenuItem.Text = "Generate Web.Config appSettings"
        Me.GenerateWebConfigAppSettingsToolStripMenuItem.ToolTipText = "This generates the config data you can put in your web config so you can run teh " & _
            "API on a remote web server."
        '
        'frmGenerate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(403, 485)
        Me.ContextMenuStrip = Me.ContextMenu
        Me.Controls.Add(Me.btnShowCode)
        Me.Controls.Add(Me.tabHidden)
        Me.Controls.Add(Me.btnLicenseWrapper)
        Me.Controls.Add(Me.lblProfFeaturesHelp)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.btnPurchase)
        Me.Controls.Add(Me.btnGenerate)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.sbMain)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.lblExpired)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(384, 440)
        Me.Name = "frmGenerate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Serial Key Maker"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.sbMain.ResumeLayout(False)
        Me.sbMain.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.numKeys, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMaximum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ContextMenu.ResumeLayout(False)
        Me.tabMain.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.pnlSubComponents.ResumeLayout(False)
        Me.pnlSubComponents.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.pnlLockToMachine.ResumeLayout(False)
        Me.pnlLockToMachine.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
