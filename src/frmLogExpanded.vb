' A Windows Forms dialog that shows two code files side by side on tabs and lets the user copy,
' select, save to Notepad or open the containing folder. The constructor only stores the two
' paths; the Load event then reads each file into its rich text box. Every copy, select and
' Notepad action works on the C# box when the tab at index 0 is selected and on the VB box
' otherwise. Status messages go to the first status bar item, and a timer blanks that item three
' seconds after the latest message.
Option Compare Text

Imports System.IO

Public Class frmLogExpanded

#Region "Members"

    ''' <summary>
    ''' Seconds a status message stays visible; UpdateFormStatus multiplies it by 1000, so 3 becomes
    ''' a 3000 ms timer interval.
    ''' </summary>
    Const mc_intFormStatusCleanUpInterval As Integer = 3

    Private m_strFilePathCS As String
    Private m_strFilePathVB As String
    ''' <summary>
    ''' Declared WithEvents so that assigning it hooks the Tick event to
    ''' m_tmrFormStatusCleaner_Tick.
    ''' </summary>
    Private WithEvents m_tmrFormStatusCleaner As Timer

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Private, so callers must go through the overload that supplies both paths.
    ''' </summary>
    Private Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Paths are only stored here; the files are read later in LoadForm when the form loads.
    ''' </summary>
    Public Sub New(ByVal p_strFilePathCS As String, ByVal p_strFilePathVB As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_strFilePathCS = p_strFilePathCS
        m_strFilePathVB = p_strFilePathVB

    End Sub

#End Region

#Region "Properties"

    Private Property FilePathCS() As String
        Get
            Return m_strFilePathCS
        End Get
        Set(ByVal value As String)
            m_strFilePathCS = value
        End Set
    End Property

    Private Property FilePathVB() As String
        Get
            Return m_strFilePathVB
        End Get
        Set(ByVal value As String)
            m_strFilePathVB = value
        End Set
    End Property

    Private ReadOnly Property FormStatusCleaner() As Timer
        Get
            ' Created on first use; the Interval is set by UpdateFormStatus before every Start.
            If m_tmrFormStatusCleaner Is Nothing Then m_tmrFormStatusCleaner = New Timer()
            Return m_tmrFormStatusCleaner
        End Get
    End Property

#End Region

#Region "Functions"

    ''' <summary>
    ''' Stopping before restarting resets the countdown, so a message posted 2 seconds after another
    ''' still stays a full 3 seconds. Any exception is swallowed so a status update never interrupts
    ''' the action that posted it.
    ''' </summary>
    Friend Sub UpdateFormStatus(ByVal p_strText As String)

        Try

            'stop the timer
            FormStatusCleaner.Stop()


            'update the status bar
            If sbMain.Items.Count > 0 Then
                sbMain.Items.Item(0).Text = p_strText
            End If


            'set the interval and start the timer
            FormStatusCleaner.Interval = mc_intFormStatusCleanUpInterval * 1000
            FormStatusCleaner.Start()

        Catch ex As Exception


        End Try


    End Sub

    Private Sub CloseMe()

        ' Setting OK before closing gives ShowDialog callers the same result from both the OK
        ' button and the Exit menu.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub CopyAllText()

        'copies all the text to the clipboard
        If tcCode.SelectedIndex = 0 Then
            Me.CopyToClipBoard(txtLogDetailCS.Text, "All C# text copied to clipboard.")
        Else
            Me.CopyToClipBoard(txtLogDetailVB.Text, "All VB text copied to clipboard.")
        End If

    End Sub

    Private Sub CopySelectedText()

        'copies the selected text to the clipboard
        Dim l_strTextToCopy As String = String.Empty
        ' With no selection SelectedText is empty, so CopyToClipBoard reports "Nothing to copy."
        ' instead of touching the clipboard.
        If tcCode.SelectedIndex = 0 Then l_strTextToCopy = txtLogDetailCS.SelectedText Else l_strTextToCopy = txtLogDetailVB.SelectedText

        Me.CopyToClipBoard(l_strTextToCopy, "Selected text copied to clipboard.")

    End Sub

    Friend Sub CopyToClipBoard(ByVal p_strText As String, ByVal p_strMessage As String)

        ' Null or empty text is never passed to Clipboard.SetText, which rejects it; the user gets
        ' a status message instead.
        If Not String.IsNullOrEmpty(p_strText) Then
            'copy it
            Clipboard.SetText(p_strText)
            UpdateFormStatus(p_strMessage)
        Else
            UpdateFormStatus("Nothing to copy.")
        End If

    End Sub

    ''' <summary>
    ''' Echoes the copied text in the status bar, for example copying "abc" shows "abc copied to
    ''' clipboard."
    ''' </summary>
    Friend Sub CopyToClipBoard(ByVal p_strText As String)

        If Not String.IsNullOrEmpty(p_strText) Then
            'copy it
            Clipboard.SetText(p_strText)
            UpdateFormStatus(p_strText & " copied to clipboard.")
        Else
            UpdateFormStatus("Nothing to copy.")
        End If

    End Sub

    Private Sub SelectAllText()
        If tcCode.SelectedIndex = 0 Then
            txtLogDetailCS.SelectAll()
        Else
            txtLogDetailVB.SelectAll()
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        CloseMe()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        CloseMe()
    End Sub

    ''' <summary>
    ''' Stops itself after blanking the status item, so it fires once per UpdateFormStatus call.
    ''' </summary>
    Private Sub m_tmrFormStatusCleaner_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_tmrFormStatusCleaner.Tick
        Try
            If sbMain.Items.Count > 0 Then sbMain.Items.Item(0).Text = ""
            FormStatusCleaner.Stop()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        CopyAllText()
    End Sub

    Private Sub CopyAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyAllToolStripMenuItem.Click
        CopyAllText()
    End Sub

    Private Sub CopySelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopySelectedToolStripMenuItem.Click
        CopySelectedText()
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        SelectAllText()
    End Sub

    Private Sub btnFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolder.Click
        ' Always uses the C# file's folder, whichever tab is selected.
        OpenLogFolder(Me.m_strFilePathCS)
    End Sub


    Private Sub frmLogExpanded_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.LoadForm()
    End Sub

    Private Sub OpenLogFolder(ByVal p_strFilePath As String)

        'opens the folder where the log is located
        Dim l_dirLogFolder As IO.DirectoryInfo
        Dim l_strPathToLogFolder As String = String.Empty

        Try
            'get the path to the log file
            l_dirLogFolder = IO.Directory.GetParent(p_strFilePath)
            ' GetParent of a path such as C:\logs\a.rtf yields C:\logs; the surrounding quotes
            ' keep a folder name with spaces as a single Explorer argument.
            l_strPathToLogFolder = Chr(34) & l_dirLogFolder.FullName & Chr(34)

            ' Wait is False, so the form does not block while Explorer runs; any failure above
            ' lands in the message box below.
            Shell("explorer.exe " & l_strPathToLogFolder, AppWinStyle.NormalFocus, False)


        Catch ex As Exception
            'problem
            MessageBox.Show("There was a problem opening up the folder.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub OpenInNotepad(ByVal p_strTextToSave As String)

        'saves the text to a file and opens it in Notepad
        Dim l_strFilePath As String = String.Empty
        Dim l_strPathToFile As String = String.Empty
        Dim l_srwWriter As StreamWriter = Nothing

        Try
            'set the path to the file
            l_strFilePath = "SKMCode.txt"

            'create the file
            l_srwWriter = File.CreateText(l_strFilePath)
            l_srwWriter.Write(p_strTextToSave)

            'close the file
            l_srwWriter.Close()

            ' Quoted so a working path with spaces still reaches Notepad as one argument.
            l_strPathToFile = Chr(34) & l_strFilePath & Chr(34)
            Shell("notepad.exe " & l_strPathToFile, AppWinStyle.NormalFocus, False)

        Catch ex As Exception
            'problem
            ' A writer whose Write failed is still open; its own failure to close is ignored.
            Try
                If l_srwWriter IsNot Nothing Then l_srwWriter.Close()
            Catch exClose As Exception
            End Try
            MessageBox.Show("There was a problem opening up the file in Notepad.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Each box gets either the file's content or a readable message, for a null or empty path or a
    ''' missing file, so the user sees why a tab is blank.
    ''' </summary>
    Private Sub LoadForm()

        'reads in the file and adds it to the richtextbox
        Dim l_strCode As String

        Try

            'CS
            If Not String.IsNullOrEmpty(m_strFilePathCS) Then
                ' File.Exists is checked again when filling the box, so only real file content is
                ' assigned as RTF; content that is not valid RTF makes the Rtf setter throw, and
                ' the catch then skips loading the VB box.
                If File.Exists(m_strFilePathCS) Then
                    l_strCode = File.ReadAllText(m_strFilePathCS)
                Else
                    l_strCode = "Unable to open the Code file: " & m_strFilePathCS & " (does not exist)"
                End If
            Else
                l_strCode = "Path to Code file is empty."
            End If

            'add it to the textbox (the messages above are plain text, not RTF)
            If File.Exists(m_strFilePathCS) Then txtLogDetailCS.Rtf = l_strCode Else txtLogDetailCS.Text = l_strCode


            'VB
            If Not String.IsNullOrEmpty(m_strFilePathVB) Then
                If File.Exists(m_strFilePathVB) Then
                    l_strCode = File.ReadAllText(m_strFilePathVB)
                Else
                    l_strCode = "Unable to open the Code file: " & m_strFilePathVB & " (does not exist)"
                End If
            Else
                l_strCode = "Path to Code file is empty."
            End If

            'add it to the textbox
            If File.Exists(m_strFilePathVB) Then txtLogDetailVB.Rtf = l_strCode Else txtLogDetailVB.Text = l_strCode


        Catch ex As Exception
            ' ex.ToString includes the exception type and stack trace along with the message.
            l_strCode = "An error occurred reading the file." & ControlChars.NewLine & ex.ToString
            MessageBox.Show(l_strCode, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Notepad receives the box's plain Text, so RTF formatting is dropped in the saved file.
    ''' </summary>
    Private Sub btnNotepad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotepad.Click

        If Me.tcCode.SelectedIndex = 0 Then
            OpenInNotepad(Me.txtLogDetailCS.Text)
        Else
            OpenInNotepad(Me.txtLogDetailVB.Text)
        End If

    End Sub
End Class
