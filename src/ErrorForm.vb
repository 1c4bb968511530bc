''' <summary>
''' Form to display to the user any errors that occur within the
''' program.  This form takes a severity argument (0 = Error, 1 = Warning, 2 = Information)
''' that will change the background behavior of the UI.  Red sash = error
''' Orange = Warning, Green = Informational.
''' </summary>
''' <remarks>User's can specify a reference severity argument like, 0-1000 to represent
''' a list of known error possiblities.  This insures the app will have a uique
''' way for the user to identify the issue, thus giving your support team (which is
''' you) an easy way to identify the issue.</remarks>
Public Class ErrorForm
    Private Const cstr_CUSTOMER_SUPPORT_EMAIL = "support@vendor.example"
    ''' <summary>
    ''' The shell opens this URL in the default browser; it is passed as is.
    ''' </summary>
    Private Const cstr_WEB_PAGE = "http://www.vendor.example/help"

    Private m_strMessage As String
    Private m_strTitle As String
    ''' <summary>
    ''' Only 1 and 2 have their own layout. Every other value, including 0, negative numbers and
    ''' anything above 2, shows the Error layout.
    ''' </summary>
    Private m_intSeverity As Integer
    ''' <summary>
    ''' Zero, which is the default, and negative numbers mean there is no reference. Only values
    ''' above 0 appear in the message text and the e-mail subject.
    ''' </summary>
    Private m_intErrorNumber As Integer

    ''' <summary>
    ''' Accepts four values to display to the user.
    ''' </summary>
    ''' <param name="p_strMessage"></param>
    ''' <param name="p_strTitle"></param>
    ''' <param name="p_intSeverity"></param>
    ''' <param name="p_intErrorNumber"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal p_strMessage As String, _
                   ByVal p_strTitle As String, _
                   ByVal p_intSeverity As Integer, _
                   Optional ByVal p_intErrorNumber As Integer = 0)
        MyBase.New()

        'Call InitializeComponent
        InitializeComponent()

        m_strMessage = p_strMessage
        m_strTitle = p_strTitle
        m_intSeverity = p_intSeverity
        m_intErrorNumber = p_intErrorNumber

    End Sub

    ''' <summary>
    ''' Private, so callers must always supply at least a message, a title and a severity.
    ''' </summary>
    Private Sub New()
        MyBase.New()

        'Call InitializeComponent
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Get or set the proivded error number
    ''' </summary>
    ''' <value>Int32</value>
    ''' <returns>Int32</returns>
    ''' <remarks></remarks>
    Public Property ErrorNumber() As Integer
        Get
            Return m_intErrorNumber
        End Get
        Set(ByVal value As Integer)
            m_intErrorNumber = value
        End Set
    End Property
    ''' <summary>
    ''' Gets or sets the passed severity value.  It can be any number.  The range
    ''' of 0-2 are preset to:
    ''' 0 - Error (red)
    ''' 1 - Warning (orange)
    ''' 2 - Information (green)
    ''' If any numer greater than two in passed, the High severity is defaulted 
    ''' and displayed to the user.
    ''' </summary>
    ''' <value>Int32</value>
    ''' <returns>Int32</returns>
    ''' <remarks></remarks>
    Public Property Severity() As Integer
        Get
            Return m_intSeverity
        End Get
        Set(ByVal value As Integer)
            m_intSeverity = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the title to be displayed on the form. NOTE: Should be
    ''' one or two words and bigger in nature compared to the message property.
    ''' </summary>
    ''' <value>String</value>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Property FormTitle() As String
        Get
            Return m_strTitle
        End Get
        Set(ByVal value As String)
            m_strTitle = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the to be displayed on the form.
    ''' </summary>
    ''' <value>String</value>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Property Message() As String
        Get
            Return m_strMessage
        End Get
        Set(ByVal value As String)
            m_strMessage = value
        End Set
    End Property

    ''' <summary>
    ''' Close form with 'OK' value
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Close form with cancel dialog result
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>As of v4.0.+, this code is no longer used, but left here for
    ''' future developers to derive from if needed in later versions.</remarks>
    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Set form items on load event of form
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ErrorForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The fields are only read here, on Load. Setting the properties any time before the form
        ' is shown still takes effect, but changes made after Load do not refresh the display.
        SetFormProperties()
    End Sub

    ''' <summary>
    ''' Start an email to customer support
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lnkEmail_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkEmail.LinkClicked
        StartEmail()
    End Sub

    ''' <summary>
    ''' Open the website help page
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lnkWebsite_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkWebsite.LinkClicked
        OpenWebsite()
    End Sub

#Region " Methods - Private"
    ''' <summary>
    ''' Sets the text and image of the properties on the form
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetFormProperties()
        ' This replaces the designer caption. The designer's red "Error" sash and image are only
        ' defaults that the Select below overwrites.
        Me.Text = Me.FormTitle
        Dim strTemp As New System.Text.StringBuilder
        Select Case Me.Severity
            ' Warning and Information show the caller's message unchanged, with no header,
            ' reference or support text.
            Case Is = 1
                strTemp.Append(Me.Message)
                Me.lblSeverity.Text = "Warning"
                Me.lblSeverity.BackColor = Color.Orange
                Me.picImage.Image = My.Resources.warning
            Case Is = 2
                strTemp.Append(Me.Message)
                Me.lblSeverity.Text = "Information"
                Me.lblSeverity.BackColor = Color.Green
                Me.picImage.Image = My.Resources.Information
            ' Error wraps the message. For ErrorNumber 42 and message "Disk full" the text is the
            ' apology line, a blank line, "Error Reference: 42", a blank line, "Disk full", then
            ' the support instructions.
            Case Else
                Me.lblSeverity.Text = "Error"
                Me.lblSeverity.BackColor = Color.Red
                Me.picImage.Image = My.Resources._Error
                strTemp.AppendLine("We are sorry.  An error has occurred.")
                If Me.ErrorNumber > 0 Then
                    strTemp.AppendLine() : strTemp.AppendLine("Error Reference: " & Me.ErrorNumber.ToString)
                End If
                strTemp.AppendLine() : strTemp.Append(Me.Message) : strTemp.AppendLine()
                strTemp.AppendLine("If this error persists, please contact Customer Support using the link on the left, or email: support@vendor.example")
                strTemp.AppendLine()
                strTemp.AppendLine("Please include this error message in your email.")
                strTemp.AppendLine()
        End Select
        ' StartEmail reads this text back for the e-mail body, so anything added here is also
        ' sent.
        Me.txtMessage.Text = strTemp.ToString
    End Sub

    ''' <summary>
    ''' Starts the email software if it has been installed on the user's PC.
    ''' It should be set as the default email software in their OS.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub StartEmail()
        Dim strTopPortion As New System.Text.StringBuilder
        ' The subject comes from the sash label, which SetFormProperties sets on Load. Severity 0
        ' with ErrorNumber 42 gives "?subject=Error: 42".
        strTopPortion.Append("?subject=") : strTopPortion.Append(Me.lblSeverity.Text)
        ' In a single-line If every colon-separated statement belongs to Then. When ErrorNumber is
        ' 0 or less, neither the ": " nor the number is added.
        If Me.ErrorNumber > 0 Then strTopPortion.Append(": ") : strTopPortion.Append(Me.ErrorNumber)

        Dim strBodyPortion As New System.Text.StringBuilder
        strBodyPortion.Append("&body=")

        'Add some line breaks for display
        strBodyPortion.AppendLine("%0A") : strBodyPortion.AppendLine("%0A") : strBodyPortion.AppendLine("%0A")

        'Add some instructions
        strBodyPortion.AppendLine("%0A=========================================================")
        ' %0A is an encoded line feed, which the mail client turns into a line break inside the
        ' body.
        strBodyPortion.AppendLine("%0AMessage Reported by Application:")
        ' The message goes through Uri.EscapeDataString next. Its line breaks become %0D%0A, and
        ' characters like & or ? cannot end the body parameter early.
        strBodyPortion.AppendLine("%0A=========================================================%0A")

        'Add the error message
        strBodyPortion.AppendLine(Uri.EscapeDataString(Me.txtMessage.Text))
        strBodyPortion.AppendLine("%0A=========================================================%0A")

        'Start the email process with any predefined email software; with none, the email is skipped
        Try
            System.Diagnostics.Process.Start("mailto:" & cstr_CUSTOMER_SUPPORT_EMAIL & strTopPortion.ToString & strBodyPortion.ToString)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Display the website help URL to the user.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub OpenWebsite()
        ' With no browser to open it, the link does nothing.
        Try
            System.Diagnostics.Process.Start(cstr_WEB_PAGE)
        Catch ex As Exception
        End Try
    End Sub

#End Region
End Class
