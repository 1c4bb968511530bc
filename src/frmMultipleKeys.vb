' A Windows Forms window that lists generated keys and lets the user copy, validate and export
' them. A list selection runs SelectKey and ChangeHeading, which fill the text box and the group
' heading, and text box changes switch the copy and validate buttons on or off. Status messages go
' through UpdateFormStatus, which restarts a timer that blanks the first status panel after three
' seconds. Validation sends the private key and machine key given to the constructor to the
' extension worker and shows the result modally. Export opens a non-modal frmExport, whose
' ExportFinished event reports back and stores the exported path for later viewing.
Option Explicit On
Option Strict On

Imports GALMEZA.SerialKeyMaker.Utility.API.Extension

Public Class frmMultipleKeys

#Region " Member Variables "
    Private m_objLogObject As Utility.API.classLogging
    Private m_objUIWorkerObject As classUIWorkerObject
    Private m_objExtensionWorkerObject As Utility.API.Extension.ExtensionWorkerObject
    ''' <summary>
    ''' The private key and machine key are kept only so that the validate button and the validate
    ''' menu item can pass them to GetValidatedKey.
    ''' </summary>
    Private m_strPrivateKey As String
    Private m_intMachineKey As Integer

    ''' <summary>
    ''' Created on demand through FormStatusCleaner. WithEvents lets the Tick handler below clear
    ''' the status text.
    ''' </summary>
    Private WithEvents m_tmrFormStatusCleaner As Timer
    ''' <summary>
    ''' Replaced on every export. Because the field is WithEvents, only the most recently opened
    ''' export form's ExportFinished event reaches this form.
    ''' </summary>
    Private WithEvents m_frmExport As frmExport

    ''' <summary>
    ''' UpdateFormStatus multiplies this by 1000 to get milliseconds, so 3 gives a 3000 ms timer
    ''' interval.
    ''' </summary>
    Const mc_intFormStatusCleanUpInterval As Integer = 3 '3 second

#End Region

#Region " Constructors and Classes "
    ''' <summary>
    ''' The designer needs this constructor. It leaves the worker objects, key and log unset.
    ''' </summary>
    Private Sub New()
        ' required
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' The machine key defaults to 0 and is passed unchanged to every validation.
    ''' </summary>
    Friend Sub New(ByVal p_objUIWorkerObject As classUIWorkerObject, _
                   ByVal p_objExtensionWorkerObject As Utility.API.Extension.ExtensionWorkerObject, _
                   ByVal p_strPrivateKey As String, _
                   ByVal p_objLogObject As Utility.API.classLogging, _
                   Optional ByVal p_intMachineKey As Integer = 0)
        InitializeComponent()

        m_objUIWorkerObject = p_objUIWorkerObject
        m_objExtensionWorkerObject = p_objExtensionWorkerObject

        m_strPrivateKey = p_strPrivateKey
        m_objLogObject = p_objLogObject

        m_intMachineKey = p_intMachineKey
    End Sub
#End Region

#Region " Properties "
    Private ReadOnly Property FormStatusCleaner() As Timer
        Get
            ' Assigning through the WithEvents field also attaches the Tick handler to the new
            ' timer.
            If m_tmrFormStatusCleaner Is Nothing Then
                m_tmrFormStatusCleaner = New Timer()
            End If
            Return m_tmrFormStatusCleaner
        End Get
    End Property
#End Region

