' Implements the routines behind the key-generator form: restoring saved UI state, building a key
' request from the controls, generating keys, and the help, status and navigation helpers.
' LoadForm drives startup by calling InitializeVariables, which creates the extension and UI
' worker objects that the later methods rely on, then decides from the internal validated key
' whether the form may show. GenerateKey asks GetKeySettings for a PGNewKeyProperties built from
' the controls, where Nothing means cancel, and passes it to the extension worker. Tier flags from
' GetInternalValidatedKey (Expires, Feature1 to Feature3) limit options and pick texts throughout,
' and UpdateFormStatus shares a lazily created timer for clearing status messages.
Option Compare Text
Option Explicit On
Option Strict On

Imports System.Windows.Forms.DialogResult

Partial Public Class frmGenerate
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates the status-clearing timer on first use and returns the same instance afterwards, so
    ''' every call to UpdateFormStatus stops and restarts one shared timer.
    ''' </summary>
    Private ReadOnly Property FormStatusCleaner() As Timer
        Get
            If m_tmrFormStatusCleaner Is Nothing Then
                m_tmrFormStatusCleaner = New Timer
            End If
            Return m_tmrFormStatusCleaner
        End Get
    End Property

#Region " Private Methods " ' =====================================================================
    ''' <summary>
    ''' Shows the validation result modally, then disposes the dialog; a form shown with ShowDialog
    ''' is only hidden when closed, so without Dispose its resources would stay alive.
    ''' </summary>
    Private Sub DisplayKeyMessageState(ByVal p_objValidatedKey As Utility.API.ValidatedKey)

        Dim frm As New frmValidateKey(p_objValidatedKey)
        frm.ShowDialog()
        frm.Dispose()

    End Sub

#End Region ' Private Methods ====================================================================

#Region " Public Methods " ' ======================================================================

    ''' <summary>
    ''' The machine code defaults to 0 when the caller does not supply one; the extension worker
    ''' validates the key and the result is shown at once in the key-state dialog.
    ''' </summary>
    Public Sub ValidateKey(ByVal p_strPrivateKey As String, ByVal p_strKey As String, _
                           Optional ByVal p_intMachineCode As Integer = 0)

        Dim objValidatedKey As Utility.API.ValidatedKey
        objValidatedKey = m_objExtensionWorkerObject.GetValidatedKey(p_strPrivateKey, p_strKey, p_intMachineCode)
        DisplayKeyMessageState(objValidatedKey)

    End Sub


#End Region ' Public Methods =====================================================================

#Region " Private Methods " ' =====================================================================
    ''' <summary>
    ''' The field refers to the register dialog only while it is open; it is cleared after
    ''' ShowDialog returns so the closed form is no longer referenced.
    ''' </summary>
    Private Sub OpenRegisterForm()

        m_frmRegisterForm = New frmRegisterKey(LogObject)
        m_frmRegisterForm.ShowDialog()
        m_frmRegisterForm = Nothing

    End Sub
#End Region ' Private Methods ====================================================================

