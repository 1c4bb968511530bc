' A dialog for editing the advanced options held in a WrapperSettings value supplied by the
' caller. When the form loads, SetForm copies the settings into text boxes and check boxes. On OK,
' SaveSettings writes the controls back into m_objWrapperSettings, and SettingsChanged hands that
' value and LastError to listeners before the dialog closes. Cancel closes without saving or
' raising the event. Each help label shows a tooltip while hovered, built from fixed text wrapped
' by the worker object's SetMaxWidth, and hides it on mouse leave. Errors are caught and kept as
' text in LastError rather than thrown.
Option Compare Text

Imports GALMEZA.SerialKeyMaker.API
Imports System.Text

Public Class frmAdvancedWrapperOptions

    ''Constructors 
    Private Sub New()
        ' This call is required by the designer.
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' Stores the file path, settings and worker for later use; nothing is read from the settings
    ''' until the Load event calls SetForm.
    ''' </summary>
    Public Sub New(ByVal p_strFilePath As String, ByVal p_objWrapperSettings As WrapperSettings, ByVal p_objUIWorkerObject As classUIWorkerObject)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_strFilePath = p_strFilePath
        m_objWrapperSettings = p_objWrapperSettings
        m_objUIWorkerObject = p_objUIWorkerObject

    End Sub

    ''Variables
    Private m_strLastError As String
    Private m_strFilePath As String
    ''' <summary>
    ''' Read by SetForm on load and written by SaveSettings on OK; if it is Nothing, both methods
    ''' fail inside their Try and only LastError records it.
    ''' </summary>
    Private m_objWrapperSettings As WrapperSettings
    ''' <summary>
    ''' Used only by the Help_*_Get functions to wrap help text; if it is Nothing, each returns an
    ''' empty string and no tooltip appears.
    ''' </summary>
    Private m_objUIWorkerObject As classUIWorkerObject

    ''Public Properties
    Public Event SettingsChanged(ByVal p_objSettings As WrapperSettings, ByVal p_strLastError As String)
    Public ReadOnly Property UIWorkerObject() As classUIWorkerObject
        Get
            Return m_objUIWorkerObject
        End Get
    End Property
    ''' <summary>
    ''' Filled with the full exception text by SetForm or SaveSettings and never cleared here, so a
    ''' load error is still reported through SettingsChanged after OK.
    ''' </summary>
    Public Property LastError() As String
        Get
            Return m_strLastError
        End Get
        Set(ByVal Value As String)
            m_strLastError = Value
        End Set
    End Property
    Public ReadOnly Property FilePath() As String
        Get
            Return m_strFilePath
        End Get
    End Property

