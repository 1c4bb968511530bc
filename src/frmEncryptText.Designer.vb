<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEncryptText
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEncryptText))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPrivateKeyEnc = New System.Windows.Forms.TextBox()
        Me.txtTextToEncryptEnc = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtEncryptedTextEnc = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tpMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnClearPrivateKeyEnc = New System.Windows.Forms.Button()
        Me.btnClearTextValueEnc = New System.Windows.Forms.Button()
        Me.btnClearEncryptedTextValue = New System.Windows.Forms.Button()
        Me.btnClearPrivateKeyDec = New System.Windows.Forms.Button()
        Me.sbMain = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnCopyEnc = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btnCopyDec = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPrivateKeyDec = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDecryptedText = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtEncryptedTextDec = New System.Windows.Forms.TextBox()
        Me.sbMain.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Private Key:"
        '
        'txtPrivateKeyEnc
        '
        Me.txtPrivateKeyEnc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPrivateKeyEnc.Location = New System.Drawing.Point(129, 9)
        Me.txtPrivateKeyEnc.Name = "txtPrivateKeyEnc"
        Me.txtPrivateKeyEnc.Size = New System.Drawing.Size(252, 23)
        Me.txtPrivateKeyEnc.TabIndex = 0
        '
        'txtTextToEncryptEnc
        '
        Me.txtTextToEncryptEnc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTextToEncryptEnc.Location = New System.Drawing.Point(129, 38)
        Me.txtTextToEncryptEnc.Multiline = True
        Me.txtTextToEncryptEnc.Name = "txtTextToEncryptEnc"
        Me.txtTextToEncryptEnc.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtTextToEncryptEnc.Size = New System.Drawing.Size(252, 80)
        Me.txtTextToEncryptEnc.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Text to Encrypt:"
        '
        'txtEncryptedTextEnc
        '
        Me.txtEncryptedTextEnc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEncryptedTextEnc.BackColor = System.Drawing.SystemColors.ControlDark
        Me.txtEncryptedTextEnc.Location = New System.Drawing.Point(130, 136)
        Me.txtEncryptedTextEnc.Name = "txtEncryptedTextEnc"
        Me.txtEncryptedTextEnc.Size = New System.Drawing.Size(251, 23)
        Me.txtEncryptedTextEnc.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 140)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(123, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Encrypted Text:"
        '
        'btnClearPrivateKeyEnc
        '
        Me.btnClearPrivateKeyEnc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearPrivateKeyEnc.Enabled = False
        Me.btnClearPrivateKeyEnc.Image = My.Resources.Resources.Cut
        Me.btnClearPrivateKeyEnc.Location = New System.Drawing.Point(392, 7)
        Me.btnClearPrivateKeyEnc.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClearPrivateKeyEnc.Name = "btnClearPrivateKeyEnc"
        Me.btnClearPrivateKeyEnc.Size = New System.Drawing.Size(32, 25)
        Me.btnClearPrivateKeyEnc.TabIndex = 1
        Me.btnClearPrivateKeyEnc.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.tpMain.SetToolTip(Me.btnClearPrivateKeyEnc, "Delete the 'Private Key' value.")
        Me.btnClearPrivateKeyEnc.UseVisualStyleBackColor = True
        '
        'btnClearTextValueEnc
        '
        Me.btnClearTextValueEnc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearTextValueEnc.Enabled = False
        Me.btnClearTextValueEnc.Image = My.Resources.Resources.Cut
        Me.btnClearTextValueEnc.Location = New System.Drawing.Point(392, 36)
        Me.btnClearTextValueEnc.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClearTextValueEnc.Name = "btnClearTextValueEnc"
        Me.btnClearTextValueEnc.Size = New System.Drawing.Size(32, 25)
        Me.btnClearTextValueEnc.TabIndex = 3
        Me.btnClearTextValueEnc.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.tpMain.SetToolTip(Me.btnClearTextValueEnc, "Delete the 'Text to Encrypt' value.")
        Me.btnClearTextValueEnc.UseVisualStyleBackColor = True
        '
        'btnClearEncryptedTextValue
        '
        Me.btnClearEncryptedTextValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearEncryptedTextValue.Enabled = False
        Me.btnClearEncryptedTextValue.Image = My.Resources.Resources.Cut
        Me.btnClearEncryptedTextValue.Location = New System.Drawing.Point(392, 36)
        Me.btnClearEncryptedTextValue.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClearEncryptedTextValue.Name = "btnClearEncryptedTextValue"
        Me.btnClearEncryptedTextValue.Size = New System.Drawing.Size(32, 25)
        Me.btnClearEncryptedTextValue.TabIndex = 11
        Me.btnClearEncryptedTextValue.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.tpMain.SetToolTip(Me.btnClearEncryptedTextValue, "Delete the 'Encrypted Text' value.")
        Me.btnClearEncryptedTextValue.UseVisualStyleBackColor = True
        '
        'btnClearPrivateKeyDec
        '
        Me.btnClearPrivateKeyDec.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearPrivateKeyDec.Enabled = False
        Me.btnClearPrivateKeyDec.Image = My.Resources.Resources.Cut
        Me.btnClearPrivateKeyDec.Location = New System.Drawing.Point(392, 7)
        Me.btnClearPrivateKeyDec.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClearPrivateKeyDec.Name = "btnClearPrivateKeyDec"
        Me.btnClearPrivateKeyDec.Size = New System.Drawing.Size(32, 25)
        Me.btnClearPrivateKeyDec.TabIndex = 8
        Me.btnClearPrivateKeyDec.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.tpMain.SetToolTip(Me.btnClearPrivateKeyDec, "Delete the 'Private Key' value.")
        Me.btnClearPrivateKeyDec.UseVisualStyleBackColor = True
        '
        'sbMain
        '
        Me.sbMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.sbMain.Location = New System.Drawing.Point(0, 267)
        Me.sbMain.Name = "sbMain"
        Me.sbMain.Size = New System.Drawing.Size(444, 22)
        Me.sbMain.SizingGrip = False
        Me.sbMain.TabIndex = 8
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'btnCopyEnc
        '
        Me.btnCopyEnc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCopyEnc.Enabled = False
        Me.btnCopyEnc.Image = My.Resources.Resources.Pen1
        Me.btnCopyEnc.Location = New System.Drawing.Point(392, 134)
        Me.btnCopyEnc.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCopyEnc.Name = "btnCopyEnc"
        Me.btnCopyEnc.Size = New System.Drawing.Size(32, 27)
        Me.btnCopyEnc.TabIndex = 5
        Me.btnCopyEnc.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btnCopyEnc.UseVisualStyleBackColor = True
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OK_Button.Image = My.Resources.Resources._exit
        Me.OK_Button.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.OK_Button.Location = New System.Drawing.Point(359, 206)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(73, 49)
        Me.OK_Button.TabIndex = 6
        Me.OK_Button.Text = "&Close"
        Me.OK_Button.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(0, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(439, 197)
        Me.TabControl1.TabIndex = 9
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnCopyEnc)
        Me.TabPage1.Controls.Add(Me.btnClearTextValueEnc)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.btnClearPrivateKeyEnc)
        Me.TabPage1.Controls.Add(Me.txtPrivateKeyEnc)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txtTextToEncryptEnc)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.txtEncryptedTextEnc)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(431, 168)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Encrypt"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnCopyDec)
        Me.TabPage2.Controls.Add(Me.btnClearEncryptedTextValue)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.btnClearPrivateKeyDec)
        Me.TabPage2.Controls.Add(Me.txtPrivateKeyDec)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.txtDecryptedText)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.txtEncryptedTextDec)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(431, 168)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Decrypt"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btnCopyDec
        '
        Me.btnCopyDec.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCopyDec.Enabled = False
        Me.btnCopyDec.Image = My.Resources.Resources.Pen1
        Me.btnCopyDec.Location = New System.Drawing.Point(391, 65)
        Me.btnCopyDec.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCopyDec.Name = "btnCopyDec"
        Me.btnCopyDec.Size = New System.Drawing.Size(32, 27)
        Me.btnCopyDec.TabIndex = 14
        Me.btnCopyDec.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btnCopyDec.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Private Key:"
        '
        'txtPrivateKeyDec
        '
        Me.txtPrivateKeyDec.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPrivateKeyDec.Location = New System.Drawing.Point(129, 9)
        Me.txtPrivateKeyDec.Name = "txtPrivateKeyDec"
        Me.txtPrivateKeyDec.Size = New System.Drawing.Size(252, 23)
        Me.txtPrivateKeyDec.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 71)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(124, 16)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Decrypted Text:"
        '
        'txtDecryptedText
        '
        Me.txtDecryptedText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDecryptedText.BackColor = System.Drawing.SystemColors.ControlDark
        Me.txtDecryptedText.Location = New System.Drawing.Point(129, 67)
        Me.txtDecryptedText.Multiline = True
        Me.txtDecryptedText.Name = "txtDecryptedText"
        Me.txtDecryptedText.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDecryptedText.Size = New System.Drawing.Size(252, 80)
        Me.txtDecryptedText.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(116, 16)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Encrypted Text:"
        '
        'txtEncryptedTextDec
        '
        Me.txtEncryptedTextDec.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEncryptedTextDec.BackColor = System.Drawing.SystemColors.Window
        Me.txtEncryptedTextDec.Location = New System.Drawing.Point(129, 38)
        Me.txtEncryptedTextDec.Name = "txtEncryptedTextDec"
        Me.txtEncryptedTextDec.Size = New System.Drawing.Size(251, 23)
        Me.txtEncryptedTextDec.TabIndex = 13
        '
        'frmEncryptText
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(444, 289)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.sbMain)
        Me.Controls.Add(Me.OK_Button)
        Me.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmEncryptText"
        Me.Text = "Encrypt Text Utility"
        Me.sbMain.ResumeLayout(False)
        Me.sbMain.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPrivateKeyEnc As System.Windows.Forms.TextBox
    Friend WithEvents txtTextToEncryptEnc As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtEncryptedTextEnc As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents btnCopyEnc As System.Windows.Forms.Button
    Friend WithEvents tpMain As System.Windows.Forms.ToolTip
    Friend WithEvents sbMain As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnClearPrivateKeyEnc As System.Windows.Forms.Button
    Friend WithEvents btnClearTextValueEnc As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents btnCopyDec As System.Windows.Forms.Button
    Friend WithEvents btnClearEncryptedTextValue As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnClearPrivateKeyDec As System.Windows.Forms.Button
    Friend WithEvents txtPrivateKeyDec As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDecryptedText As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtEncryptedTextDec As System.Windows.Forms.TextBox

End Class
