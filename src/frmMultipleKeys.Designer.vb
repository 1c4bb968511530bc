<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMultipleKeys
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMultipleKeys))
        Me.grpMultipleKeys = New System.Windows.Forms.GroupBox()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.lstMultipleKeys = New System.Windows.Forms.ListBox()
        Me.objContectMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ValidateSelectedKeyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopySelectedItemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportAllItemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sbMain = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sbMainStatusLable = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.btnValidate = New System.Windows.Forms.Button()
        Me.btnCopy = New System.Windows.Forms.Button()
        Me.txtValidate = New System.Windows.Forms.TextBox()
        Me.tpMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpMultipleKeys.SuspendLayout()
        Me.objContectMenu.SuspendLayout()
        Me.sbMain.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpMultipleKeys
        '
        Me.grpMultipleKeys.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpMultipleKeys.Controls.Add(Me.btnExport)
        Me.grpMultipleKeys.Controls.Add(Me.lstMultipleKeys)
        Me.grpMultipleKeys.Location = New System.Drawing.Point(6, 11)
        Me.grpMultipleKeys.Name = "grpMultipleKeys"
        Me.grpMultipleKeys.Size = New System.Drawing.Size(329, 274)
        Me.grpMultipleKeys.TabIndex = 0
        Me.grpMultipleKeys.TabStop = False
        Me.grpMultipleKeys.Text = "Multiple Keys"
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.Image = My.Resources.Resources.doc_edit
        Me.btnExport.Location = New System.Drawing.Point(278, 225)
        Me.btnExport.Margin = New System.Windows.Forms.Padding(4)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(44, 40)
        Me.btnExport.TabIndex = 1
        Me.btnExport.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'lstMultipleKeys
        '
        Me.lstMultipleKeys.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstMultipleKeys.ContextMenuStrip = Me.objContectMenu
        Me.lstMultipleKeys.FormattingEnabled = True
        Me.lstMultipleKeys.Items.AddRange(New Object() {"aa", "ss", "dd"})
        Me.lstMultipleKeys.Location = New System.Drawing.Point(6, 19)
        Me.lstMultipleKeys.Name = "lstMultipleKeys"
        Me.lstMultipleKeys.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstMultipleKeys.Size = New System.Drawing.Size(319, 199)
        Me.lstMultipleKeys.TabIndex = 0
        '
        'objContectMenu
        '
        Me.objContectMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripSeparator3, Me.ValidateSelectedKeyToolStripMenuItem, Me.ToolStripSeparator1, Me.CopySelectedItemsToolStripMenuItem, Me.ExportAllItemsToolStripMenuItem, Me.ToolStripSeparator2, Me.ExitToolStripMenuItem})
        Me.objContectMenu.Name = "objContectMenu"
        Me.objContectMenu.Size = New System.Drawing.Size(198, 132)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = My.Resources.Resources.doc_edit
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(197, 22)
        Me.ToolStripMenuItem1.Text = "Open Last Exported File"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(194, 6)
        '
        'ValidateSelectedKeyToolStripMenuItem
        '
        Me.ValidateSelectedKeyToolStripMenuItem.Enabled = False
        Me.ValidateSelectedKeyToolStripMenuItem.Image = My.Resources.Resources.ok2
        Me.ValidateSelectedKeyToolStripMenuItem.Name = "ValidateSelectedKeyToolStripMenuItem"
        Me.ValidateSelectedKeyToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.ValidateSelectedKeyToolStripMenuItem.Text = "Validate Selected Key"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(194, 6)
        '
        'CopySelectedItemsToolStripMenuItem
        '
        Me.CopySelectedItemsToolStripMenuItem.Enabled = False
        Me.CopySelectedItemsToolStripMenuItem.Image = My.Resources.Resources.Pen1
        Me.CopySelectedItemsToolStripMenuItem.Name = "CopySelectedItemsToolStripMenuItem"
        Me.CopySelectedItemsToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.CopySelectedItemsToolStripMenuItem.Text = "Copy Selected Keys"
        '
        'ExportAllItemsToolStripMenuItem
        '
        Me.ExportAllItemsToolStripMenuItem.Image = My.Resources.Resources.doc_edit
        Me.ExportAllItemsToolStripMenuItem.Name = "ExportAllItemsToolStripMenuItem"
        Me.ExportAllItemsToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.ExportAllItemsToolStripMenuItem.Text = "Export All Keys"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(194, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = My.Resources.Resources._exit
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'sbMain
        '
        Me.sbMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.sbMain.Location = New System.Drawing.Point(0, 394)
        Me.sbMain.Name = "sbMain"
        Me.sbMain.Size = New System.Drawing.Size(343, 22)
        Me.sbMain.SizingGrip = False
        Me.sbMain.TabIndex = 6
        Me.sbMain.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'sbMainStatusLable
        '
        Me.sbMainStatusLable.Name = "sbMainStatusLable"
        Me.sbMainStatusLable.Size = New System.Drawing.Size(0, 17)
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.OK_Button)
        Me.GroupBox3.Controls.Add(Me.btnValidate)
        Me.GroupBox3.Controls.Add(Me.btnCopy)
        Me.GroupBox3.Controls.Add(Me.txtValidate)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 291)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(329, 100)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Validate Selected Key"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OK_Button.Image = My.Resources.Resources._exit
        Me.OK_Button.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.OK_Button.Location = New System.Drawing.Point(113, 52)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(73, 41)
        Me.OK_Button.TabIndex = 4
        Me.OK_Button.Text = "&Close"
        Me.OK_Button.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.OK_Button.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnValidate
        '
        Me.btnValidate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnValidate.Enabled = False
        Me.btnValidate.Image = My.Resources.Resources.ok2
        Me.btnValidate.Location = New System.Drawing.Point(193, 52)
        Me.btnValidate.Margin = New System.Windows.Forms.Padding(4)
        Me.btnValidate.Name = "btnValidate"
        Me.btnValidate.Size = New System.Drawing.Size(129, 41)
        Me.btnValidate.TabIndex = 5
        Me.btnValidate.Text = "Validate Key"
        Me.btnValidate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnValidate.UseVisualStyleBackColor = True
        '
        'btnCopy
        '
        Me.btnCopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCopy.Enabled = False
        Me.btnCopy.Image = My.Resources.Resources.Pen1
        Me.btnCopy.Location = New System.Drawing.Point(290, 13)
        Me.btnCopy.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(32, 27)
        Me.btnCopy.TabIndex = 3
        Me.btnCopy.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'txtValidate
        '
        Me.txtValidate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtValidate.Location = New System.Drawing.Point(9, 16)
        Me.txtValidate.Margin = New System.Windows.Forms.Padding(4)
        Me.txtValidate.Name = "txtValidate"
        Me.txtValidate.Size = New System.Drawing.Size(275, 20)
        Me.txtValidate.TabIndex = 2
        '
        'tpMain
        '
        Me.tpMain.IsBalloon = True
        Me.tpMain.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'frmMultipleKeys
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(343, 416)
        Me.ContextMenuStrip = Me.objContectMenu
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.sbMain)
        Me.Controls.Add(Me.grpMultipleKeys)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMultipleKeys"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Serial Key Maker: Multiple Keys"
        Me.grpMultipleKeys.ResumeLayout(False)
        Me.objContectMenu.ResumeLayout(False)
        Me.sbMain.ResumeLayout(False)
        Me.sbMain.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpMultipleKeys As System.Windows.Forms.GroupBox
    Friend WithEvents lstMultipleKeys As System.Windows.Forms.ListBox
    Friend WithEvents sbMain As System.Windows.Forms.StatusStrip
    Friend WithEvents sbMainStatusLable As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnValidate As System.Windows.Forms.Button
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents txtValidate As System.Windows.Forms.TextBox
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents objContectMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopySelectedItemsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportAllItemsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tpMain As System.Windows.Forms.ToolTip
    Friend WithEvents ValidateSelectedKeyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OK_Button As System.Windows.Forms.Button
End Class