#Region "    Form Controls"

    ''************************************************************************************************************
    '' FORM CONTROLS
    ''************************************************************************************************************
    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' Saving must come before RaiseEvent so listeners receive the edited values and any error
        ' raised while saving.
        SaveSettings()
        RaiseEvent SettingsChanged(m_objWrapperSettings, LastError)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Nothing is copied back from the controls here, so the settings keep the values they had when
    ''' the form opened.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmAdvancedWrapperOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fills the controls from the settings every time the form loads; a failure leaves the
        ' controls at their designer defaults.
        SetForm()
    End Sub

    ''CONTROL SPECIFIC 
    Private Sub lblHelp_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHelp_RegistryPath.MouseHover, lblHelp_TextBoxFormat.MouseHover, lblHelp_BuyNowURL.MouseHover, lblHelp_SupportEmail.MouseHover, lblHelp_WebPageURL.MouseHover, lblHelp_AlwaysDelete.MouseHover, lblHelp_UseHKLM.MouseHover

        ' Starts as Nothing so that, if the cast below fails, the check after the Try skips the
        ' tooltip.
        Dim ctlControl As Control = Nothing
        Dim strHelpTitle As String = String.Empty
        Dim strHelpDesc As String = String.Empty

        Try

            ' A sender that is not a Control makes CType throw; the empty Catch swallows it and no
            ' help is shown.
            ctlControl = CType(sender, Control)
            ' Because Option Compare Text is on, these name matches ignore case.
            Select Case ctlControl.Name
                Case "lblHelp_BuyNowURL"
                    strHelpTitle = "Buy Now URL"
                    strHelpDesc = Help_BuyNowURL_Get()
                Case "lblHelp_RegistryPath"
                    strHelpTitle = "Registry Path"
                    strHelpDesc = Help_RegistryPath_Get()
                Case "lblHelp_SupportEmail"
                    strHelpTitle = "Support Email"
                    strHelpDesc = Help_SupportEmail_Get()
                Case "lblHelp_TextBoxFormat"
                    strHelpTitle = "License Input Format"
                    strHelpDesc = Help_TextBoxFormat_Get()
                Case "lblHelp_WebPageURL"
                    strHelpTitle = "Web Page URL"
                    strHelpDesc = Help_WebPageURL_Get()
                Case "lblHelp_AlwaysDelete"
                    strHelpTitle = "Always Delete Extracted File"
                    strHelpDesc = Help_AlwaysDelete_Get()
                Case "lblHelp_UseHKLM"
                    strHelpTitle = "Save Settings at Local Machine"
                    strHelpDesc = Help_UseHKLM_Get()
                ' An unknown label leaves the title and text empty, which the check below treats
                ' as nothing to show.
                Case Else
                    strHelpTitle = String.Empty
            End Select

        Catch ex As Exception
        End Try

        ' A tooltip appears only when the control, text and title are all present; a help function
        ' that failed returns an empty string and so suppresses it.
        If Not ctlControl Is Nothing AndAlso _
            Not String.IsNullOrEmpty(strHelpDesc) AndAlso _
            Not String.IsNullOrEmpty(strHelpTitle) Then
            ShowHelpToolTip(ctlControl, strHelpDesc, strHelpTitle)
        End If

    End Sub
    ''' <summary>
    ''' Hides the tooltip on the label being left, then restores the default tooltip settings even
    ''' if the cast failed.
    ''' </summary>
    Private Sub lblHelp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHelp_RegistryPath.MouseLeave, lblHelp_TextBoxFormat.MouseLeave, lblHelp_BuyNowURL.MouseLeave, lblHelp_SupportEmail.MouseLeave, lblHelp_WebPageURL.MouseLeave, lblHelp_AlwaysDelete.MouseLeave, lblHelp_UseHKLM.MouseLeave

        Dim ctlControl As Control = Nothing

        Try
            ctlControl = CType(sender, Control)
            If Not ctlControl Is Nothing Then
                tp.Hide(ctlControl)
            End If
        Catch ex As Exception
        End Try

        'RESET TOOLTIP ( tidy up )
        ResetToolTip()

    End Sub

    ''' <summary>
    ''' Copies the control values into the settings; an empty text box is stored as String.Empty, so
    ''' clearing txtBuyNowURL stores an empty BuyNowURL, which the help text describes as showing no
    ''' Buy Now button.
    ''' </summary>
    Private Sub SaveSettings()

        Try
            With m_objWrapperSettings
                If Not String.IsNullOrEmpty(Me.txtSupportEmailAddress.Text) Then
                    .SupportEmailAddress = Me.txtSupportEmailAddress.Text
                Else
                    .SupportEmailAddress = String.Empty
                End If

                If Not String.IsNullOrEmpty(Me.txtRegistryFolder.Text) Then
                    .RegistryFolder = Me.txtRegistryFolder.Text
                Else
                    .RegistryFolder = String.Empty
                End If

                If Not String.IsNullOrEmpty(Me.txtBuyNowURL.Text) Then
                    .BuyNowURL = Me.txtBuyNowURL.Text
                Else
                    .BuyNowURL = String.Empty
                End If

                If Not String.IsNullOrEmpty(Me.txtWebPageURL.Text) Then
                    .WebPageURL = Me.txtWebPageURL.Text
                Else
                    .WebPageURL = String.Empty
                End If

                ' The single-box format is the inverse of chkSplitTextBoxes, and chkSingleTextbox
                ' is not read; for example, with split checked LicenseInputFormatSingle becomes
                ' False.
                If chkSplitTextBoxes.Checked Then .LicenseInputFormatSingle = False Else .LicenseInputFormatSingle = True
                If chkAlwaysDelete.Checked Then .AlwaysDeleteFile = True Else .AlwaysDeleteFile = False
                If chkUseHKLM.Checked Then .UseHKLMHive = True Else .UseHKLMHive = False
            End With
        Catch ex As Exception
            ' An exception stops the remaining assignments, but values already written stay in the
            ' settings.
            LastError = ex.ToString
        End Try

    End Sub

    ''' <summary>
    ''' Loads the settings into the controls; any exception stops at the first failing line and is
    ''' recorded in LastError.
    ''' </summary>
    Private Sub SetForm()

        Try
            With m_objWrapperSettings
                txtBuyNowURL.Text = .BuyNowURL
                txtRegistryFolder.Text = .RegistryFolder
                txtSupportEmailAddress.Text = .SupportEmailAddress
                txtWebPageURL.Text = .WebPageURL

                ' Only the box that matches the stored format is checked here; the other box is
                ' left as it was.
                If .LicenseInputFormatSingle Then
                    chkSingleTextbox.Checked = True
                Else
                    chkSplitTextBoxes.Checked = True
                End If

                chkAlwaysDelete.Checked = .AlwaysDeleteFile
                chkUseHKLM.Checked = .UseHKLMHive
            End With
        Catch ex As Exception
            LastError = ex.ToString
        End Try

    End Sub