#Region " System Routines " ' =====================================================================

    ''' <summary>
    ''' Sets up paths, logging, worker objects and the saved UI state; must run before anything that
    ''' uses m_objExtensionWorkerObject or m_objUIWorkerObject, because those are created here.
    ''' </summary>
    Private Sub InitializeVariables()

        Try
            ' The data path keeps a trailing backslash so the log file name can be appended
            ' directly; if the user data path cannot be read, the log falls back to a fixed path.
            m_strApplicationDataPath = String.Format("{0}\", Application.UserAppDataPath)
            m_strLogFileAndPath = m_strApplicationDataPath & mc_strLogFileName
        Catch ex As Exception
            m_strLogFileAndPath = "c:\log\PG_KeyGenerator.log"
        End Try

        Try
            ' If the first log write throws, logging is switched off so later log calls do not
            ' keep failing on the same file.
            LogObject.LogToFile(String.Format("{0} is starting.", Application.ProductName))
        Catch ex As Exception
            If (Not m_objLogObject Is Nothing) Then
                m_objLogObject.LoggingIsEnabled = False
            End If
        End Try

        Try
            If Not String.IsNullOrEmpty(UpdateURL) Then
                CheckForUpdatesOnlineToolStripMenuItem.Visible = True
            Else
                CheckForUpdatesOnlineToolStripMenuItem.Visible = False
            End If
        Catch ex As Exception
        End Try

        Try
            CheckForUpdatesOnlineToolStripMenuItem.Visible = True
        Catch ex As Exception
        End Try

        Try

            ' Both workers receive the same data path; the private key box and the serial-number
            ' file name are read back from the extension worker straight after it is created.
            m_objExtensionWorkerObject = New Utility.API.Extension.ExtensionWorkerObject(LogObject, m_strApplicationDataPath)
            m_objUIWorkerObject = New classUIWorkerObject(LogObject, m_strApplicationDataPath)
            txtPrivateKey.Text = m_objExtensionWorkerObject.ReadHashedKey
            m_strApplicationSNFile = m_objExtensionWorkerObject.SNFileName

            ' Set before the UI section, so the flag is already True even if restoring a control
            ' below throws and jumps to the catch.
            m_blnVariablesInitialized = True

            ' === INITIALIZE UI ===
            chkTogglePasswordText.Checked = m_objUIWorkerObject.GetTogglePasswordState
            FormLicenseWrapper.chkViewChrs.Checked = chkTogglePasswordText.Checked
            TogglePasswordText()

            ' Selecting the limited option first leaves a default choice; the saved unlimited and
            ' date-picker states are applied after it and can replace it.
            optLimited.Checked = True

            optUnlimited.Checked = m_objUIWorkerObject.GetOptUnLimitedState
            optLimited_DatePicker.Checked = m_objUIWorkerObject.GetOptLimited_DatePickerState

            ' Range is set before Value, so a saved value outside 1 to 1000 makes the Value
            ' assignment throw and the catch falls back to 1; a saved value that cannot be
            ' converted to Decimal falls back the same way.
            numMaximum.Maximum = 1000
            numMaximum.Minimum = 1
            Try
                numMaximum.Value = CDec(m_objUIWorkerObject.GetNumMaximumValue)
            Catch ex As Exception
                numMaximum.Value = 1
            End Try
            Try
                ' numKeys keeps the range set on the control itself; any failure converting or
                ' assigning the saved count resets it to 1.
                numKeys.Value = CDec(m_objUIWorkerObject.GetNumKeysValue)
            Catch ex As Exception
                numKeys.Value = 1
            End Try

            ' Help tips are shown only when the saved state is not False; otherwise the menu item
            ' is just unchecked.
            If m_objUIWorkerObject.GetHelpTipsVisibleState = False Then
                mnuItemShowHelpTips.Checked = False
            Else
                ShowHelpTips()
            End If


            SetKeyLabels()
            SetNumberOfDays()

            LoadToolTips()

        Catch ex As Exception

            ' Any failure in this block skips the remaining UI setup and is only logged, so
            ' controls after the failing step keep their designer values.
            LogObject.LogRuntimeError("frmMain:InitializeVariables", ex.ToString, ex.StackTrace)

        End Try

    End Sub

    ''' <summary>
    ''' Balloon style with no icon or title; the wrapper button tooltip and the machine-key help
    ''' label take their text from the help-text builders further down.
    ''' </summary>
    Private Sub LoadToolTips()

        With Me.tpMain
            .IsBalloon = True
            .ToolTipIcon = ToolTipIcon.None
            .ToolTipTitle = String.Empty

            .SetToolTip(btnCopy, "Copy the key in the text box to the clipboard.")
            .SetToolTip(btnLicenseWrapper, GetGenerateWrapperButtonText())

        End With

        lblMachineKeyHelp.Text = GetLockToUserMachineHelpText()

    End Sub

    ''' <summary>
    ''' NullChar turns masking off and shows the private key in plain text, while "*" masks it; the
    ''' same setting is mirrored onto the license-wrapper form and saved through the UI worker so it
    ''' is restored next start.
    ''' </summary>
    Private Sub TogglePasswordText()

        If chkTogglePasswordText.Checked Then
            txtPrivateKey.PasswordChar = ControlChars.NullChar
        Else
            txtPrivateKey.PasswordChar = "*"c
        End If
        FormLicenseWrapper.chkViewChrs.Checked = chkTogglePasswordText.Checked
        FormLicenseWrapper.txtPrivateKey.PasswordChar = txtPrivateKey.PasswordChar
        m_objUIWorkerObject.SaveTogglePasswordState(chkTogglePasswordText.Checked)

    End Sub

    ''' <summary>
    ''' The flag stops a nested call from running while one is in progress, for example if a handler
    ''' fired by these control changes calls back in.
    ''' </summary>
    Private Sub ToggleEnabledMaximumControls()

        If m_blnOptionsChanging = False Then
            m_blnOptionsChanging = True

            ' Exactly one input is enabled per option: the day count for the limited option, the
            ' date picker for the date option, and neither for unlimited.
            If optUnlimited.Checked Then
                numMaximum.Enabled = False
                lblNumMaximum.Enabled = False

                dtePicker.Enabled = False

            ElseIf optLimited.Checked Then
                numMaximum.Enabled = True
                lblNumMaximum.Enabled = True

                dtePicker.Enabled = False
            ElseIf optLimited_DatePicker.Checked Then
                numMaximum.Enabled = False
                lblNumMaximum.Enabled = False

                dtePicker.Enabled = True
            End If

            m_blnOptionsChanging = False
        End If

    End Sub

    ''' <summary>
    ''' Keys are generated only when the internal key is both currently valid and its public key
    ''' validates; otherwise the nag screen is shown instead.
    ''' </summary>
    Private Sub GenerateKey()

        Dim objKeySettings As Utility.API.Extension.PGNewKeyProperties

        If GetInternalValidatedKey.IsCurrentlyValid = True And _
           GetInternalValidatedKey.PublicKeyValidates = True Then

            Try
                objKeySettings = GetKeySettings()
                ' A Nothing result from GetKeySettings means the request was cancelled, for
                ' example a blank private key, so nothing is generated and no error is shown.
                If objKeySettings Is Nothing = False Then

                    Dim al As ArrayList = m_objExtensionWorkerObject.InternalGenerateKey(objKeySettings, "")
                    ' KeysGenerated is called only for a non-empty result list, so an empty
                    ' generation leaves the form's output unchanged.
                    If al.Count > 0 Then
                        KeysGenerated(al)
                    End If
                End If
            Catch ex As Exception
                ' Generation failures are both shown to the user with the full exception text and
                ' logged, then swallowed so the form stays open.
                ShowErrorForm(String.Format("An error occurred trying to generate the key(s).{0}{1}", vbNewLine, ex.ToString), _
                              "An error occurred generating a key...", Enum_Severity.Error, 0)
                LogObject.LogRuntimeError("frmMain:GenerateKey", ex.ToString, ex.StackTrace)
            End Try

        Else

            ShowNagScreen()

        End If

    End Sub

    ''' <summary>
    ''' Builds the key request from the form's controls, applying tier limits; returns Nothing when
    ''' the internal key is not valid or the private key is blank.
    ''' </summary>
    Private Function GetKeySettings() As Utility.API.Extension.PGNewKeyProperties

        Dim objPGNewKeyRequest As New Utility.API.Extension.PGNewKeyProperties
        Dim dtExpires As Date

        If GetInternalValidatedKey.IsCurrentlyValid = True And _
           GetInternalValidatedKey.PublicKeyValidates = True Then

            objPGNewKeyRequest.PrivateKey = txtPrivateKey.Text
            ' A blank private key shows a message, moves focus back to the box and returns Nothing
            ' so GenerateKey stops.
            If String.IsNullOrEmpty(objPGNewKeyRequest.PrivateKey) = True Then
                MessageBox.Show("Your Private Key cannot be blank.", "Private Key is blank.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtPrivateKey.Focus()
                objPGNewKeyRequest = Nothing
                Return objPGNewKeyRequest
            End If

            If optUnlimited.Checked = True Then
                ' Unlimited keys use -1 days together with the unlimited flag; limited keys take
                ' the day count from numMaximum.
                objPGNewKeyRequest.DaysValid = -1
                objPGNewKeyRequest.UnlimitedDaysValid = True
            ElseIf optLimited.Checked = True Then
                objPGNewKeyRequest.DaysValid = CInt(numMaximum.Value)
                objPGNewKeyRequest.UnlimitedDaysValid = False
            ElseIf optLimited_DatePicker.Checked = True Then

                ' The expiry date is clamped to between today and 900 days ahead: a date 1000 days
                ' out becomes now plus 900, and today or a past date becomes now. The picker is
                ' updated so the user sees the clamped date.
                If DateDiff(DateInterval.Day, Now, dtePicker.Value) > 900 Then
                    dtExpires = DateAdd(DateInterval.Day, 900, Now)
                    dtePicker.Value = dtExpires
                End If
                If DateDiff(DateInterval.Day, Now, dtePicker.Value) < 1 Then
                    dtExpires = DateAdd(DateInterval.Day, 0, Now)
                    dtePicker.Value = dtExpires
                End If
                objPGNewKeyRequest.DateExpires = dtePicker.Value
                objPGNewKeyRequest.UnlimitedDaysValid = False

            End If

            ' Each checked feature box overwrites UnlockCode, so the highest-numbered checked box
            ' decides the value: features 1 and 3 checked gives 8.
            If chkFeature1.Checked = True Then
                objPGNewKeyRequest.UnlockCode = 2
            End If
            If chkFeature2.Checked = True Then
                objPGNewKeyRequest.UnlockCode = 4
            End If
            If chkFeature3.Checked = True Then
                objPGNewKeyRequest.UnlockCode = 8
            End If
            If chkFeature4.Checked = True Then
                objPGNewKeyRequest.UnlockCode = 16
            End If
            If chkFeature5.Checked = True Then
                objPGNewKeyRequest.UnlockCode = 32
            End If
            objPGNewKeyRequest.NumberOfKeys = CInt(numKeys.Value)
            ' The number of keys is clamped to 1 through mc_MaxNumberofKeys whatever the control
            ' holds.
            If objPGNewKeyRequest.NumberOfKeys < 1 Then objPGNewKeyRequest.NumberOfKeys = 1
            If objPGNewKeyRequest.NumberOfKeys > mc_MaxNumberofKeys Then objPGNewKeyRequest.NumberOfKeys = mc_MaxNumberofKeys

            ' For an expiring internal key, any request outside 1 to 14 days or unlimited triggers
            ' the feature nag; if it returns False the request and the controls are forced to a
            ' 14-day limited key, e.g. 30 days becomes 14.
            If (objPGNewKeyRequest.DaysValid > 14 OrElse objPGNewKeyRequest.DaysValid < 1) OrElse _
               (objPGNewKeyRequest.UnlimitedDaysValid = True) Then
                If GetInternalValidatedKey.Expires = True Then
                    If ShowNagScreen_Functionality(3) = False Then
                        optLimited.Checked = True
                        numMaximum.Value = 14
                        objPGNewKeyRequest.DaysValid = 14
                        objPGNewKeyRequest.UnlimitedDaysValid = False
                    End If
                End If
            End If

            ' A non-expiring key that lacks Feature2 or Feature3 gets every advanced option
            ' cleared, both in the request and on the form; a key with Feature3 but not Feature2
            ' is also cleared because the test uses Or.
            If GetInternalValidatedKey.Expires = False AndAlso _
               (GetInternalValidatedKey.Feature2 = False Or _
                GetInternalValidatedKey.Feature3 = False) Then
                objPGNewKeyRequest.UnlockCode = 0
                chkFeature1.Checked = False
                chkFeature2.Checked = False
                chkFeature3.Checked = False
                chkFeature4.Checked = False
                chkFeature5.Checked = False
                chkFreeformText.Checked = False
                txtFreeformText.Text = String.Empty
                chkMachineKey.Checked = False
                txtMachineKey.Text = String.Empty
            End If

            ' The machine key text is converted by SafeInteger; a negative result, or an unchecked
            ' box, sends 0.
            If chkMachineKey.Checked Then
                objPGNewKeyRequest.MachineKey = Utility.API.SafeInteger(txtMachineKey.Text)
                If objPGNewKeyRequest.MachineKey < 0 Then
                    objPGNewKeyRequest.MachineKey = 0
                End If
            Else
                objPGNewKeyRequest.MachineKey = 0
            End If

            ' Freeform text is sent only when its box is checked; otherwise an empty string goes
            ' in the request.
            If chkFreeformText.Checked = True Then
                objPGNewKeyRequest.FreeformText = txtFreeformText.Text
            Else
                objPGNewKeyRequest.FreeformText = String.Empty
            End If

        Else

            objPGNewKeyRequest = Nothing

        End If

        Return objPGNewKeyRequest

    End Function

    ''' <summary>
    ''' Loading flag is True for the whole load and False only at the end, covering every control
    ''' change made during startup.
    ''' </summary>
    Private Sub LoadForm()

        ' === LOAD ALL SETTINGS ===
        m_blnIsLoading = True

        InitializeVariables()

        ' A non-expiring valid key shows the form directly; otherwise the nag screen decides, and
        ' a False result ends the process at once with End.
        If GetInternalValidatedKey.Expires = False AndAlso GetInternalValidatedKey.IsCurrentlyValid Then
            Me.Show()
        Else
            If ShowNagScreen() = True Then
                Me.Show()
            Else
                End
            End If

        End If

        ' Restores the saved feature-locking check states; the Checked properties are passed as
        ' arguments, and if the parameters are ByRef VB writes the values back into them.
        m_objUIWorkerObject.GetFeatureLockingState( _
                        chkEnableUnlockComponents.Checked, _
                        chkFeature1.Checked, _
                        chkFeature2.Checked, _
                        chkFeature3.Checked, _
                        chkFeature4.Checked, _
                        chkFeature5.Checked _
                        )

        chkMachineKey.Checked = m_objUIWorkerObject.GetLockToMachineCodeState
        txtMachineKey.Text = m_objUIWorkerObject.GetLockToMachineCodeText
        chkFreeformText.Checked = m_objUIWorkerObject.GetFreeFormTextState
        txtFreeformText.Text = m_objUIWorkerObject.GetFreeFormText_Text

        ' Runs after the saved states are restored so the panels and enabled states match the
        ' restored check boxes.
        EnableUnlockComponents()
        ChangeForFreeFormText()

        EnableFeaturesBasedOnKey()

        ' Starts a once-per-second clipboard check as the last loading step.
        tmrCheckClipboard.Interval = 1000
        tmrCheckClipboard.Start()

        m_blnIsLoading = False

    End Sub

    Private Sub OpenLogFile()
        ' Opens the log viewer modally for the current log file path.
        Dim frmLog As New frmLog(m_strLogFileAndPath)
        frmLog.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the folder that holds the log file in Explorer; the path is quoted so spaces survive,
    ''' and any failure is silently ignored.
    ''' </summary>
    Private Sub OpenLogFileFolder()
        Dim objFolderInfo As IO.DirectoryInfo
        Dim strFolder As String = String.Empty
        Try
            objFolderInfo = IO.Directory.GetParent(m_strLogFileAndPath)
            strFolder = """" & objFolderInfo.FullName & """"
            Shell("explorer.exe " & strFolder, AppWinStyle.NormalFocus, False)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ShowAbout()

        ' The About box receives the machine code from the extension worker, converted through
        ' SafeString.
        Dim frmAbout As New AboutBox1(Utility.API.SafeString(m_objExtensionWorkerObject.GetMachineCode))
        frmAbout.ShowDialog()

    End Sub

    Private Sub CloseMainForm()
        Me.Close()
    End Sub

    ' Changes the labels based on the number of keys being created.
    Private Sub SetKeyLabels()
        ' Uses the singular "Key"/"Generate Key" wording only when exactly one key is requested;
        ' any other count uses the plural.
        Dim strLblKeys As String = "Keys."
        Dim strBtnKeys As String = "Generate Keys"

        If numKeys.Value = 1 Then
            strLblKeys = "Key."
            strBtnKeys = "Generate Key"
        Else
            strLblKeys = "Keys."
            strBtnKeys = "Generate Keys"
        End If

        ' Set the text for the buttons and labels.
        lblnumberOfKeysLabel.Text = strLblKeys
        btnGenerate.Text = strBtnKeys

    End Sub

    ' Changes the labels based on the number of days.
    Private Sub SetNumberOfDays()

        Dim strLbDays As String = "Days."

        ' Shows "Day." only for a maximum of exactly 1; every other value shows "Days.".
        If numMaximum.Value = 1 Then
            strLbDays = "Day."
        Else
            strLbDays = "Days."
        End If
        ' Set the text for the label.
        lblNumMaximum.Text = strLbDays

    End Sub

    ' Add text to the Application status bar
    Friend Sub UpdateFormStatus(ByVal p_strText As String)

        ' Restarting the timer on every message means the clearing delay always counts from the
        ' latest text; the interval constant is in seconds and is multiplied by 1000 for
        ' milliseconds.
        Try
            FormStatusCleaner.Stop()
            If sbMain.Items.Count > 0 Then
                sbMain.Items(0).Text = p_strText
            End If
            FormStatusCleaner.Interval = mc_intFormStatusCleanUpInterval * 1000
            FormStatusCleaner.Start()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Copies non-empty text to the clipboard and reports it in the status bar; empty or Nothing
    ''' input only shows "Nothing to copy.".
    ''' </summary>
    Friend Sub CopyToClipBoard(ByVal p_strText As String)

        Dim strDisplay As String = String.Empty
        If Not String.IsNullOrEmpty(p_strText) Then
            Clipboard.SetText(p_strText)

            ' Truncate to 24 characters
            strDisplay = p_strText
            ' Text longer than 25 characters is shown as its first 24 plus "...": a 30-character
            ' key shows 24 characters and the ellipsis, while a 25-character one is shown whole.
            If strDisplay.Length > 25 Then
                strDisplay = strDisplay.Substring(0, 24) + "..."
            End If

            UpdateFormStatus(String.Format("{0} copied to clipboard.", strDisplay))
        Else
            UpdateFormStatus("Nothing to copy.")
        End If

    End Sub

    Private Sub EnableButtons()

        Dim blnEnableButtons As Boolean = False

        ' Copy and Validate are enabled only while the validate box holds at least one character.
        blnEnableButtons = (txtValidate.TextLength > 0)

        ' Set the states based on the length
        btnCopy.Enabled = blnEnableButtons
        btnValidate.Enabled = blnEnableButtons

    End Sub

    Private Sub OpenEncryptTextUtility()

        ' A currently valid key that lacks Feature2 or is expiring gets the feature nag instead of
        ' the utility; otherwise the encrypt-text form opens modeless and shares this form's log
        ' and worker objects.
        If GetInternalValidatedKey.IsCurrentlyValid = True AndAlso _
           (GetInternalValidatedKey.Feature2 = False Or _
            GetInternalValidatedKey.Expires = True) Then
            ShowNagScreen_Functionality(2)
        Else

            Dim frmEncryptF As New frmEncryptText(LogObject, m_objUIWorkerObject, m_objExtensionWorkerObject)
            frmEncryptF.Show()
        End If

    End Sub

    Private Sub OpenUpdatePage()

        ' Opens the update address with the system's default handler; on failure the user is shown
        ' the address to visit by hand and the error is logged, with logging errors ignored.
        If String.IsNullOrEmpty(UpdateURL) = False Then
            Try
                System.Diagnostics.Process.Start(UpdateURL)
            Catch ex As System.Exception
                ShowErrorForm(String.Format("There is a problem opening the Update URL.  " & _
                                "Please manually go to {0} to validate the most recent version.", UpdateURL), _
                              "Problem...", Enum_Severity.Error, 100002)
                Try
                    m_objLogObject.LogRuntimeError("frmGenerate: OpenUpdatePage", ex.ToString, ex.StackTrace)
                Catch exL As Exception
                End Try
                Exit Sub
            End Try
        Else
            ' With no update address configured, an error message naming a fixed site is shown
            ' instead.
            ShowErrorForm(String.Format("There is a problem opening the Purchase URL.  " & _
                                        "Please manually go to {0} to validate the most recent version.", _
                                        "http://www.product-site.example"), _
                          "Problem...", Enum_Severity.Error, 100002)
        End If

    End Sub

    Private Sub OpenPurchasePage()

        ' Same pattern as OpenUpdatePage: launch the purchase address, or show an error naming it
        ' or a fixed site if it fails or is empty.
        If String.IsNullOrEmpty(PurchaseURL) = False Then

            Try
                System.Diagnostics.Process.Start(PurchaseURL)
            Catch ex As System.Exception
                ShowErrorForm(String.Format("There is a problem opening the Purchase URL.  " & _
                                "Please manually go to {0} to purchase Serial Key Maker.", PurchaseURL), _
                              "Problem...", Enum_Severity.Error, 100002)
                Try
                    m_objLogObject.LogRuntimeError("frmNag: btnPurchase", ex.ToString, ex.StackTrace)
                Catch exL As Exception
                End Try
                Exit Sub
            End Try
        Else
            ShowErrorForm(String.Format("There is a problem opening the Purchase URL.  " & _
                                        "Please manually go to {0} to purchase Serial Key Maker.", _
                                        "http://www.product-site.example"), _
                          "Problem...", Enum_Severity.Error, 100002)
        End If

    End Sub

    ''' <summary>
    ''' The count is the days from the key's creation date to its valid-through date, not from
    ''' today; any failure reading them gives -1.
    ''' </summary>
    Private Function GetDaysLeftNumber() As Long

        Dim lngDaysLeft As Long

        Try
            lngDaysLeft = DateDiff(DateInterval.Day, GetInternalValidatedKey.DateCreated, GetInternalValidatedKey.DateValidThrough)
        Catch ex As Exception
            lngDaysLeft = -1
        End Try

        Return lngDaysLeft

    End Function

    Private Function GetDaysLeftText() As String

        Dim lngDaysLeft As Long
        Dim strDaysLeft As String

        Try
            lngDaysLeft = GetDaysLeftNumber()
            ' Negative counts give an empty string so the title shows no count; 1 gives "1 Day
            ' Left", and 0 or more than 1 gives e.g. "0 Days Left".
            If lngDaysLeft >= 0 Then
                strDaysLeft = lngDaysLeft.ToString & " Day"
                If lngDaysLeft <> 1 Then
                    strDaysLeft &= "s Left"
                Else
                    strDaysLeft &= " Left"
                End If
            Else
                strDaysLeft = String.Empty
            End If
        Catch ex As Exception
            strDaysLeft = String.Empty
        End Try

        Return strDaysLeft

    End Function

    Private Sub UpdateFormText()

        Dim strDaysLeft As String

        ' Expiring valid keys get a demo title with the days-left text in brackets when there is
        ' one; invalid keys get the expired title.
        If GetInternalValidatedKey.IsCurrentlyValid = True And _
           GetInternalValidatedKey.Expires = True Then

            strDaysLeft = GetDaysLeftText()

            Me.Text = "Serial Key Maker - Demo Version "
            If Not String.IsNullOrEmpty(strDaysLeft) Then
                Me.Text &= "(" & strDaysLeft & ")"
            End If
            Me.Text &= "."
        ElseIf GetInternalValidatedKey.IsCurrentlyValid = True Then
            ' Feature checks run from 1 to 3 and each overwrites the title, so the highest tier
            ' present wins; a valid non-expiring key with none of these flags keeps its current
            ' title.
            If GetInternalValidatedKey.Feature1 = True Then
                Me.Text = "Serial Key Maker Lite - Registered Version."
            End If
            If GetInternalValidatedKey.Feature2 = True Then
                Me.Text = "Serial Key Maker Standard - Registered Version."
            End If
            If GetInternalValidatedKey.Feature3 = True Then
                Me.Text = "Serial Key Maker Pro - Registered Version."
            End If
        Else
            Me.Text = "Serial Key Maker - DEMO Expired."
        End If

    End Sub

    ''' <summary>
    ''' Sets all five feature boxes to the same state.
    ''' </summary>
    Private Sub CheckAllComponents(ByVal p_blnChecked As Boolean)

        chkFeature1.Checked = p_blnChecked
        chkFeature2.Checked = p_blnChecked
        chkFeature3.Checked = p_blnChecked
        chkFeature4.Checked = p_blnChecked
        chkFeature5.Checked = p_blnChecked

    End Sub

    ''' <summary>
    ''' The master box also ticks or clears Feature 1 and enables or disables the panel of the
    ''' others.
    ''' </summary>
    Private Sub EnableUnlockComponents()

        chkFeature1.Checked = chkEnableUnlockComponents.Checked
        pnlSubComponents.Enabled = chkEnableUnlockComponents.Checked

    End Sub

    ''' <summary>
    ''' Every help-text builder follows the same pattern: build the text, wrap it through
    ''' SetMaxWidth at width 35, prefix a blank line in most cases, and return an empty string if
    ''' anything throws.
    ''' </summary>
    Private Function GetPrivateKeyHelpText() As String

        Dim strText As String = String.Empty

        Try
            strText = String.Format("The Private Key is what is used to uniquely tie the " & _
                                             "License Key generated by Serial Key Maker to your application.{0}", vbNewLine)
            strText &= "You should keep this key PRIVATE by keeping it in a safe place, and by encrypting " & _
                       "it in your code when you implement the Serial Key Maker API."
            strText &= String.Format("{0} ", vbNewLine)
            strText = m_objUIWorkerObject.SetMaxWidth(strText, 35)
            strText = vbNewLine & strText
        Catch ex As Exception
            strText = String.Empty
        End Try

        Return strText

    End Function

    Private Function GetCustomersNameHelpText() As String

        Dim strText As String = String.Empty

        Try
            strText = "You can optionally store freeform text with the License Key.  " & _
                                  "This is useful for storing user demographic data with the license key for display in the application."
            strText &= vbNewLine
            strText &= "You can add a PIPE-DELIMETED string to the description, and the " & _
                       "Serial Key Maker API with split the items into a list of string, and populate the 'UserDescriptionItems' " & _
                       "property of the 'ValidatedKey' key object."
            strText &= vbNewLine
            strText &= "NOTE: If you use this option, the License Key will be a LONG encrypted string and will " & _
                       "NOT be in the format: XXXXX-XXXXX-XXXXX-XXXXX."
            strText &= vbNewLine
            strText &= "You can still generate multiple License Keys if you are NOT using the ""Generated Machine Code"" option."
            strText &= String.Format("{0} ", vbNewLine)
            strText = m_objUIWorkerObject.SetMaxWidth(strText, 35)
            strText = vbNewLine & strText
        Catch ex As Exception
            strText = String.Empty
        End Try

        Return strText

    End Function

    Private Function GetGeneratedMachineCodeHelpText() As String

        Dim strText As String = String.Empty

        Try
            strText = "When your application is installed by your client, the Serial Key Maker API will generate "
            strText &= "a 5 digit number that uniquely identifies your client's machine."
            strText &= vbNewLine
            strText &= "Your client will need to send you that Machine Code (via email, phone, or your application could ""phone home"")."
            strText &= vbNewLine
            strText &= "You will use that Machine Code here to generate a machine specific License Key for your client."
            strText &= vbNewLine
            strText &= "NOTE: If you use this feature, you will not be able to generate MULTIPLE license keys.  You will be making " & _
                       "ONE License Key for ONE machine."
            strText &= vbNewLine
            strText &= "If you are NOT using the ""Freeform Text"" option then your key will still be in the XXXXX-XXXXX-XXXX-XXXXX format."
            strText &= String.Format("{0} ", vbNewLine)
            strText = m_objUIWorkerObject.SetMaxWidth(strText, 35)
            strText = vbNewLine & strText
        Catch ex As Exception
            strText = String.Empty
        End Try

        Return strText

    End Function

    Private Function GetLockToUserMachineHelpText() As String

        Dim strText As String = String.Empty

        Try
            strText = "Use this advanced feature to lock a License Key to a particular user and/or machine."
            strText &= vbNewLine
            strText &= "NOTE:"
            strText &= vbNewLine
            strText &= "If you lock to a specific machine then you can only generate ONE License Key per machine (can't create multiple keys) "
            strText &= vbNewLine
            strText &= "If you lock to a specific user, then the License Key Generated will NOT be in the form ""XXXXX-XXXXX-XXXXX-XXXXX"", but will be a long encrypted string."
            strText &= String.Format("{0} ", vbNewLine)
            strText = m_objUIWorkerObject.SetMaxWidth(strText, 35)
            strText = vbNewLine & strText
        Catch ex As Exception
            strText = String.Empty
        End Try

        Return strText

    End Function

    Private Function GetUnlockFeaturesHelpText() As String

        Dim strText As String = String.Empty

        Try
            strText = "Use this option to provide more granular limitations to your software.  You can lock up to 5 features with this option."
            strText &= vbNewLine
            strText &= "Features unlock in sequence order.  That means if ""Feature 3"" is unlocked, then features 1 and 2 are unlocked too."
            strText &= vbNewLine
            strText &= "You then use the Serial Key Maker API to lock out certain features of your application by wrapping a ""Check Feature"" check around the functionality in your code."
            strText &= String.Format("{0} ", vbNewLine)
            strText = m_objUIWorkerObject.SetMaxWidth(strText, 35)
            strText = vbNewLine & strText
        Catch ex As Exception
            strText = String.Empty
        End Try

        Return strText

    End Function

    Private Function GetGenerateWrapperButtonText() As String

        Dim strText As String = String.Empty

        Try
            strText = String.Format("Use this feature to create a wrapper around your application that handles " & _
                       "License Key validation for you!{0}", vbNewLine)
            strText &= "Follow the simple instructions and export a wrapped version of your application that wraps " & _
                       "the functionality of License Key without any code needed for you."
            strText &= String.Format("{0}This feature is only available for testing in the DEMO version, " & _
                                     "and for real use in the PRO version of Serial Key Maker.  " & _
                                     "It is NOT available in the LITE or Standard versions.", vbNewLine)
            ' Unlike the earlier builders, this one and the two after it wrap the text without a
            ' leading blank line.
            strText = m_objUIWorkerObject.SetMaxWidth(strText, 35)
        Catch ex As Exception
            strText = String.Empty
        End Try

        Return strText

    End Function

    Private Function GetProfessionFeaturesHelpText() As String

        Dim strText As String = String.Empty

        Try
            strText = "Feature Locking, Machine Specific Keys and Freeform Text is only available " & _
                      "in the Professional Version of Serial Key Maker."
            strText = m_objUIWorkerObject.SetMaxWidth(strText, 35)
        Catch ex As Exception
            strText = String.Empty
        End Try

        Return strText

    End Function

    Private Function GetUnlimitedKeyHelpText() As String

        Dim strText As String = String.Empty

        Try
            strText = "Creating Unlimited Keys is only available in the Lite, Standard and Professional versions of Serial Key Maker.  " & vbNewLine
            strText &= "Unlimited Keys NEVER expire." & vbNewLine
            ' The sentence about 14-day demo keys is added only for an expiring internal key.
            If GetInternalValidatedKey.Expires = True Then
                strText &= "You can only create 14 day limited keys in the DEMO version, and you cannot create any keys in an expired copy of Serial Key Maker."
            End If
            strText = m_objUIWorkerObject.SetMaxWidth(strText, 35)
        Catch ex As Exception
            strText = String.Empty
        End Try

        Return strText

    End Function

    Private Function GetNrDaysHelpText() As String

        Dim strText As String = String.Empty

        Try
            strText = "The maximum number of days for a 'Limited Key' "
            ' Expiring keys are checked first, then Feature3, Feature2 and Feature1, so the
            ' highest tier present decides the stated limit.
            If GetInternalValidatedKey.Expires = True Then
                strText &= "in the DEMO version of Serial Key Maker is 14 days."
            ElseIf GetInternalValidatedKey.Feature3 = True Then
                strText &= "in the Professional version of Serial Key Maker is 900 days."
            ElseIf GetInternalValidatedKey.Feature2 = True Then
                strText &= "in the Standard version of Serial Key Maker is 360 days."
            ElseIf GetInternalValidatedKey.Feature1 = True Then
                strText &= "in the Lite version of Serial Key Maker is 14 days."
            Else
                strText &= "in Serial Key Maker is 14 days."
            End If

            strText = m_objUIWorkerObject.SetMaxWidth(strText, 35)
        Catch ex As Exception
            strText = String.Empty
        End Try

        Return strText

    End Function

#End Region ' System Routines    ================================================================

End Class
