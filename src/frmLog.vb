Imports System.IO.File
Imports System.IO.Directory
Imports System.IO
''' <summary>
''' Dialog that shows the text of a log file. The path can only be supplied through the public
''' constructor, because the parameterless one is private.
''' </summary>
Public Class frmLog

#Region "Constants"
    ''' <summary>
    ''' The number of seconds to wait before cleaning up the response in the form
    ''' </summary>
    Private Const mc_intFormStatusCleanUpInterval As Integer = 3
#End Region

#Region "Member Variables"
    ''' <summary>
    ''' Set only by the constructor. It may be Nothing or empty, which LoadForm reports in the
    ''' textbox.
    ''' </summary>
    Private m_strFilePath As String
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Prevent form receiving no parameters from being created
    ''' </summary>
    ''' <remarks>Calling this, or letting VB create it sets up default properties etc. which
    ''' are not desired</remarks>
    Private Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Constructor.  Sets the path to the log file to show
    ''' </summary>
    ''' <param name="p_strFilePath">Path to the log file</param>
    Public Sub New(ByVal p_strFilePath As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.m_strFilePath = p_strFilePath

    End Sub
#End Region

#Region "Form Variables"
    ''' <summary>
    ''' Timer used to clear the status message on the form
    ''' </summary>
    Private WithEvents m_tmrFormStatusCleaner As Timer
#End Region

#Region "Form Properties"
    ''' <summary>
    ''' Path to the log file
    ''' </summary>
    Private Property FilePath() As String
        Get
            Return m_strFilePath
        End Get
        Set(ByVal value As String)
            m_strFilePath = value
        End Set
    End Property
    ''' <summary>
    ''' Property to get the instance of the form status cleaner
    ''' </summary>
    Private ReadOnly Property FormStatusCleaner() As Timer
        Get
            ' The timer is created on first use. Assigning it to the WithEvents field hooks up the
            ' Tick handler below, so the status-clearing code must always go through this
            ' property.
            If m_tmrFormStatusCleaner Is Nothing Then
                m_tmrFormStatusCleaner = New Timer
            End If

            Return m_tmrFormStatusCleaner
        End Get
    End Property
#End Region

#Region "Form Methods"
    ''' <summary>
    ''' Method to update the status messages in the main form
    ''' </summary>
    ''' <param name="p_strText">The text to show to the user at the bottom of the screen</param>
    Friend Sub UpdateFormStatus(ByVal p_strText As String)

        ' Errors are swallowed so a status update can never interrupt the copy that triggered it.
        Try

            ' Stop before restarting so each new message gets the full three seconds. Otherwise a
            ' message set shortly before the last one's tick would be cleared almost at once.
            FormStatusCleaner.Stop()
            'The form status can be clean up after a few seconds so that messages show for a couple of seconds
            If sbMain.Items.Count > 0 Then
                ' Item 0 is the only label in the status strip. The count check skips the update
                ' if the strip has no items.
                sbMain.Items(0).Text = p_strText
            End If
            ' Timer intervals are in milliseconds, so 1000 * 3 gives a 3000 ms wait before the
            ' status is cleared.
            FormStatusCleaner.Interval = 1000 * mc_intFormStatusCleanUpInterval
            FormStatusCleaner.Start()
        Catch ex As Exception
            'Do nothing

        End Try

    End Sub
    ''' <summary>
    ''' Method to close this form
    ''' </summary>
    Private Sub CloseMe()

        'If I am no longer required, set a dialog result that the calling form can read
        'to see if I should be shown again
        Me.DialogResult = DialogResult.OK
        ' DialogResult is set before closing so a caller using ShowDialog reads OK.
        Me.Close()

    End Sub
    ''' <summary>
    ''' Method called from the UI to cause all the text contained in the textbox to be copied
    ''' to the clipboard
    ''' </summary>
    Private Sub CopyAllText()

        CopyToClipBoard(txtLogDetail.Text, "All text copied to clipboard.")

    End Sub
    ''' <summary>
    ''' Method called from the UI to cause all the selected text in the textbox to be copied 
    ''' to the clipboard
    ''' </summary>
    Private Sub CopySelectedText()

        ' SelectedText is empty when nothing is selected, which leads to the "Nothing to copy."
        ' message.
        CopyToClipBoard(txtLogDetail.SelectedText, "Selected text copied to clipboard.")

    End Sub
    ''' <summary>
    ''' Helper message used to copy a specific text to the clipboard, and show a form status.
    ''' </summary>
    ''' <param name="p_strText">Text to copy to the clipboard.</param>
    ''' <param name="p_strMessage">Message to show to the user</param>
    Friend Sub CopyToClipBoard(ByVal p_strText As String, ByVal p_strMessage As String)

        ' Clipboard.SetText throws on a null or empty string, so those cases only show a status
        ' message and leave the clipboard as it was.
        If Not String.IsNullOrEmpty(p_strText) Then
            'Copy the text to the clipboard
            Clipboard.SetText(p_strText)

            'Show the message
            UpdateFormStatus(p_strMessage)

        Else
            UpdateFormStatus("Nothing to copy.")

        End If

    End Sub
    ''' <summary>
    ''' Helper message used to copy a specific text to the clipboard and updated the UI with a generic message
    ''' on the amount of text copied.
    ''' </summary>
    ''' <param name="p_strText">Text to copy to the clipboard</param>
    Friend Sub CopyToClipBoard(ByVal p_strText As String)

        ' The status message repeats the copied text itself, so long text gives a long status
        ' line.
        If Not String.IsNullOrEmpty(p_strText) Then
            'Copy the text to the clipboard
            Clipboard.SetText(p_strText)

            'Show the message
            UpdateFormStatus(p_strText & " copied to clipboard.")

        Else
            UpdateFormStatus("Nothing to copy.")
        End If

    End Sub
    ''' <summary>
    ''' Method called from the UI to cause all the text to be selected in the textbox
    ''' </summary>
    Private Sub SelectAllText()

        ' This only selects the text. Copying is a separate menu action.
        txtLogDetail.SelectAll()

    End Sub
#End Region

#Region "Form Event Handlers"
    ''' <summary>
    ''' Handler for when the user clicks the OK button to close the form
    ''' </summary>
    ''' <param name="sender">The object throwing the event</param>
    ''' <param name="e">The arguments for the event</param>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        CloseMe()

    End Sub
    ''' <summary>
    ''' Method called when the user chooses "Close" on the context menu
    ''' </summary>
    ''' <param name="sender">The object throwing the event</param>
    ''' <param name="e">The arguments for the event</param>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click

        CloseMe()

    End Sub
    ''' <summary>
    ''' Method called when the form status timer has "ticked" and it is time to take action
    ''' </summary>
    Private Sub m_tmrFormStatusCleaner_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_tmrFormStatusCleaner.Tick

        ' Errors are swallowed here too, since clearing the status is cosmetic.
        Try
            If sbMain.Items.Count > 0 Then
                sbMain.Items(0).Text = String.Empty
            End If
            ' Stopping here makes the timer fire once per message. It stays stopped until
            ' UpdateFormStatus starts it again.
            FormStatusCleaner.Stop()
        Catch ex As Exception
            'Do nothing
        End Try


    End Sub
    ''' <summary>
    ''' Method called from the UI to copy all the text in the textbox to the clipboard
    ''' </summary>
    ''' <param name="sender">The object throwing the event (button)</param>
    ''' <param name="e">The arguments for the event</param>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        CopyAllText()

    End Sub
    ''' <summary>
    ''' Method called from the contextual menu to copy all the text in the textbox to the clipboard
    ''' </summary>
    ''' <param name="sender">The object throwing the event (contextual menu item)</param>
    ''' <param name="e">The arguments for the event</param>
    Private Sub CopyAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyAllToolStripMenuItem.Click

        CopyAllText()

    End Sub
    ''' <summary>
    ''' Method called from the contextual menu to copy selected text in the textbox to the clipboard
    ''' </summary>
    ''' <param name="sender">The object throwing the event (contextual menu item)</param>
    ''' <param name="e">The arguments for the event</param>
    Private Sub CopySelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopySelectedToolStripMenuItem.Click

        CopySelectedText()

    End Sub
    ''' <summary>
    ''' Method called from the contextual menu to select all text in the textbox
    ''' </summary>
    ''' <param name="sender">The object throwing the event (contextual menu item)</param>
    ''' <param name="e">The arguments for the event</param>
    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click

        SelectAllText()

    End Sub
    ''' <summary>
    ''' Method called from the UI to open the log file folder in explorer
    ''' </summary>
    ''' <param name="sender">The object throwing the event (button)</param>
    ''' <param name="e">The arguments for the event</param>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        OpenLogFolder()

    End Sub
    ''' <summary>
    ''' Method called as the form is loaded
    ''' </summary>
    ''' <param name="sender">The object throwing the event (form)</param>
    ''' <param name="e">The arguments for the event</param>
    Private Sub frmLog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadForm()

    End Sub
    ''' <summary>
    ''' Method to open the explorer at the log file folder
    ''' </summary>
    Private Sub OpenLogFolder()

        Dim objFolderInfo As DirectoryInfo
        Dim strPath As String = String.Empty

        Try
            'Retrieve the folder that holds the log file
            objFolderInfo = GetParent(m_strFilePath)
            ' GetParent turns the file path into its folder. The quotes keep a path with spaces as
            ' a single argument to explorer.exe.
            strPath = ControlChars.Quote & objFolderInfo.FullName & ControlChars.Quote
            Shell("explorer.exe " & strPath, AppWinStyle.NormalFocus)
        Catch ex As Exception
            ' This also covers an empty path or a path with no parent folder, because both raise
            ' exceptions inside the Try.
            MessageBox.Show("There was a problem opening up the folder.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Sub to open the file in Notepad
    ''' </summary>
    Private Sub OpenInNotepad()
        Dim strPath As String = String.Empty

        Try

            ' The path is quoted so a file path with spaces opens as one file in Notepad.
            strPath = ControlChars.Quote & m_strFilePath & ControlChars.Quote
            Shell("notepad.exe " & strPath, AppWinStyle.NormalFocus)

        Catch ex As Exception
            MessageBox.Show("There was a problem opening up the file in Notepad.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Method called as the form is loaded
    ''' </summary>
    Private Sub LoadForm()
        Dim strLogDetail As String
        Try

            ' Every branch assigns the log text, including the Catch, so the textbox always gets
            ' either the file contents or an explanation instead of an error dialog.
            If Not String.IsNullOrEmpty(m_strFilePath) Then
                If File.Exists(m_strFilePath) Then
                    strLogDetail = File.ReadAllText(m_strFilePath)
                Else
                    strLogDetail = "Unable to open the log file: " & m_strFilePath & " (does not exist)"
                End If

            Else
                strLogDetail = "Path to log file is empty."
            End If

        Catch ex As Exception
            ' The full exception text, including the stack trace, is shown in the textbox for
            ' diagnosis.
            strLogDetail = "An error occurred reading the file." & vbNewLine & ex.ToString
        End Try

        Me.txtLogDetail.Text = strLogDetail
    End Sub
    ''' <summary>
    ''' Method called when the user chooses to open the log file in Notepad
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        OpenInNotepad()
    End Sub
#End Region

End Class