#End Region

#Region "    Specific Control Help"

    ''' <summary>
    ''' Each help function builds fixed text, wraps it through SetMaxWidth with 35 as the width
    ''' argument, and returns an empty string on any exception so that no tooltip is shown.
    ''' </summary>
    Private Function Help_RegistryPath_Get() As String
        Dim strHTML As New StringBuilder
        Dim strFormatted As String = String.Empty

        Try
            strHTML.AppendLine("This is where the encrypted license key will be stored by the wrapper.")
            strHTML.AppendLine("The default (if you leave it blank) is to use the application name.")
            ' The trailing line holding a single space adds a blank line at the end of the tooltip
            ' text.
            strHTML.AppendLine(" ")

            strFormatted = m_objUIWorkerObject.SetMaxWidth(strHTML.ToString, 35)

        Catch ex As Exception
            strFormatted = String.Empty
        End Try

        Return strFormatted

    End Function
    Private Function Help_BuyNowURL_Get() As String
        Dim strHTML As New StringBuilder
        Dim strFormatted As String = String.Empty

        Try
            ' Append, not AppendLine, so this sentence and the next run on as one paragraph before
            ' wrapping.
            strHTML.Append("If you set a ""Buy URL"", the user will be presented with a ""Buy Now"" button when your application is running ")
            strHTML.AppendLine("in DEMO mode.  When clicked, the application will direct the user to your ""Buy URL""")
            strHTML.AppendLine("If you leave it blank, no ""Buy Now"" button will be presented.")
            strHTML.AppendLine(" ")

            strFormatted = m_objUIWorkerObject.SetMaxWidth(strHTML.ToString, 35)

        Catch ex As Exception
            strFormatted = String.Empty
        End Try

        Return strFormatted

    End Function
    Private Function Help_SupportEmail_Get() As String
        Dim strHTML As New StringBuilder
        Dim strFormatted As String = String.Empty

        Try
            strHTML.AppendLine("If you set a ""Support Email Address"", the user will be presented with an ""Email Support"" link on the various forms and if an error is trapped.")
            strHTML.AppendLine("If you leave it blank, no ""Email Support"" link will be presented.")
            strHTML.AppendLine(" ")

            strFormatted = m_objUIWorkerObject.SetMaxWidth(strHTML.ToString, 35)

        Catch ex As Exception
            strFormatted = String.Empty
        End Try

        Return strFormatted

    End Function
    Private Function Help_TextBoxFormat_Get() As String
        Dim strHTML As New StringBuilder
        Dim strFormatted As String = String.Empty

        Try
            ' As with the Buy Now text, Append joins this sentence with the next into one
            ' paragraph.
            strHTML.Append("When the user is presented with the form to enter the License Key, you can have it display as a single textbox ")
            strHTML.AppendLine("or split across 4 textboxes for the XXXXX-XXXXX-XXXXX-XXXXX format.")
            strHTML.AppendLine("The default is ""Single Textbox"".")
            strHTML.AppendLine(" ")

            strFormatted = m_objUIWorkerObject.SetMaxWidth(strHTML.ToString, 35)

        Catch ex As Exception
            strFormatted = String.Empty
        End Try

        Return strFormatted

    End Function
    Private Function Help_AlwaysDelete_Get() As String
        Dim strHTML As New StringBuilder
        Dim strFormatted As String = String.Empty

        Try
            strHTML.AppendLine("You can optionally specify whether to delete the extracted file after the user has finished.  Only do this if the user has no reason to store saved data.")
            strHTML.AppendLine("By default only EXE's get deleted after use, all other files are left on the hard disk.")
            strHTML.AppendLine(" ")

            strFormatted = m_objUIWorkerObject.SetMaxWidth(strHTML.ToString, 35)

        Catch ex As Exception
            strFormatted = String.Empty
        End Try

        Return strFormatted

    End Function
    Private Function Help_UseHKLM_Get() As String
        Dim strHTML As New StringBuilder
        Dim strFormatted As String = String.Empty

        Try
            strHTML.AppendLine("You can optionally specify whether to store the wrapped License values and settings at the machine level, rather than at the ""Current User"" level.")
            strHTML.AppendLine("By default Current User is used, which means that each user on the machine will have to enter a license key to use your wrapped file.")
            strHTML.AppendLine(" ")

            strFormatted = m_objUIWorkerObject.SetMaxWidth(strHTML.ToString, 35)

        Catch ex As Exception
            strFormatted = String.Empty
        End Try

        Return strFormatted

    End Function

    Private Function Help_WebPageURL_Get() As String
        Dim strHTML As New StringBuilder
        Dim strFormatted As String = String.Empty

        Try
            strHTML.AppendLine("If you set a ""Web Page URL"", the user will be presented with a web page link on the various forms.")
            strHTML.AppendLine("If you leave it blank, no web page link will be presented.")
            strHTML.AppendLine(" ")

            strFormatted = m_objUIWorkerObject.SetMaxWidth(strHTML.ToString, 35)

        Catch ex As Exception
            strFormatted = String.Empty
        End Try

        Return strFormatted

    End Function
