<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWrapper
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
        Me.lblFilePath = New System.Windows.Forms.Label()
        Me.txtFilePath = New System.Windows.Forms.TextBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.lblPrivateKey = New System.Windows.Forms.Label()
        Me.txtPrivateKey = New System.Windows.Forms.TextBox()
        Me.chkViewChrs = New System.Windows.Forms.CheckBox()
        Me.btnAdvancedOptions = New System.Windows.Forms.Button()
        Me.btnWrap = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.ofdApplication = New System.Windows.Forms.OpenFileDialog()
        Me.sfdWrapped = New System.Windows.Forms.SaveFileDialog()
        Me.SuspendLayout()
        '
        'lblFilePath
        '
        Me.lblFilePath.AutoSize = True
        Me.lblFilePath.Location = New System.Drawing.Point(12, 15)
        Me.lblFilePath.Name = "lblFilePath"
        Me.lblFilePath.Size = New System.Drawing.Size(107, 13)
        Me.lblFilePath.TabIndex = 0
        Me.lblFilePath.Text = "Application to wrap:"
        '
        'txtFilePath
        '
        Me.txtFilePath.Location = New System.Drawing.Point(125, 12)
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.Size = New System.Drawing.Size(270, 20)
        Me.txtFilePath.TabIndex = 1
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(401, 10)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowse.TabIndex = 2
        Me.btnBrowse.Text = "Browse..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'lblPrivateKey
        '
        Me.lblPrivateKey.AutoSize = True
        Me.lblPrivateKey.Location = New System.Drawing.Point(12, 44)
        Me.lblPrivateKey.Name = "lblPrivateKey"
        Me.lblPrivateKey.Size = New System.Drawing.Size(64, 13)
        Me.lblPrivateKey.TabIndex = 3
        Me.lblPrivateKey.Text = "Private Key:"
        '
        'txtPrivateKey
        '
        Me.txtPrivateKey.Location = New System.Drawing.Point(125, 41)
        Me.txtPrivateKey.Name = "txtPrivateKey"
        Me.txtPrivateKey.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPrivateKey.Size = New System.Drawing.Size(270, 20)
        Me.txtPrivateKey.TabIndex = 4
        '
        'chkViewChrs
        '
        Me.chkViewChrs.AutoSize = True
        Me.chkViewChrs.Location = New System.Drawing.Point(125, 67)
        Me.chkViewChrs.Name = "chkViewChrs"
        Me.chkViewChrs.Size = New System.Drawing.Size(99, 17)
        Me.chkViewChrs.TabIndex = 5
        Me.chkViewChrs.Text = "View Characters"
        Me.chkViewChrs.UseVisualStyleBackColor = True
        '
        'btnAdvancedOptions
        '
        Me.btnAdvancedOptions.Location = New System.Drawing.Point(12, 100)
        Me.btnAdvancedOptions.Name = "btnAdvancedOptions"
        Me.btnAdvancedOptions.Size = New System.Drawing.Size(130, 26)
        Me.btnAdvancedOptions.TabIndex = 6
        Me.btnAdvancedOptions.Text = "Advanced Options..."
        Me.btnAdvancedOptions.UseVisualStyleBackColor = True
        '
        'btnWrap
        '
        Me.btnWrap.Location = New System.Drawing.Point(320, 100)
        Me.btnWrap.Name = "btnWrap"
        Me.btnWrap.Size = New System.Drawing.Size(75, 26)
        Me.btnWrap.TabIndex = 7
        Me.btnWrap.Text = "Wrap"
        Me.btnWrap.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(401, 100)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 26)
        Me.btnClose.TabIndex = 8
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(12, 136)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(464, 30)
        Me.lblStatus.TabIndex = 9
        '
        'ofdApplication
        '
        Me.ofdApplication.Filter = "Applications (*.exe)|*.exe|All files (*.*)|*.*"
        Me.ofdApplication.Title = "Choose the application to wrap"
        '
        'sfdWrapped
        '
        Me.sfdWrapped.DefaultExt = "exe"
        Me.sfdWrapped.Filter = "Applications (*.exe)|*.exe"
        Me.sfdWrapped.Title = "Save the wrapped application as"
        '
        'frmWrapper
        '
        Me.AcceptButton = Me.btnWrap
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(488, 175)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnWrap)
        Me.Controls.Add(Me.btnAdvancedOptions)
        Me.Controls.Add(Me.chkViewChrs)
        Me.Controls.Add(Me.txtPrivateKey)
        Me.Controls.Add(Me.lblPrivateKey)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.txtFilePath)
        Me.Controls.Add(Me.lblFilePath)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWrapper"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "License Wrapper"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFilePath As System.Windows.Forms.Label
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents lblPrivateKey As System.Windows.Forms.Label
    Friend WithEvents txtPrivateKey As System.Windows.Forms.TextBox
    Friend WithEvents chkViewChrs As System.Windows.Forms.CheckBox
    Friend WithEvents btnAdvancedOptions As System.Windows.Forms.Button
    Friend WithEvents btnWrap As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents ofdApplication As System.Windows.Forms.OpenFileDialog
    Friend WithEvents sfdWrapped As System.Windows.Forms.SaveFileDialog
End Class
