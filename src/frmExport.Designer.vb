<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExport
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.grpExportFormat = New System.Windows.Forms.GroupBox
        Me.optExportDest_File = New System.Windows.Forms.RadioButton
        Me.optExportDest_Clipboard = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.optFormat_Tab = New System.Windows.Forms.RadioButton
        Me.optFormat_Pipe = New System.Windows.Forms.RadioButton
        Me.optFormat_Comma = New System.Windows.Forms.RadioButton
        Me.optFormat_NewLine = New System.Windows.Forms.RadioButton
        Me.objSaveDialog = New System.Windows.Forms.SaveFileDialog
        Me.TableLayoutPanel1.SuspendLayout()
        Me.grpExportFormat.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(210, 117)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(76, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 6
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(3, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 5
        Me.Cancel_Button.Text = "Cancel"
        '
        'grpExportFormat
        '
        Me.grpExportFormat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpExportFormat.Controls.Add(Me.optExportDest_File)
        Me.grpExportFormat.Controls.Add(Me.optExportDest_Clipboard)
        Me.grpExportFormat.Location = New System.Drawing.Point(3, 1)
        Me.grpExportFormat.Name = "grpExportFormat"
        Me.grpExportFormat.Size = New System.Drawing.Size(362, 50)
        Me.grpExportFormat.TabIndex = 1
        Me.grpExportFormat.TabStop = False
        Me.grpExportFormat.Text = "Export Destination"
        '
        'optExportDest_File
        '
        Me.optExportDest_File.AutoSize = True
        Me.optExportDest_File.Location = New System.Drawing.Point(144, 19)
        Me.optExportDest_File.Name = "optExportDest_File"
        Me.optExportDest_File.Size = New System.Drawing.Size(41, 17)
        Me.optExportDest_File.TabIndex = 1
        Me.optExportDest_File.Text = "File"
        Me.optExportDest_File.UseVisualStyleBackColor = True
        '
        'optExportDest_Clipboard
        '
        Me.optExportDest_Clipboard.AutoSize = True
        Me.optExportDest_Clipboard.Checked = True
        Me.optExportDest_Clipboard.Location = New System.Drawing.Point(9, 19)
        Me.optExportDest_Clipboard.Name = "optExportDest_Clipboard"
        Me.optExportDest_Clipboard.Size = New System.Drawing.Size(69, 17)
        Me.optExportDest_Clipboard.TabIndex = 0
        Me.optExportDest_Clipboard.TabStop = True
        Me.optExportDest_Clipboard.Text = "Clipboard"
        Me.optExportDest_Clipboard.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.optFormat_Tab)
        Me.GroupBox1.Controls.Add(Me.optFormat_Pipe)
        Me.GroupBox1.Controls.Add(Me.optFormat_Comma)
        Me.GroupBox1.Controls.Add(Me.optFormat_NewLine)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(362, 50)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Format"
        '
        'optFormat_Tab
        '
        Me.optFormat_Tab.AutoSize = True
        Me.optFormat_Tab.Location = New System.Drawing.Point(239, 19)
        Me.optFormat_Tab.Name = "optFormat_Tab"
        Me.optFormat_Tab.Size = New System.Drawing.Size(96, 17)
        Me.optFormat_Tab.TabIndex = 5
        Me.optFormat_Tab.Text = "Tab Separated"
        Me.optFormat_Tab.UseVisualStyleBackColor = True
        '
        'optFormat_Pipe
        '
        Me.optFormat_Pipe.AutoSize = True
        Me.optFormat_Pipe.Location = New System.Drawing.Point(177, 19)
        Me.optFormat_Pipe.Name = "optFormat_Pipe"
        Me.optFormat_Pipe.Size = New System.Drawing.Size(46, 17)
        Me.optFormat_Pipe.TabIndex = 4
        Me.optFormat_Pipe.Text = "Pipe"
        Me.optFormat_Pipe.UseVisualStyleBackColor = True
        '
        'optFormat_Comma
        '
        Me.optFormat_Comma.AutoSize = True
        Me.optFormat_Comma.Location = New System.Drawing.Point(101, 19)
        Me.optFormat_Comma.Name = "optFormat_Comma"
        Me.optFormat_Comma.Size = New System.Drawing.Size(60, 17)
        Me.optFormat_Comma.TabIndex = 3
        Me.optFormat_Comma.Text = "Comma"
        Me.optFormat_Comma.UseVisualStyleBackColor = True
        '
        'optFormat_NewLine
        '
        Me.optFormat_NewLine.AutoSize = True
        Me.optFormat_NewLine.Checked = True
        Me.optFormat_NewLine.Location = New System.Drawing.Point(9, 19)
        Me.optFormat_NewLine.Name = "optFormat_NewLine"
        Me.optFormat_NewLine.Size = New System.Drawing.Size(70, 17)
        Me.optFormat_NewLine.TabIndex = 2
        Me.optFormat_NewLine.TabStop = True
        Me.optFormat_NewLine.Text = "New Line"
        Me.optFormat_NewLine.UseVisualStyleBackColor = True
        '
        'objSaveDialog
        '
        Me.objSaveDialog.FileName = "SerialKeyMaker.txt"
        Me.objSaveDialog.Filter = "(*.txt)|*.txt|All Files (*.*)|*.*"
        Me.objSaveDialog.Title = "Create Export File"
        '
        'frmExport
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(368, 158)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpExportFormat)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmExport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Export Keys"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.grpExportFormat.ResumeLayout(False)
        Me.grpExportFormat.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents grpExportFormat As System.Windows.Forms.GroupBox
    Friend WithEvents optExportDest_File As System.Windows.Forms.RadioButton
    Friend WithEvents optExportDest_Clipboard As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optFormat_Comma As System.Windows.Forms.RadioButton
    Friend WithEvents optFormat_NewLine As System.Windows.Forms.RadioButton
    Friend WithEvents optFormat_Pipe As System.Windows.Forms.RadioButton
    Friend WithEvents objSaveDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents optFormat_Tab As System.Windows.Forms.RadioButton

End Class