#End Region

#Region "    Generic Control Help"

    ''' <summary>
    ''' Undoes the title, icon and style set by ShowHelpToolTip so tp goes back to an untitled
    ''' balloon; the colour and delay settings are not reset.
    ''' </summary>
    Private Sub ResetToolTip()

        With tp
            .ToolTipTitle = String.Empty
            .ToolTipIcon = ToolTipIcon.None
            .IsBalloon = True
        End With

    End Sub
    ''' <summary>
    ''' Restyles tp as a titled, non-balloon info tip with no delays, then shows it 20 pixels to the
    ''' right of the given window's origin; the mouse-leave handler hides it.
    ''' </summary>
    Private Sub ShowHelpToolTip(ByVal p_objWindow As System.Windows.Forms.IWin32Window, ByVal p_strText As String, ByVal p_strTitle As String)

        'SET HELP TOOLTIP
        With tp
            .ToolTipTitle = p_strTitle
            .BackColor = Color.LightYellow
            .InitialDelay = 0
            .ShowAlways = True
            .UseFading = True
            .AutoPopDelay = 0
            .AutomaticDelay = 0
            .IsBalloon = False
            .ToolTipIcon = ToolTipIcon.Info
        End With

        'Show it
        tp.Show(p_strText, p_objWindow, 20, 0)

    End Sub

    Private Sub lblHelp_WebPageURL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHelp_WebPageURL.Click

    End Sub

#End Region

End Class