#Region " Methods "
    Private Sub SelectKey()
        ' sanitise
        Dim strCurrentKey As String = String.Empty
        Dim strCurrentKeyLabel As String = String.Empty

        ' When several rows are selected, the first selected item is used. TryCast yields Nothing
        ' for a non-string item, so nothing is updated.
        If lstMultipleKeys.SelectedItems.Count > 1 Then
            strCurrentKey = TryCast(lstMultipleKeys.SelectedItems(0), String)
        Else
            strCurrentKey = TryCast(lstMultipleKeys.SelectedItem, String)
        End If

        If String.IsNullOrEmpty(strCurrentKey) = False Then
            ' set the row in Text Box
            Me.txtValidate.Text = strCurrentKey
            strCurrentKeyLabel = strCurrentKey

            ' update the tooltip with the current line
            ' sanitise
            If strCurrentKeyLabel.Length > 25 Then
                strCurrentKeyLabel = String.Format("{0}...", strCurrentKeyLabel.Substring(0, 23))
            End If
            Me.tpMain.SetToolTip(Me.btnCopy, String.Format("Copy {0} to the clipboard.", strCurrentKeyLabel))
            Me.tpMain.SetToolTip(Me.btnValidate, String.Format("Validate that {0} is a valid key.", strCurrentKeyLabel))
        End If

    End Sub

    ''' <summary>
    ''' Stopping the timer before setting the text restarts the countdown, so each new message stays
    ''' a full three seconds. Any exception is swallowed, and the status then stays unchanged.
    ''' </summary>
    Friend Sub UpdateFormStatus(ByVal p_strText As String)
        ' updates the main status strip on the form.
        Try
            FormStatusCleaner.Stop()
            If Me.sbMain.Items.Count > 0 Then
                Me.sbMain.Items.Item(0).Text = p_strText
            End If
            FormStatusCleaner.Interval = mc_intFormStatusCleanUpInterval * 1000
            FormStatusCleaner.Start()
        Catch ex As Exception

        End Try
    End Sub

    Friend Sub CopyToClipBoard(ByVal p_strText As String)
        Dim strShortTextLabel As String = String.Empty
        ' Empty or Nothing text never reaches Clipboard.SetText. The status reports that there is
        ' nothing to copy instead.
        If String.IsNullOrEmpty(p_strText) = False Then
            Clipboard.SetText(p_strText)

            strShortTextLabel = p_strText
            If strShortTextLabel.Length > 25 Then
                strShortTextLabel = String.Format("{0}...", strShortTextLabel.Substring(0, 23))
            End If
            UpdateFormStatus(String.Format("{0} copied to clipboard.", strShortTextLabel))
        Else
            UpdateFormStatus("Nothing to copy.")
        End If
    End Sub

    ''' <summary>
    ''' This overload lets the caller supply the status message. RightClickCopy uses it to report
    ''' the number of keys copied.
    ''' </summary>
    Friend Sub CopyToClipBoard(ByVal p_strText As String, ByVal p_strStatusMessage As String)
        If String.IsNullOrEmpty(p_strText) = False Then
            Clipboard.SetText(p_strText)
            UpdateFormStatus(p_strStatusMessage)
        Else
            UpdateFormStatus("Nothing to copy.")
        End If
    End Sub

    Public Sub ChangeHeading()
        Dim strCurrentRowIndex As String = "none"
        Dim strMultiRow As String = String.Empty

        If lstMultipleKeys.SelectedItem IsNot Nothing Then
            ' SelectedIndex is zero-based, so adding 1 gives the row number shown to the user.
            strCurrentRowIndex = (lstMultipleKeys.SelectedIndex + 1).ToString
        Else
            strCurrentRowIndex = "None"
        End If

        If lstMultipleKeys.SelectedItems.Count > 1 Then
            strMultiRow = " :: " & lstMultipleKeys.SelectedItems.Count & " Items Selected)"
        Else
            strMultiRow = String.Format(" :: Item Selected: {0})", strCurrentRowIndex)
        End If

        ' With 5 items and row 3 selected, the heading reads "Multiple Keys (Total:5 :: Item
        ' Selected: 3)". With two rows selected it reads "Multiple Keys (Total:5 :: 2 Items
        ' Selected)".
        grpMultipleKeys.Text = "Multiple Keys (Total:" & lstMultipleKeys.Items.Count & strMultiRow
    End Sub

    Private Sub EnableValidateButtons()
        Dim blnEnable As Boolean = False
        ' Runs on each TextChanged, so the copy and validate buttons are enabled only while the
        ' text box holds text.
        blnEnable = (txtValidate.TextLength > 0)
        btnCopy.Enabled = blnEnable
        btnValidate.Enabled = blnEnable
    End Sub

    Private Sub EnableExportButton()
        Dim blnEnable As Boolean = False
        ' Refreshed from the ValueMemberChanged handler, so the export button follows the item
        ' count at that point.
        blnEnable = (lstMultipleKeys.Items.Count > 0)
        btnExport.Enabled = blnEnable
    End Sub

    Private Sub ExportKeys()
        ' The list box itself is handed to the export form, which reads the keys from it.
        m_frmExport = New frmExport(m_objUIWorkerObject, m_objLogObject, lstMultipleKeys)
        ' this puts the forms adjactly to each other
        m_frmExport.Left = Me.Left - 20
        m_frmExport.Top = Me.Top + 100
        m_frmExport.Show()
    End Sub

    Private Sub RightClickCopy()
        Dim strCurrentKey As String = String.Empty
        Dim strResult As String = String.Empty
        Dim intRowCount As Integer = 0

        If lstMultipleKeys.SelectedItems IsNot Nothing Then
            If lstMultipleKeys.SelectedItems.Count > 0 Then
                strResult = lstMultipleKeys.SelectedItems.Count.ToString & " keys copied to clipboard with a "","" separator."
                strCurrentKey = String.Empty

                ' For Each As String casts each selected item to String.
                For Each i As String In lstMultipleKeys.SelectedItems

                    intRowCount += 1

                    strCurrentKey &= i

                    ' A comma is added after every item except the last. Items "A", "B", "C" give
                    ' "A,B,C" and the message "3 keys copied to clipboard with a "," separator."
                    If intRowCount < lstMultipleKeys.SelectedItems.Count Then
                        strCurrentKey &= ","
                    End If
                Next

                ' copy to clipboard
                CopyToClipBoard(strCurrentKey, strResult)
            Else
                UpdateFormStatus("Nothing to copy.  Please select from the list.")
            End If
        Else
            UpdateFormStatus("Nothing to copy.  Please select from the list.")
        End If
    End Sub

    Private Sub OpenLastExportedFile()
        Dim strExportedFile As String = String.Empty
        ' Reads the path that m_frmExport_ExportFinished saved through the same worker object.
        strExportedFile = m_objUIWorkerObject.GetLastExportedFile
        If String.IsNullOrEmpty(strExportedFile) = False Then
            Dim frmTempLog As New frmLog(strExportedFile)
            frmTempLog.Text = "Last Exported Log File: " & strExportedFile
            ' The viewer is modal and is disposed once it closes.
            frmTempLog.ShowDialog()
            frmTempLog.Dispose()
        Else
            UpdateFormStatus("Exported file not found.")
        End If
    End Sub

    Private Sub LoadToolTips()
        With Me.tpMain
            ' IsBalloon and the icon apply to every tip on tpMain, including the tips SelectKey
            ' sets later.
            .IsBalloon = True
            .ToolTipIcon = ToolTipIcon.Info
            ' Export Button
            .ToolTipTitle = "Export"
            .SetToolTip(Me.btnExport, "Export all the keys to either the clipboard or to a file.")
            ' Copy button
            .ToolTipTitle = ""
            .SetToolTip(Me.btnCopy, "Copy the key in the text box to the clipboard.")
        End With
    End Sub
