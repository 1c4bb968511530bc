<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdvancedWrapperOptions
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.grpAdvancedSettings = New System.Windows.Forms.GroupBox()
        Me.lblHelp_UseHKLM = New System.Windows.Forms.Label()
        Me.chkUseHKLM = New System.Windows.Forms.CheckBox()
        Me.lblHelp_AlwaysDelete = New System.Windows.Forms.Label()
        Me.chkAlwaysDelete = New System.Windows.Forms.CheckBox()
        Me.lblHelp_TextBoxFormat = New System.Windows.Forms.Label()
        Me.lblHelp_BuyNowURL = New System.Windows.Forms.Label()
        Me.txtBuyNowURL = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkSplitTextBoxes = New System.Windows.Forms.RadioButton()
        Me.chkSingleTextbox = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblHelp_SupportEmail = New System.Windows.Forms.Label()
        Me.txtSupportEmailAddress = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblHelp_RegistryPath = New System.Windows.Forms.Label()
        Me.txtRegistryFolder = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtWebPageURL = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblHelp_WebPageURL = New System.Windows.Forms.Label()
        Me.tp = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.grpAdvancedSettings.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(171, 196)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 100
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(3, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 8
        Me.Cancel_Button.Text = "Cancel"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(76, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 7
        Me.OK_Button.Text = "OK"
        '
        'grpAdvancedSettings
        '
        Me.grpAdvancedSettings.Controls.Add(Me.lblHelp_UseHKLM)
        Me.grpAdvancedSettings.Controls.Add(Me.chkUseHKLM)
        Me.grpAdvancedSettings.Controls.Add(Me.lblHelp_AlwaysDelete)
        Me.grpAdvancedSettings.Controls.Add(Me.chkAlwaysDelete)
        Me.grpAdvancedSettings.Controls.Add(Me.lblHelp_TextBoxFormat)
        Me.grpAdvancedSettings.Controls.Add(Me.lblHelp_BuyNowURL)
        Me.grpAdvancedSettings.Controls.Add(Me.txtBuyNowURL)
        Me.grpAdvancedSettings.Controls.Add(Me.Label7)
        Me.grpAdvancedSettings.Controls.Add(Me.chkSplitTextBoxes)
        Me.grpAdvancedSettings.Controls.Add(Me.chkSingleTextbox)
        Me.grpAdvancedSettings.Controls.Add(Me.Label2)
        Me.grpAdvancedSettings.Controls.Add(Me.lblHelp_SupportEmail)
        Me.grpAdvancedSettings.Controls.Add(Me.txtSupportEmailAddress)
        Me.grpAdvancedSettings.Controls.Add(Me.Label5)
        Me.grpAdvancedSettings.Controls.Add(Me.lblHelp_RegistryPath)
        Me.grpAdvancedSettings.Controls.Add(Me.txtRegistryFolder)
        Me.grpAdvancedSettings.Controls.Add(Me.Label1)
        Me.grpAdvancedSettings.Controls.Add(Me.txtWebPageURL)
        Me.grpAdvancedSettings.Controls.Add(Me.Label12)
        Me.grpAdvancedSettings.Controls.Add(Me.lblHelp_WebPageURL)
        Me.grpAdvancedSettings.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpAdvancedSettings.Location = New System.Drawing.Point(0, 0)
        Me.grpAdvancedSettings.Name = "grpAdvancedSettings"
        Me.grpAdvancedSettings.Size = New System.Drawing.Size(321, 190)
        Me.grpAdvancedSettings.TabIndex = 0
        Me.grpAdvancedSettings.TabStop = False
        '
        'lblHelp_UseHKLM
        '
        Me.lblHelp_UseHKLM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHelp_UseHKLM.AutoSize = True
        Me.lblHelp_UseHKLM.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp_UseHKLM.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblHelp_UseHKLM.Location = New System.Drawing.Point(303, 108)
        Me.lblHelp_UseHKLM.Name = "lblHelp_UseHKLM"
        Me.lblHelp_UseHKLM.Size = New System.Drawing.Size(14, 14)
        Me.lblHelp_UseHKLM.TabIndex = 27
        Me.lblHelp_UseHKLM.Text = "?"
        '
        'chkUseHKLM
        '
        Me.chkUseHKLM.AutoSize = True
        Me.chkUseHKLM.Location = New System.Drawing.Point(94, 108)
        Me.chkUseHKLM.Name = "chkUseHKLM"
        Me.chkUseHKLM.Size = New System.Drawing.Size(180, 17)
        Me.chkUseHKLM.TabIndex = 26
        Me.chkUseHKLM.Text = "Write Settings to Local Machine."
        Me.chkUseHKLM.UseVisualStyleBackColor = True
        '
        'lblHelp_AlwaysDelete
        '
        Me.lblHelp_AlwaysDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHelp_AlwaysDelete.AutoSize = True
        Me.lblHelp_AlwaysDelete.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp_AlwaysDelete.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblHelp_AlwaysDelete.Location = New System.Drawing.Point(303, 125)
        Me.lblHelp_AlwaysDelete.Name = "lblHelp_AlwaysDelete"
        Me.lblHelp_AlwaysDelete.Size = New System.Drawing.Size(14, 14)
        Me.lblHelp_AlwaysDelete.TabIndex = 25
        Me.lblHelp_AlwaysDelete.Text = "?"
        '
        'chkAlwaysDelete
        '
        Me.chkAlwaysDelete.AutoSize = True
        Me.chkAlwaysDelete.Location = New System.Drawing.Point(94, 125)
        Me.chkAlwaysDelete.Name = "chkAlwaysDelete"
        Me.chkAlwaysDelete.Size = New System.Drawing.Size(157, 17)
        Me.chkAlwaysDelete.TabIndex = 24
        Me.chkAlwaysDelete.Text = "Always delete extracted file."
        Me.chkAlwaysDelete.UseVisualStyleBackColor = True
        '
        'lblHelp_TextBoxFormat
        '
        Me.lblHelp_TextBoxFormat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHelp_TextBoxFormat.AutoSize = True
        Me.lblHelp_TextBoxFormat.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp_TextBoxFormat.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblHelp_TextBoxFormat.Location = New System.Drawing.Point(303, 143)
        Me.lblHelp_TextBoxFormat.Name = "lblHelp_TextBoxFormat"
        Me.lblHelp_TextBoxFormat.Size = New System.Drawing.Size(14, 14)
        Me.lblHelp_TextBoxFormat.TabIndex = 22
        Me.lblHelp_TextBoxFormat.Text = "?"
        '
        'lblHelp_BuyNowURL
        '
        Me.lblHelp_BuyNowURL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHelp_BuyNowURL.AutoSize = True
        Me.lblHelp_BuyNowURL.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp_BuyNowURL.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblHelp_BuyNowURL.Location = New System.Drawing.Point(303, 63)
        Me.lblHelp_BuyNowURL.Name = "lblHelp_BuyNowURL"
        Me.lblHelp_BuyNowURL.Size = New System.Drawing.Size(14, 14)
        Me.lblHelp_BuyNowURL.TabIndex = 21
        Me.lblHelp_BuyNowURL.Text = "?"
        '
        'txtBuyNowURL
        '
        Me.txtBuyNowURL.Location = New System.Drawing.Point(94, 59)
        Me.txtBuyNowURL.Name = "txtBuyNowURL"
        Me.txtBuyNowURL.Size = New System.Drawing.Size(206, 20)
        Me.txtBuyNowURL.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(14, 62)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Buy Now URL:"
        '
        'chkSplitTextBoxes
        '
        Me.chkSplitTextBoxes.AutoSize = True
        Me.chkSplitTextBoxes.Location = New System.Drawing.Point(206, 142)
        Me.chkSplitTextBoxes.Name = "chkSplitTextBoxes"
        Me.chkSplitTextBoxes.Size = New System.Drawing.Size(97, 17)
        Me.chkSplitTextBoxes.TabIndex = 6
        Me.chkSplitTextBoxes.Text = "Split Textboxes"
        Me.chkSplitTextBoxes.UseVisualStyleBackColor = True
        '
        'chkSingleTextbox
        '
        Me.chkSingleTextbox.AutoSize = True
        Me.chkSingleTextbox.Checked = True
        Me.chkSingleTextbox.Location = New System.Drawing.Point(94, 142)
        Me.chkSingleTextbox.Name = "chkSingleTextbox"
        Me.chkSingleTextbox.Size = New System.Drawing.Size(95, 17)
        Me.chkSingleTextbox.TabIndex = 5
        Me.chkSingleTextbox.TabStop = True
        Me.chkSingleTextbox.Text = "Single Textbox"
        Me.chkSingleTextbox.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 143)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "License Input:"
        '
        'lblHelp_SupportEmail
        '
        Me.lblHelp_SupportEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHelp_SupportEmail.AutoSize = True
        Me.lblHelp_SupportEmail.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp_SupportEmail.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblHelp_SupportEmail.Location = New System.Drawing.Point(303, 40)
        Me.lblHelp_SupportEmail.Name = "lblHelp_SupportEmail"
        Me.lblHelp_SupportEmail.Size = New System.Drawing.Size(14, 14)
        Me.lblHelp_SupportEmail.TabIndex = 15
        Me.lblHelp_SupportEmail.Text = "?"
        '
        'txtSupportEmailAddress
        '
        Me.txtSupportEmailAddress.Location = New System.Drawing.Point(94, 36)
        Me.txtSupportEmailAddress.Name = "txtSupportEmailAddress"
        Me.txtSupportEmailAddress.Size = New System.Drawing.Size(206, 20)
        Me.txtSupportEmailAddress.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(17, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Support Email:"
        '
        'lblHelp_RegistryPath
        '
        Me.lblHelp_RegistryPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHelp_RegistryPath.AutoSize = True
        Me.lblHelp_RegistryPath.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp_RegistryPath.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblHelp_RegistryPath.Location = New System.Drawing.Point(303, 85)
        Me.lblHelp_RegistryPath.Name = "lblHelp_RegistryPath"
        Me.lblHelp_RegistryPath.Size = New System.Drawing.Size(14, 14)
        Me.lblHelp_RegistryPath.TabIndex = 12
        Me.lblHelp_RegistryPath.Text = "?"
        '
        'txtRegistryFolder
        '
        Me.txtRegistryFolder.Location = New System.Drawing.Point(94, 82)
        Me.txtRegistryFolder.Name = "txtRegistryFolder"
        Me.txtRegistryFolder.Size = New System.Drawing.Size(206, 20)
        Me.txtRegistryFolder.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 85)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Registry Path:"
        '
        'txtWebPageURL
        '
        Me.txtWebPageURL.Location = New System.Drawing.Point(94, 13)
        Me.txtWebPageURL.Name = "txtWebPageURL"
        Me.txtWebPageURL.Size = New System.Drawing.Size(206, 20)
        Me.txtWebPageURL.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(86, 13)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Web Page URL:"
        '
        'lblHelp_WebPageURL
        '
        Me.lblHelp_WebPageURL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHelp_WebPageURL.AutoSize = True
        Me.lblHelp_WebPageURL.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp_WebPageURL.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblHelp_WebPageURL.Location = New System.Drawing.Point(303, 15)
        Me.lblHelp_WebPageURL.Name = "lblHelp_WebPageURL"
        Me.lblHelp_WebPageURL.Size = New System.Drawing.Size(14, 14)
        Me.lblHelp_WebPageURL.TabIndex = 10
        Me.lblHelp_WebPageURL.Text = "?"
        '
        'frmAdvancedWrapperOptions
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(321, 227)
        Me.Controls.Add(Me.grpAdvancedSettings)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAdvancedWrapperOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Advanced Wrapper Options"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.grpAdvancedSettings.ResumeLayout(False)
        Me.grpAdvancedSettings.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents grpAdvancedSettings As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtRegistryFolder As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtWebPageURL As System.Windows.Forms.TextBox
    Friend WithEvents lblHelp_RegistryPath As System.Windows.Forms.Label
    Friend WithEvents lblHelp_WebPageURL As System.Windows.Forms.Label
    Friend WithEvents lblHelp_SupportEmail As System.Windows.Forms.Label
    Friend WithEvents txtSupportEmailAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkSplitTextBoxes As System.Windows.Forms.RadioButton
    Friend WithEvents chkSingleTextbox As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblHelp_BuyNowURL As System.Windows.Forms.Label
    Friend WithEvents txtBuyNowURL As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblHelp_TextBoxFormat As System.Windows.Forms.Label
    Friend WithEvents tp As System.Windows.Forms.ToolTip
    Friend WithEvents chkAlwaysDelete As System.Windows.Forms.CheckBox
    Friend WithEvents lblHelp_AlwaysDelete As System.Windows.Forms.Label
    Friend WithEvents lblHelp_UseHKLM As System.Windows.Forms.Label
    Friend WithEvents chkUseHKLM As System.Windows.Forms.CheckBox

End Class
