<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogExpanded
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogExpanded))
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopySelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sbMain = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.btnNotepad = New System.Windows.Forms.Button()
        Me.btnFolder = New System.Windows.Forms.Button()
        Me.btnCopy = New System.Windows.Forms.Button()
        Me.tcCode = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.txtLogDetailCS = New System.Windows.Forms.RichTextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtLogDetailVB = New System.Windows.Forms.RichTextBox()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.sbMain.SuspendLayout()
        Me.tcCode.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectAllToolStripMenuItem, Me.CopySelectedToolStripMenuItem, Me.CopyAllToolStripMenuItem, Me.ToolStripSeparator1, Me.ExitToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(150, 98)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Image = Global.GALMEZA.SerialKeyMaker.UI.My.Resources.Resources.doc_app
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        '
        'CopySelectedToolStripMenuItem
        '
        Me.CopySelectedToolStripMenuItem.Image = Global.GALMEZA.SerialKeyMaker.UI.My.Resources.Resources.doc_star
        Me.CopySelectedToolStripMenuItem.Name = "CopySelectedToolStripMenuItem"
        Me.CopySelectedToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.CopySelectedToolStripMenuItem.Text = "Copy Selected"
        '
        'CopyAllToolStripMenuItem
        '
        Me.CopyAllToolStripMenuItem.Image = Global.GALMEZA.SerialKeyMaker.UI.My.Resources.Resources.copy
        Me.CopyAllToolStripMenuItem.Name = "CopyAllToolStripMenuItem"
        Me.CopyAllToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.CopyAllToolStripMenuItem.Text = "Copy All"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(146, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = Global.GALMEZA.SerialKeyMaker.UI.My.Resources.Resources._exit
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.ExitToolStripMenuItem.Text = "Close"
        '
        'sbMain
        '
        Me.sbMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.sbMain.Location = New System.Drawing.Point(0, 409)
        Me.sbMain.Name = "sbMain"
        Me.sbMain.Size = New System.Drawing.Size(377, 22)
        Me.sbMain.TabIndex = 5
        Me.sbMain.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OK_Button.Image = Global.GALMEZA.SerialKeyMaker.UI.My.Resources.Resources._exit
        Me.OK_Button.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.OK_Button.Location = New System.Drawing.Point(303, 357)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(73, 49)
        Me.OK_Button.TabIndex = 4
        Me.OK_Button.Text = "&Close"
        Me.OK_Button.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnNotepad
        '
        Me.btnNotepad.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNotepad.AutoEllipsis = True
        Me.btnNotepad.Image = Global.GALMEZA.SerialKeyMaker.UI.My.Resources.Resources.doc_new
        Me.btnNotepad.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnNotepad.Location = New System.Drawing.Point(73, 357)
        Me.btnNotepad.Name = "btnNotepad"
        Me.btnNotepad.Size = New System.Drawing.Size(73, 49)
        Me.btnNotepad.TabIndex = 1
        Me.btnNotepad.Text = "Notepad"
        Me.btnNotepad.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNotepad.Visible = False
        '
        'btnFolder
        '
        Me.btnFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFolder.AutoEllipsis = True
        Me.btnFolder.Image = Global.GALMEZA.SerialKeyMaker.UI.My.Resources.Resources.folder_app
        Me.btnFolder.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnFolder.Location = New System.Drawing.Point(152, 357)
        Me.btnFolder.Name = "btnFolder"
        Me.btnFolder.Size = New System.Drawing.Size(73, 49)
        Me.btnFolder.TabIndex = 2
        Me.btnFolder.Text = "Open Folder"
        Me.btnFolder.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFolder.Visible = False
        '
        'btnCopy
        '
        Me.btnCopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCopy.Image = Global.GALMEZA.SerialKeyMaker.UI.My.Resources.Resources.copy
        Me.btnCopy.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCopy.Location = New System.Drawing.Point(228, 357)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(73, 49)
        Me.btnCopy.TabIndex = 3
        Me.btnCopy.Text = "Copy &All"
        Me.btnCopy.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'tcCode
        '
        Me.tcCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tcCode.Controls.Add(Me.TabPage1)
        Me.tcCode.Controls.Add(Me.TabPage2)
        Me.tcCode.Location = New System.Drawing.Point(0, 2)
        Me.tcCode.Multiline = True
        Me.tcCode.Name = "tcCode"
        Me.tcCode.SelectedIndex = 0
        Me.tcCode.Size = New System.Drawing.Size(376, 349)
        Me.tcCode.TabIndex = 6
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtLogDetailCS)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(368, 323)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "C# Code Example"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'txtLogDetailCS
        '
        Me.txtLogDetailCS.ContextMenuStrip = Me.ContextMenuStrip1
        Me.txtLogDetailCS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLogDetailCS.Location = New System.Drawing.Point(3, 3)
        Me.txtLogDetailCS.Name = "txtLogDetailCS"
        Me.txtLogDetailCS.Size = New System.Drawing.Size(362, 317)
        Me.txtLogDetailCS.TabIndex = 1
        Me.txtLogDetailCS.Text = ""
        Me.txtLogDetailCS.WordWrap = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txtLogDetailVB)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(650, 316)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "VB Code Example"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'txtLogDetailVB
        '
        Me.txtLogDetailVB.ContextMenuStrip = Me.ContextMenuStrip1
        Me.txtLogDetailVB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLogDetailVB.Location = New System.Drawing.Point(3, 3)
        Me.txtLogDetailVB.Name = "txtLogDetailVB"
        Me.txtLogDetailVB.Size = New System.Drawing.Size(644, 310)
        Me.txtLogDetailVB.TabIndex = 0
        Me.txtLogDetailVB.Text = ""
        Me.txtLogDetailVB.WordWrap = False
        '
        'frmLogExpanded
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(377, 431)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.tcCode)
        Me.Controls.Add(Me.btnNotepad)
        Me.Controls.Add(Me.sbMain)
        Me.Controls.Add(Me.btnFolder)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.btnCopy)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmLogExpanded"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Serial Key Maker Log File"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.sbMain.ResumeLayout(False)
        Me.sbMain.PerformLayout()
        Me.tcCode.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopySelectedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents sbMain As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnFolder As System.Windows.Forms.Button
    Friend WithEvents btnNotepad As System.Windows.Forms.Button
    Friend WithEvents tcCode As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents txtLogDetailCS As System.Windows.Forms.RichTextBox
    Friend WithEvents txtLogDetailVB As System.Windows.Forms.RichTextBox

End Class