#End Region

#Region " Event Handlers "
    Private Sub lstMultipleKeys_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstMultipleKeys.SelectedIndexChanged
        ' SelectKey fills the text box first, which in turn enables the buttons through
        ' TextChanged. The heading and the context menu are updated after it.
        SelectKey()
        ChangeHeading()
        ' right click on multi item enable
        If lstMultipleKeys.SelectedItems.Count > 0 Then
            CopySelectedItemsToolStripMenuItem.Enabled = True
        Else
            CopySelectedItemsToolStripMenuItem.Enabled = False
        End If
        ' right click, validate enable
        If lstMultipleKeys.SelectedItems.Count > 1 Then
            ValidateSelectedKeyToolStripMenuItem.Enabled = False
        Else
            ValidateSelectedKeyToolStripMenuItem.Enabled = True
        End If
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        CopyToClipBoard(txtValidate.Text)
    End Sub

    Private Sub m_tmrFormStatusCleaner_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_tmrFormStatusCleaner.Tick
        Try
            If Me.sbMain.Items.Count > 0 Then
                Me.sbMain.Items.Item(0).Text = ""
            End If
            ' Stopping here makes each UpdateFormStatus call clear the status only once.
            m_tmrFormStatusCleaner.Stop()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnValidate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnValidate.Click
        ' Validates the text box contents, which may have been edited since the list selection
        ' filled them.
        ValidateKey(m_strPrivateKey, txtValidate.Text, m_intMachineKey)
    End Sub

    ''' <summary>
    ''' Public, so callers can validate any key with any private key and machine code, not only the
    ''' form's own.
    ''' </summary>
    Public Sub ValidateKey(ByVal p_strPrivateKey As String, ByVal p_strKey As String, Optional ByVal p_intMachineCode As Integer = 0)
        Dim objValidateKey As Utility.API.ValidatedKey = Nothing
        objValidateKey = Me.m_objExtensionWorkerObject.GetValidatedKey(p_strPrivateKey, p_strKey, p_intMachineCode)
        ' show message
        DisplayKeyMessageState(objValidateKey)
    End Sub
    Private Sub DisplayKeyMessageState(ByVal p_objValidatedKey As Utility.API.ValidatedKey)
        Dim frmTemp As New frmValidateKey(p_objValidatedKey)
        ' The result window is modal and is disposed after the user closes it.
        frmTemp.ShowDialog()
        frmTemp.Dispose()
    End Sub

    Private Sub lstMultipleKeys_ValueMemberChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstMultipleKeys.ValueMemberChanged
        ' Keeps the heading totals and the export button in step with the list.
        ChangeHeading()
        EnableExportButton()
    End Sub

    Private Sub txtValidate_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValidate.DoubleClick
        Me.txtValidate.SelectAll()
    End Sub

    Private Sub txtValidate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValidate.TextChanged
        EnableValidateButtons()
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ExportKeys()
    End Sub

    Private Sub m_frmExport_ExportFinished(ByVal p_strMessage As String, ByVal p_strExportedFile As String) Handles m_frmExport.ExportFinished
        ' The message comes from the export form.
        UpdateFormStatus(p_strMessage)
        ' save last exported file
        If String.IsNullOrEmpty(p_strExportedFile) = False Then
            m_objUIWorkerObject.SaveLastExportedFile(p_strExportedFile)
        End If
    End Sub

    Private Sub CopySelectedItemsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopySelectedItemsToolStripMenuItem.Click
        RightClickCopy()
    End Sub

    Private Sub ExportAllItemsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportAllItemsToolStripMenuItem.Click
        ExportKeys()
    End Sub

    Private Sub ValidateSelectedKeyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValidateSelectedKeyToolStripMenuItem.Click
        ' Does the same as btnValidate_Click, using the text box value.
        ValidateKey(m_strPrivateKey, txtValidate.Text, m_intMachineKey)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem1.Click
        ' Shows the file from the most recent export, or a status message if no path has been
        ' stored.
        OpenLastExportedFile()
    End Sub

    Private Sub frmMultipleKeys_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The tooltips are set on load, after the designer has created tpMain.
        LoadToolTips()
    End Sub
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' when user clicks ok
        Me.Close()
    End Sub

#End Region

End Class
