' Lets the user export the keys in a ListBox to the clipboard or to a file, joined by a chosen
' separator. The OK button drives the whole path: InitializeExportKeys reads the destination and
' separator from the option buttons, builds the joined text, hands it to ExportKeys, and closes
' the form only on success. Both export routes raise ExportFinished so the caller can show a
' status message. The worker object supplies the last-used options at startup, and each change to
' those options is saved back to it. Option Compare Text makes the separator comparisons below
' case-insensitive.
Option Compare Text
Option Explicit On
Option Strict On

Public Class frmExport
#Region "Local Variables"
    ''' <summary>
    ''' The option getters and savers are called on this object during construction, so it must be
    ''' set before InitializeFormSettings runs.
    ''' </summary>
    Private m_objUIWorkerObject As classUIWorkerObject
    Private m_objLogObject As Utility.API.classLogging
    ''' <summary>
    ''' The keys are read from this list in display order, and its item count becomes NumberOfKeys.
    ''' </summary>
    Private m_objList As ListBox
    Private m_intNumberOfKeys As Integer = 0
    Private m_strExportFileName As String = String.Empty
    Private m_strRecordSeparator As String = ","
#End Region

#Region "Local Enumerations"
    ''' <summary>
    ''' Unknown is the fallback when no destination option is checked or reading the options throws;
    ''' ExportKeys rejects it.
    ''' </summary>
    Private Enum EnumExportDestination
        Unknown = 0
        Clipboard
        File
    End Enum
#End Region

#Region "Constructor/Destructor"
    ''' <summary>
    ''' Used only so the designer can create the form; real callers must use the constructor that
    ''' takes the worker, log and list.
    ''' </summary>
    Private Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal p_objUIWorkerObject As classUIWorkerObject, ByVal p_objLogObject As Utility.API.classLogging, ByVal p_objList As ListBox)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_objUIWorkerObject = p_objUIWorkerObject
        m_objLogObject = p_objLogObject
        m_objList = p_objList

        InitializeFormSettings()

    End Sub

    ''' <summary>
    ''' For a file export the second argument carries the saved path; for a clipboard export it is
    ''' Nothing.
    ''' </summary>
    Public Delegate Sub ExportFinishedEventHandler(ByVal p_strMessage As String, ByVal p_strExportFileName As String)

    Public Event ExportFinished As ExportFinishedEventHandler
#End Region

#Region "Properties"
    Private Property RecordSeparator() As String
        Get
            ' An empty or null value is replaced with a comma, so the key-joining code never
            ' receives an empty separator.
            If String.IsNullOrEmpty(m_strRecordSeparator) Then
                m_strRecordSeparator = ","
            End If
            Return m_strRecordSeparator
        End Get
        Set(ByVal value As String)
            m_strRecordSeparator = value
        End Set
    End Property

    Private Property NumberOfKeys() As Integer
        Get
            Return m_intNumberOfKeys
        End Get
        Set(ByVal value As Integer)
            m_intNumberOfKeys = value
        End Set
    End Property

    Private Property ExportFileName() As String
        Get
            Return m_strExportFileName
        End Get
        Set(ByVal value As String)
            m_strExportFileName = value
        End Set
    End Property
#End Region

#Region "Local Functions"
    Private Sub InitializeFormSettings()
        ' A missing or empty list gives a count of 0 rather than an exception.
        If Not m_objList Is Nothing AndAlso m_objList.Items.Count > 0 Then
            NumberOfKeys = m_objList.Items.Count
        Else
            NumberOfKeys = 0
        End If

        ' default options
        optExportDest_Clipboard.Checked = True
        ' These defaults apply only when nothing is restored. Assigning Checked can raise the
        ' CheckedChanged handlers below, which write the value back to the worker object. Tab and
        ' NewLine have no saved state, so NewLine remains the format unless Comma or Pipe comes
        ' back checked.
        optFormat_NewLine.Checked = True

        ' optionally restore last used options
        optExportDest_File.Checked = m_objUIWorkerObject.GetExportDest_FileState()
        optFormat_Comma.Checked = m_objUIWorkerObject.GetFormat_CommaState()
        optFormat_Pipe.Checked = m_objUIWorkerObject.GetFormat_PipeState()
    End Sub

    ''' <summary>
    ''' Runs the full export for the OK button. The destination is read before the separator, and
    ''' the separator is stored before the keys are joined, because GetAllKeysToExport and the
    ''' status messages read RecordSeparator.
    ''' </summary>
    Private Sub InitializeExportKeys()
        Dim l_enumExportDest As EnumExportDestination
        Dim l_strExportText As String = String.Empty
        Dim l_blnSuccess As Boolean = False

        Try
            l_enumExportDest = GetExportDestination()
            RecordSeparator = GetRecordSeparator()
            l_strExportText = GetAllKeysToExport()

            l_blnSuccess = ExportKeys(l_strExportText, l_enumExportDest)

            ' On failure the form stays open, so the user can change options or retry after
            ' cancelling the save dialog.
            If l_blnSuccess = True Then
                Me.Close()
            End If

        Catch ex As Exception
            m_objLogObject.LogRuntimeError("classWork:InitializeExportKeys", ex.ToString(), ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Returns True only when the chosen route reports success. An empty text, such as an empty
    ''' list or a failed join, is refused before any route runs.
    ''' </summary>
    Private Function ExportKeys(ByVal p_strExportText As String, ByVal p_enumDestination As EnumExportDestination) As Boolean
        Dim l_blnSuccess As Boolean = False
        Dim l_strError As String = String.Empty

        Try
            If String.IsNullOrEmpty(p_strExportText) Then
                l_blnSuccess = False
                l_strError = "Nothing to export.  Please check the log for more details."
            ElseIf p_enumDestination = EnumExportDestination.Unknown Then
                l_strError = "Unknown Export Format.  Please check the log for more details."
                l_blnSuccess = False
            Else
                Select Case p_enumDestination
                    Case EnumExportDestination.Clipboard
                        If ExportToClipboard(p_strExportText) = True Then
                            l_blnSuccess = True
                        Else
                            l_strError = "An unknown error occurred exporting to clipboard.  Please check the log for details."
                            l_blnSuccess = False
                        End If
                    Case EnumExportDestination.File
                        If ExportToFile(p_strExportText) = True Then
                            l_blnSuccess = True
                        Else
                            l_blnSuccess = False
                        End If
                    Case Else
                        l_strError = "Unknown Export Format.  Please check the log for more details."
                        l_blnSuccess = False
                End Select
            End If

        Catch ex As Exception
            l_blnSuccess = False
            l_strError = "An unknown error occurred.  Please check the log."
            m_objLogObject.LogRuntimeError("classWork:ExportKeys", ex.ToString(), ex.StackTrace)
        End Try

        ' File failures show no box here. A cancelled save dialog also returns False, and that is
        ' not treated as an error to report.
        If l_blnSuccess = False AndAlso Not p_enumDestination = EnumExportDestination.File Then
            MessageBox.Show(l_strError, "An error occurred.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        Return l_blnSuccess

    End Function

    Private Function ExportToClipboard(ByVal p_strText As String) As Boolean
        Dim l_blnSuccess As Boolean = False
        Dim l_strExportedTo As String = String.Empty

        Try
            Clipboard.SetText(p_strText)

            ' Converts the control characters into readable names for the status text. For
            ' example, a Tab separator gives "5 keys copied to clipboard. Separator:TAB".
            If RecordSeparator = vbTab Then
                l_strExportedTo = "TAB"
            ElseIf RecordSeparator = vbCrLf Then
                l_strExportedTo = "NewLine"
            Else
                l_strExportedTo = RecordSeparator
            End If

            ' Raised only after SetText succeeds, so subscribers never see a success message for a
            ' failed copy.
            RaiseEvent ExportFinished(NumberOfKeys.ToString & " keys copied to clipboard. Separator:" & l_strExportedTo, Nothing)

            l_blnSuccess = True
        Catch ex As Exception
            l_blnSuccess = False
            m_objLogObject.LogRuntimeError("classWork:ExportToClipboard", ex.ToString(), ex.StackTrace)
        End Try

        Return l_blnSuccess

    End Function

    Private Function ExportToFile(ByVal p_strText As String) As Boolean
        Dim l_blnSuccess As Boolean = False
        Dim l_strRecordSeparator As String = String.Empty
        Dim l_strError As String
        l_strError = String.Empty

        Try
            If RecordSeparator = vbTab Then
                l_strRecordSeparator = "TAB"
            ElseIf RecordSeparator = vbCrLf Then
                l_strRecordSeparator = "NewLine"
            Else
                l_strRecordSeparator = RecordSeparator
            End If

            ' If the save dialog is not confirmed, nothing is written and False keeps the export
            ' form open.
            If objSaveDialog.ShowDialog() = DialogResult.OK Then
                ExportFileName = objSaveDialog.FileName
                ' WriteAllText replaces any existing file at the chosen path.
                IO.File.WriteAllText(ExportFileName, p_strText)

                ' Raised before the file is opened, so the caller is told about the export even
                ' when opening the file fails afterwards.
                RaiseEvent ExportFinished(NumberOfKeys.ToString & " keys copied to file (Separator:" & l_strRecordSeparator & " File:" & ExportFileName & ").", ExportFileName)

                modMain.OpenExportedFile(m_objUIWorkerObject, l_strError)

                ' If l_strError comes back non-empty, the result is False and the form stays open,
                ' even though the file has already been written.
                If Not String.IsNullOrEmpty(l_strError) Then
                    l_blnSuccess = False
                Else
                    l_blnSuccess = True
                End If
            Else
                l_blnSuccess = False
            End If

        Catch ex As Exception
            l_blnSuccess = False
            m_objLogObject.LogRuntimeError("classWork:ExportToClipboard", ex.ToString(), ex.StackTrace)
        End Try

        Return l_blnSuccess

    End Function

    Private Function GetExportDestination() As EnumExportDestination
        Dim l_enumDestination As EnumExportDestination

        Try
            ' Clipboard is checked first, so it wins if both options somehow read as checked.
            If optExportDest_Clipboard.Checked = True Then
                l_enumDestination = EnumExportDestination.Clipboard
            ElseIf optExportDest_File.Checked = True Then
                l_enumDestination = EnumExportDestination.File
            Else
                l_enumDestination = EnumExportDestination.Unknown
            End If
        Catch ex As Exception
            l_enumDestination = EnumExportDestination.Unknown
            m_objLogObject.LogRuntimeError("classWork:GetExportDestination", ex.ToString(), ex.StackTrace)
        End Try

        Return l_enumDestination
    End Function

    ''' <summary>
    ''' Joins the list items with RecordSeparator and places it only between items. For example,
    ''' items A, B and C with "|" give "A|B|C". A single item gives just that item, with no
    ''' separator.
    ''' </summary>
    Private Function GetAllKeysToExport() As String
        Dim l_strKeysToReturn As String = String.Empty
        Dim l_strKeyValue As String
        Dim l_intRecordCount As Integer
        Dim l_objKeys As System.Text.StringBuilder = Nothing

        l_intRecordCount = 0

        Try
            ' first get all keys, add them to stringbuilder
            l_objKeys = New System.Text.StringBuilder

            If Not m_objList Is Nothing AndAlso m_objList.Items.Count > 0 Then
                For Each l_strKeyValue In m_objList.Items
                    l_intRecordCount += 1
                    l_objKeys.Append(l_strKeyValue)

                    ' The counter is compared with the total so that no separator follows the last
                    ' item.
                    If l_intRecordCount < m_objList.Items.Count Then
                        l_objKeys.Append(RecordSeparator)
                    End If
                Next l_strKeyValue
            End If

            ' now, get key to return
            If Not l_objKeys Is Nothing AndAlso l_objKeys.Length > 0 Then
                l_strKeysToReturn = l_objKeys.ToString()
            Else
                ' Keeps the reported count consistent when there is nothing to export. An
                ' exception also leaves the returned text empty, which ExportKeys reports as
                ' "Nothing to export".
                NumberOfKeys = 0
            End If

        Catch ex As Exception
            m_objLogObject.LogRuntimeError("classWork:GetAllKeysToExport", ex.ToString(), ex.StackTrace)
        End Try

        Return l_strKeysToReturn
    End Function

    Private Function GetRecordSeparator() As String
        Dim l_strSeparator As String = ","

        Try
            ' The options are tested in the order NewLine, Tab, Pipe. Comma, or no selection,
            ' falls through to the comma default.
            If optFormat_NewLine.Checked = True Then
                l_strSeparator = vbCrLf
            ElseIf optFormat_Tab.Checked = True Then
                l_strSeparator = vbTab
            ElseIf optFormat_Pipe.Checked = True Then
                l_strSeparator = "|"
            Else
                l_strSeparator = ","
            End If
        Catch ex As Exception
            l_strSeparator = ","
            m_objLogObject.LogRuntimeError("classWork:GetRecordSeparator", ex.ToString(), ex.StackTrace)
        End Try

        Return l_strSeparator

    End Function

#End Region

#Region "Local Raised Events"
    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' DialogResult is set before the export runs, so the caller sees OK once the form closes.
        DialogResult = Windows.Forms.DialogResult.OK
        InitializeExportKeys()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        ' Cancel performs no export and raises no ExportFinished event.
        Me.Close()
    End Sub
#End Region

#Region "Control Events"
    Private Sub optExportDest_File_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optExportDest_File.CheckedChanged
        ' Each change is saved immediately, which is what InitializeFormSettings restores the next
        ' time the form opens.
        m_objUIWorkerObject.SaveOptExportDest_FileState(optExportDest_File.Checked)
    End Sub

    Private Sub optFormat_Comma_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFormat_Comma.CheckedChanged
        m_objUIWorkerObject.SaveOptFormat_CommaState(optFormat_Comma.Checked)
    End Sub

    Private Sub optFormat_Pipe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFormat_Pipe.CheckedChanged
        m_objUIWorkerObject.SaveOptFormat_PipeState(optFormat_Pipe.Checked)
    End Sub
#End Region
End Class
