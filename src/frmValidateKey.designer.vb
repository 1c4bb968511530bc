<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmValidateKey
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmValidateKey))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.lblValidStatus = New System.Windows.Forms.Label
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblKey = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblDateCreated = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblDateExpires = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblIsValidVersion = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblUsesFeatureLocking = New System.Windows.Forms.Label
        Me.lblFeaturesUnlocked = New System.Windows.Forms.Label
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.chkFeature2 = New System.Windows.Forms.CheckBox
        Me.chkFeature1 = New System.Windows.Forms.CheckBox
        Me.chkFeature4 = New System.Windows.Forms.CheckBox
        Me.chkFeature3 = New System.Windows.Forms.CheckBox
        Me.chkFeature5 = New System.Windows.Forms.CheckBox
        Me.txtUserDescriptions = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.picLicenceValidImage = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.picValidStatus = New System.Windows.Forms.PictureBox
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.picLicenceValidImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picValidStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(257, 404)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Close"
        '
        'lblValidStatus
        '
        Me.lblValidStatus.AutoSize = True
        Me.lblValidStatus.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValidStatus.ForeColor = System.Drawing.Color.Red
        Me.lblValidStatus.Location = New System.Drawing.Point(126, 34)
        Me.lblValidStatus.Name = "lblValidStatus"
        Me.lblValidStatus.Size = New System.Drawing.Size(286, 25)
        Me.lblValidStatus.TabIndex = 2
        Me.lblValidStatus.Text = "The License Key is Invalid"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 126.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label17, 0, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblKey, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblDateCreated, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label5, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.lblDateExpires, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label7, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.lblIsValidVersion, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label9, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.lblUsesFeatureLocking, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.lblFeaturesUnlocked, 1, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel3, 1, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.txtUserDescriptions, 1, 7)
        Me.TableLayoutPanel2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(12, 101)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 9
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 78.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 91.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(391, 297)
        Me.TableLayoutPanel2.TabIndex = 3
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label17.Location = New System.Drawing.Point(3, 198)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 91)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "Freeform Text:  "
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Key: "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKey
        '
        Me.lblKey.AutoSize = True
        Me.lblKey.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblKey.Location = New System.Drawing.Point(129, 0)
        Me.lblKey.Name = "lblKey"
        Me.lblKey.Size = New System.Drawing.Size(67, 20)
        Me.lblKey.TabIndex = 2
        Me.lblKey.Text = "Key Here"
        Me.lblKey.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(3, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Date Created: "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateCreated
        '
        Me.lblDateCreated.AutoSize = True
        Me.lblDateCreated.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblDateCreated.Location = New System.Drawing.Point(129, 20)
        Me.lblDateCreated.Name = "lblDateCreated"
        Me.lblDateCreated.Size = New System.Drawing.Size(131, 20)
        Me.lblDateCreated.TabIndex = 3
        Me.lblDateCreated.Text = "Date Created Here"
        Me.lblDateCreated.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(3, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 20)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Date Expires: "
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDateExpires
        '
        Me.lblDateExpires.AutoSize = True
        Me.lblDateExpires.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblDateExpires.Location = New System.Drawing.Point(129, 40)
        Me.lblDateExpires.Name = "lblDateExpires"
        Me.lblDateExpires.Size = New System.Drawing.Size(125, 20)
        Me.lblDateExpires.TabIndex = 5
        Me.lblDateExpires.Text = "Date Expires Here"
        Me.lblDateExpires.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Location = New System.Drawing.Point(3, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 20)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Is Valid: "
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIsValidVersion
        '
        Me.lblIsValidVersion.AutoSize = True
        Me.lblIsValidVersion.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblIsValidVersion.Location = New System.Drawing.Point(129, 60)
        Me.lblIsValidVersion.Name = "lblIsValidVersion"
        Me.lblIsValidVersion.Size = New System.Drawing.Size(91, 20)
        Me.lblIsValidVersion.TabIndex = 7
        Me.lblIsValidVersion.Text = "Is Valid Here"
        Me.lblIsValidVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label9.Location = New System.Drawing.Point(3, 80)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 20)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Uses Features: "
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUsesFeatureLocking
        '
        Me.lblUsesFeatureLocking.AutoSize = True
        Me.lblUsesFeatureLocking.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblUsesFeatureLocking.Location = New System.Drawing.Point(129, 80)
        Me.lblUsesFeatureLocking.Name = "lblUsesFeatureLocking"
        Me.lblUsesFeatureLocking.Size = New System.Drawing.Size(184, 20)
        Me.lblUsesFeatureLocking.TabIndex = 9
        Me.lblUsesFeatureLocking.Text = "Uses Feature Locking Here"
        Me.lblUsesFeatureLocking.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFeaturesUnlocked
        '
        Me.lblFeaturesUnlocked.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFeaturesUnlocked.Location = New System.Drawing.Point(129, 100)
        Me.lblFeaturesUnlocked.Name = "lblFeaturesUnlocked"
        Me.lblFeaturesUnlocked.Size = New System.Drawing.Size(259, 20)
        Me.lblFeaturesUnlocked.TabIndex = 10
        Me.lblFeaturesUnlocked.Text = "Features Unlocked: "
        Me.lblFeaturesUnlocked.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.chkFeature2, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.chkFeature1, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.chkFeature4, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.chkFeature3, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.chkFeature5, 0, 2)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(129, 123)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(259, 72)
        Me.TableLayoutPanel3.TabIndex = 22
        '
        'chkFeature2
        '
        Me.chkFeature2.AutoSize = True
        Me.chkFeature2.Location = New System.Drawing.Point(132, 3)
        Me.chkFeature2.Name = "chkFeature2"
        Me.chkFeature2.Size = New System.Drawing.Size(91, 18)
        Me.chkFeature2.TabIndex = 2
        Me.chkFeature2.Text = "Feature 2"
        Me.chkFeature2.UseVisualStyleBackColor = True
        '
        'chkFeature1
        '
        Me.chkFeature1.AutoSize = True
        Me.chkFeature1.Location = New System.Drawing.Point(3, 3)
        Me.chkFeature1.Name = "chkFeature1"
        Me.chkFeature1.Size = New System.Drawing.Size(91, 18)
        Me.chkFeature1.TabIndex = 0
        Me.chkFeature1.Text = "Feature 1"
        Me.chkFeature1.UseVisualStyleBackColor = True
        '
        'chkFeature4
        '
        Me.chkFeature4.AutoSize = True
        Me.chkFeature4.Location = New System.Drawing.Point(132, 27)
        Me.chkFeature4.Name = "chkFeature4"
        Me.chkFeature4.Size = New System.Drawing.Size(91, 18)
        Me.chkFeature4.TabIndex = 3
        Me.chkFeature4.Text = "Feature 4"
        Me.chkFeature4.UseVisualStyleBackColor = True
        '
        'chkFeature3
        '
        Me.chkFeature3.AutoSize = True
        Me.chkFeature3.Location = New System.Drawing.Point(3, 27)
        Me.chkFeature3.Name = "chkFeature3"
        Me.chkFeature3.Size = New System.Drawing.Size(91, 18)
        Me.chkFeature3.TabIndex = 1
        Me.chkFeature3.Text = "Feature 3"
        Me.chkFeature3.UseVisualStyleBackColor = True
        '
        'chkFeature5
        '
        Me.chkFeature5.AutoSize = True
        Me.chkFeature5.Location = New System.Drawing.Point(3, 51)
        Me.chkFeature5.Name = "chkFeature5"
        Me.chkFeature5.Size = New System.Drawing.Size(91, 18)
        Me.chkFeature5.TabIndex = 4
        Me.chkFeature5.Text = "Feature 5"
        Me.chkFeature5.UseVisualStyleBackColor = True
        '
        'txtUserDescriptions
        '
        Me.txtUserDescriptions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtUserDescriptions.Location = New System.Drawing.Point(129, 201)
        Me.txtUserDescriptions.Multiline = True
        Me.txtUserDescriptions.Name = "txtUserDescriptions"
        Me.txtUserDescriptions.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtUserDescriptions.Size = New System.Drawing.Size(259, 85)
        Me.txtUserDescriptions.TabIndex = 23
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel4.ColumnCount = 3
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 34.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.CheckBox3, 1, 0)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(69, 3)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(60, 14)
        Me.CheckBox3.TabIndex = 1
        Me.CheckBox3.Text = "Feature 1"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(3, 3)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(33, 9)
        Me.CheckBox4.TabIndex = 0
        Me.CheckBox4.Text = "Feature 1"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'picLicenceValidImage
        '
        Me.picLicenceValidImage.Image = My.Resources.Resources.reg
        Me.picLicenceValidImage.InitialImage = CType(resources.GetObject("picLicenceValidImage.InitialImage"), System.Drawing.Image)
        Me.picLicenceValidImage.Location = New System.Drawing.Point(12, 3)
        Me.picLicenceValidImage.Name = "picLicenceValidImage"
        Me.picLicenceValidImage.Size = New System.Drawing.Size(108, 92)
        Me.picLicenceValidImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picLicenceValidImage.TabIndex = 5
        Me.picLicenceValidImage.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.green
        Me.PictureBox1.InitialImage = CType(resources.GetObject("PictureBox1.InitialImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(108, 92)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'picValidStatus
        '
        Me.picValidStatus.Image = My.Resources.Resources.blue
        Me.picValidStatus.InitialImage = CType(resources.GetObject("picValidStatus.InitialImage"), System.Drawing.Image)
        Me.picValidStatus.Location = New System.Drawing.Point(12, 3)
        Me.picValidStatus.Name = "picValidStatus"
        Me.picValidStatus.Size = New System.Drawing.Size(108, 92)
        Me.picValidStatus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picValidStatus.TabIndex = 1
        Me.picValidStatus.TabStop = False
        Me.picValidStatus.Visible = False
        '
        'frmValidateKey
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(415, 445)
        Me.Controls.Add(Me.picLicenceValidImage)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.lblValidStatus)
        Me.Controls.Add(Me.picValidStatus)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmValidateKey"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Key Validation Form"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        CType(Me.picLicenceValidImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picValidStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents picValidStatus As System.Windows.Forms.PictureBox
    Friend WithEvents lblValidStatus As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblKey As System.Windows.Forms.Label
    Friend WithEvents lblDateCreated As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblFeaturesUnlocked As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblDateExpires As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblIsValidVersion As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblUsesFeatureLocking As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents chkFeature5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkFeature4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkFeature2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkFeature1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkFeature3 As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents txtUserDescriptions As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents picLicenceValidImage As System.Windows.Forms.PictureBox

End Class
