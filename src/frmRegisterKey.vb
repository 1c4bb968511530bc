Imports GALMEZA.SerialKeyMaker.Utility.API
Imports GALMEZA.SerialKeyMaker.Utility.API.Extension

Public Class frmRegisterKey

#Region " Variables and Constants "

    Private m_blnCalledDuringMainFormLoad As Boolean = False
    Private m_strApplicationDataPath As String = String.Empty
    Private m_objLogObject As classLogging
    Private Const mc_strLogFileName As String = "PG_SerialKeyMakerLog.log"
    Private m_strLogFileAndPath As String = String.Empty
    ''' <summary>
    ''' Tick interval only; the actual delay before a check is set by the seconds test in the tick
    ''' handler.
    ''' </summary>
    Private m_cTimeBetweenChecksInMilliSeconds As Integer = 100
    Private m_dteTimeChanged As DateTime
    Private WithEvents m_tmrChange As New System.Windows.Forms.Timer

#End Region

    Public Event RegistrationKeyChanged()

#Region " Constructors "

    Public Sub New(ByVal p_objLogObject As classLogging)

        ' This call is required by the designer.
        InitializeComponent()

        m_objLogObject = p_objLogObject

    End Sub

    ''' <summary>
    ''' Private, so other code must supply a log object.
    ''' </summary>
    Private Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

#End Region

#Region " Properties "

    Private ReadOnly Property LogObject() As classLogging
        Get
            Return m_objLogObject
        End Get
    End Property

    Friend Property CalledDuringMainFormLoad() As Boolean
        Get
            Return m_blnCalledDuringMainFormLoad
        End Get
        Set(ByVal value As Boolean)
            Me.m_blnCalledDuringMainFormLoad = value
        End Set
    End Property

#End Region

#Region " Subs "

    ''' <summary>
    ''' Cleared first so that, when the registry holds no key, the box stays empty rather than
    ''' keeping earlier text.
    ''' </summary>
    Private Sub SetForm()

        ' make sure everything is cleared
        ClearKey()

        ' load the key information.
        LoadKey()

        ' check to see that the key is valid
        CheckValid()

    End Sub

    Private Sub LoadKey()

        ' Create an instance of the Extending code
        Dim objWorkerObject As New ExtensionWorkerObject(Me.LogObject, Me.m_strApplicationDataPath)

        Dim objKey As ValidatedKey = objWorkerObject.GetValidatedKeyFromRegistry()

        ' An empty registry key leaves the box as ClearKey left it.
        If Not String.IsNullOrEmpty(objKey.Key) Then
            ' If we got a key from the registry, show it.
            Me.txtRegister.Text = objKey.Key

        End If

    End Sub

    Private Function CheckValid() As Boolean

        Dim blnRetValue As Boolean = False

        ' Uppercased before validating, so the check and the text box always see the same text.
        txtRegister.Text = UCase(txtRegister.Text)

        ' check to see if the key is valid
        Dim objWorkerObject As New ExtensionWorkerObject(Me.LogObject, Me.m_strApplicationDataPath)
        Dim objKey As ValidatedKey
        Dim strKey As String = String.Empty

        strKey = txtRegister.Text

        ' Keys over 20 characters with no dash, or over 23 with dashes, are never sent to the
        ' worker; objKey stays Nothing and the labels show the invalid state.
        If Not String.IsNullOrEmpty(strKey) AndAlso ((strKey.IndexOf("-") = -1 And strKey.Length > 20) Or (strKey.Length > 23)) Then

            'do nothing

        Else

            ' analyze the key
            objKey = objWorkerObject.GetValidatedKeyByKey(strKey)

        End If

        ' Reached with objKey Nothing when the length test above skipped validation.
        If objKey IsNot Nothing AndAlso objKey.IsCurrentlyValid Then

            blnRetValue = True

            btnOK.Enabled = True

            If objKey.Expires Then

                ' change the fonts
                Me.lblRegStatus.ForeColor = Color.Blue
                Me.lblRegStatus.Text = "Demo Copy"

                ' show when it expires
                Me.lblExpires.ForeColor = Color.Blue
                Me.lblExpires.Text = "Expires: " & objKey.DateValidThrough.ToShortDateString

            Else

                ' change the fonts
                Me.lblRegStatus.ForeColor = Color.Green
                Me.lblRegStatus.Text = "Registered Copy."

                ' show what software it is registered for.
                Me.lblExpires.ForeColor = Color.Green

                If objKey.Feature3 Then

                    Me.lblExpires.Text = "Serial Key Maker Professional"

                ElseIf objKey.Feature2 Then

                    Me.lblExpires.Text = "Serial Key Maker Standard"

                Else

                    Me.lblExpires.Text = "Serial Key Maker Lite"

                End If

            End If

        Else

            Me.lblRegStatus.ForeColor = Color.Red
            Me.lblRegStatus.Text = "Key Not Valid."

            Me.lblExpires.ForeColor = Color.Red
            Me.lblExpires.Text = "Expired."

        End If

        Return blnRetValue

    End Function

    Private Sub LabelsUnknown()

        ' clear all the labels
        Me.lblRegStatus.ForeColor = Color.Gray()
        Me.lblRegStatus.Text = "Unknown"

        Me.lblExpires.ForeColor = Color.Gray()
        Me.lblExpires.Text = "Unknown"

    End Sub

    ''' <summary>
    ''' Runs CheckValid on an empty key, so the labels show whatever that check gives for empty
    ''' text.
    ''' </summary>
    Private Sub ClearKey()

        ' clear the text box
        txtRegister.Text = String.Empty

        ' set everything to unknown.
        CheckValid()

    End Sub

    Private Sub ScrubKey()

        ' remove the dashes if there are some.

        If txtRegister.Text IsNot Nothing AndAlso txtRegister.Text.Length > 0 Then
            txtRegister.Text = txtRegister.Text.Replace("-", "")

        End If

    End Sub

    Private Sub ShowLongTextBox()

        txtRegister.Visible = True

        ' checks to see if the key is valid
        CheckValid()

    End Sub

#End Region

#Region " Events "

    ''' <summary>
    ''' The data path must be set before SetForm, because every worker object is built from it.
    ''' </summary>
    Private Sub frmRegister_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' set the application data path (needed by class)
        Me.m_strApplicationDataPath = Application.UserAppDataPath() & "\"

        ' set the timer tick
        m_tmrChange.Interval = m_cTimeBetweenChecksInMilliSeconds

        ' set up the form
        SetForm()

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        Dim strKey As String = String.Empty

        Dim objWorkerObject As New ExtensionWorkerObject(Me.LogObject, Me.m_strApplicationDataPath)

        strKey = modMain.MakeReadable(txtRegister.Text)

        ' Only the first 23 characters are saved; a 25-character key is stored as its first 23.
        If Not String.IsNullOrEmpty(strKey) AndAlso strKey.Length > 23 Then

            strKey = strKey.Substring(0, 23)

        End If

        objWorkerObject.SaveKeyToRegistryEncrypted(strKey)

        ' Raised only after the save call returns.
        RaiseEvent RegistrationKeyChanged()

        DialogResult = Windows.Forms.DialogResult.OK

        Close()

    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click

        ClearKey()

    End Sub

    Private Sub txtRegister_Click(sender As Object, e As EventArgs) Handles txtRegister.Click

    End Sub

    ''' <summary>
    ''' Stopped while a key is held so no check runs mid-keystroke.
    ''' </summary>
    Private Sub txtRegister_KeyDown(sender As Object, e As KeyEventArgs) Handles txtRegister.KeyDown

        ' reset the timer if they key is pressed.
        m_tmrChange.Stop()

    End Sub

    ''' <summary>
    ''' Every release records a new time, so the wait starts over until typing stops.
    ''' </summary>
    Private Sub txtRegister_KeyUp(sender As Object, e As KeyEventArgs) Handles txtRegister.KeyUp

        ' set the time changed.
        m_dteTimeChanged = Now

        m_tmrChange.Start()

    End Sub

    ''' <summary>
    ''' DateDiff by seconds counts second boundaries crossed, not elapsed time. A key released at
    ''' 10:00:00.950 is checked on the 10:00:01.050 tick; one released at 10:00:01.000 waits until
    ''' about 10:00:02.000.
    ''' </summary>
    Private Sub m_tmrChange_Tick(sender As Object, e As EventArgs) Handles m_tmrChange.Tick

        ' stop the timer
        m_tmrChange.Stop()

        ' check to see how much time has passed.
        If DateDiff(DateInterval.Second, m_dteTimeChanged, Now) > 0 Then

            ' it has been long enough, check to see if the current user registration key is valid.
            CheckValid()
            ' this creates a feel of real time without chewing up a lot of cpu. If you had to check every 100 milliseconds...

        Else

            ' restart the timer
            m_tmrChange.Start()

        End If

    End Sub

    Private Sub txtRegister_MouseDown(sender As Object, e As MouseEventArgs) Handles txtRegister.MouseDown

        ' reset the timer if they key is pressed.
        m_tmrChange.Stop()

    End Sub

    Private Sub txtRegister_MouseUp(sender As Object, e As MouseEventArgs) Handles txtRegister.MouseUp

        ' set the time changed.
        m_dteTimeChanged = Now
        m_tmrChange.Start()

    End Sub

    Private Sub txtRegister_TextChanged(sender As Object, e As EventArgs) Handles txtRegister.TextChanged

        ' Clear is enabled only while the box holds text.
        btnClear.Enabled = txtRegister.Text.Length > 0

    End Sub

#End Region

End Class
