Option Compare Text

Imports GALMEZA.SerialKeyMaker.Utility.API
Imports GALMEZA.SerialKeyMaker.Utility.API.Extension

Partial Public Class frmGenerate
    Inherits System.Windows.Forms.Form

#Region "Form Events"

    Private Sub frmGenerate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' LoadForm restores the saved control states, and ToggleEnabledMaximumControls runs after
        ' it so the days controls' enabled state matches the restored options whether or not a
        ' change event fired.
        LoadForm()
        ToggleEnabledMaximumControls()

    End Sub

    ''' <summary>
    ''' The Bulk count and the days are only read at start, so they are saved here.
    ''' </summary>
    Private Sub frmGenerate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' The decimal values are saved as text, so 25 is saved as "25". FormClosing runs before
        ' FormClosed and Disposed, while the controls still hold what the user left.
        m_objUIWorkerObject.SaveNumKeysValue(numKeys.Value.ToString())
        m_objUIWorkerObject.SaveNumMaximumValue(numMaximum.Value.ToString())

    End Sub

    Private Sub frmGenerate_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' This is logged once the form has closed, after the FormClosing saves.
        LogObject.LogToFile(String.Format("{0} is closing.", Application.ProductName))

    End Sub

    Private Sub frmGenerate_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

        ' OpenLicenseWrapper shows the wrapper form modeless, so it is disposed here together with
        ' this form. Calling Dispose again on a form the user already closed does no harm.
        If m_frmLicenseWrapper IsNot Nothing Then
            m_frmLicenseWrapper.Dispose()
        End If

    End Sub

    Private Sub m_tmrFormStatusCleaner_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_tmrFormStatusCleaner.Tick

        ' Stop ends the timer after one interval, so each status message is cleared once. If
        ' clearing throws, Stop is skipped and the timer tries again on its next tick. The
        ' exception is swallowed, so a tick never shows an error.
        Try
            If sbMain.Items.Count > 0 Then
                sbMain.Items(0).Text = String.Empty
            End If
            FormStatusCleaner.Stop()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Shows the demo text at once instead of after the first tmrDemo interval.
    ''' </summary>
    Private Sub tmrShowDemo_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrShowDemo.Tick

        ' Stopping first makes this timer fire only once. EnableFeaturesBasedOnKey starts it
        ' again, together with tmrDemo, whenever the key is not a full licence.
        tmrShowDemo.Stop()
        ChangeDemoText()

    End Sub

#End Region 'Form Events

#Region "Menu Events"

    Private Sub CloseMainForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click, ExitToolStripMenuItem.Click, ExitToolStripMenuItem1.Click

        ' The OK button and both Exit menu items share this one close path.
        CloseMainForm()

    End Sub

    Private Sub ShowAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles About.Click, AboutToolStripMenuItem.Click

        ShowAbout()

    End Sub

    Private Sub CheckForUpdatesOnlineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForUpdatesOnlineToolStripMenuItem.Click

        OpenUpdatePage()

    End Sub

    Private Sub OpenPurchasePage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseSerialKeyMakerOnlineToolStripMenuItem.Click, btnPurchase.Click

        OpenPurchasePage()

    End Sub

    Private Sub OpenRegisterForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegisterToolStripMenuItem.Click, btnRegister.Click

        OpenRegisterForm()

    End Sub

    Private Sub OpenEncryptTextUtility_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EncryptTextUtilityToolStripMenuItem.Click, ToolStripMenuItem6.Click

        OpenEncryptTextUtility()

    End Sub

    Private Sub OpenLogFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenLogFileToolStripMenuItem.Click, ToolStripMenuItem1.Click

        OpenLogFile()

    End Sub

    Private Sub OpenLogFileFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click, ToolStripMenuItem3.Click

        OpenLogFileFolder()

    End Sub

    Private Sub OpenExportedFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click, ToolStripMenuItem5.Click

        Dim strError As String = String.Empty

        ' OpenExportedFile reports a failure only through the ByRef message. An empty message
        ' means it worked, so nothing goes to the status bar.
        modMain.OpenExportedFile(m_objUIWorkerObject, strError)
        If Not String.IsNullOrEmpty(strError) Then
            UpdateFormStatus(strError)
        End If

    End Sub

    Private Sub mnuItemShowHelpTips_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuItemShowHelpTips.CheckedChanged

        ' The labels follow the check even while loading, so a restored setting shows or hides
        ' them; only the save waits for SavesSettings.
        ShowHelpTips()
        If SavesSettings Then
            m_objUIWorkerObject.SaveToggleHelpTipsVisibleState(mnuItemShowHelpTips.Checked)
        End If

    End Sub

#End Region 'Menu Events

#Region "Generate Tab Events"

    Private Sub btnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerate.Click

        GenerateKey()

    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click

        CopyToClipBoard(txtValidate.Text)

    End Sub

    Private Sub btnValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidate.Click

        If chkMachineKey.Checked Then
            ' With the machine lock on, text that is no whole number gives 0 through SafeInteger,
            ' the same value an unlocked check passes. For example, "12a" and "" both pass 0.
            ValidateKey(txtPrivateKey.Text, txtValidate.Text, SafeInteger(txtMachineKey.Text))
        Else
            ValidateKey(txtPrivateKey.Text, txtValidate.Text, 0)
        End If

    End Sub

    Private Sub txtValidate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValidate.TextChanged

        ' EnableButtons runs again on each edit, so the buttons track the key box's current text.
        EnableButtons()

    End Sub

    ''' <summary>
    ''' The private key is saved on every change; ReadHashedKey reads it back at start.
    ''' </summary>
    Private Sub txtPrivateKey_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrivateKey.TextChanged

        If SavesSettings Then
            ' Unlike the other settings, the private key is saved through the extension worker's
            ' SaveHashedKey, not the UI worker.
            m_objExtensionWorkerObject.SaveHashedKey(txtPrivateKey.Text)
        End If

    End Sub

    Private Sub txtMachineKey_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMachineKey.TextChanged

        If SavesSettings Then
            m_objUIWorkerObject.SaveLockToMachineCodeText(txtMachineKey.Text)
        End If

    End Sub

    Private Sub txtFreeformText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFreeformText.TextChanged

        If SavesSettings Then
            m_objUIWorkerObject.SaveFreeFormText_Text(txtFreeformText.Text)
        End If

    End Sub

    ''' <summary>
    ''' A machine code must be a whole number; anything else keeps the focus in the box.
    ''' </summary>
    Private Sub txtMachineKey_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMachineKey.Validating

        Dim intMachineCode As Integer

        ' An empty box passes. Integer.TryParse with its default style accepts surrounding spaces
        ' and a sign, so " -5 " passes too. "12a", or "3000000000" (beyond the Integer range),
        ' sets Cancel.
        If txtMachineKey.TextLength > 0 AndAlso Not Integer.TryParse(txtMachineKey.Text, intMachineCode) Then
            e.Cancel = True
            UpdateFormStatus("The machine code must be a whole number.")
        End If

    End Sub

    Private Sub SelectAll_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrivateKey.DoubleClick, txtValidate.DoubleClick, txtMachineKey.DoubleClick, txtFreeformText.DoubleClick

        ' Every sender listed in Handles is a TextBox, so the cast holds for all four.
        CType(sender, TextBox).SelectAll()

    End Sub

    Private Sub chkTogglePasswordText_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTogglePasswordText.CheckedChanged

        TogglePasswordText()

    End Sub

    Private Sub optLimited_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optLimited.CheckedChanged

        ' The enabled state of the days controls is worked out again on every change, including
        ' during loading; only the save is gated.
        ToggleEnabledMaximumControls()
        If SavesSettings Then
            m_objUIWorkerObject.SaveOptLimitedState(optLimited.Checked)
        End If

    End Sub

    Private Sub optUnlimited_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optUnlimited.CheckedChanged

        ToggleEnabledMaximumControls()
        If SavesSettings Then
            m_objUIWorkerObject.SaveOptUnLimitedState(optUnlimited.Checked)
        End If

    End Sub

    Private Sub optLimited_DatePicker_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optLimited_DatePicker.CheckedChanged

        ' This follows the same pattern as the other two option buttons and saves the date-picker
        ' option's own state.
        ToggleEnabledMaximumControls()
        If SavesSettings Then
            m_objUIWorkerObject.SaveOptLimited_DatePickerState(optLimited_DatePicker.Checked)
        End If

    End Sub

    Private Sub numKeys_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles numKeys.Click, numKeys.ValueChanged

        ' Both Click and ValueChanged lead here, so the labels update for arrow clicks and changed
        ' values alike.
        SetKeyLabels()

    End Sub

    Private Sub numMaximum_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles numMaximum.Click, numMaximum.ValueChanged

        ' SetNumberOfDays runs for the same two events on the days box.
        SetNumberOfDays()

    End Sub

#End Region 'Generate Tab Events

#Region "Feature Locking and Machine Keys Events"

    Private Sub chkEnableUnlockComponents_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEnableUnlockComponents.CheckedChanged

        ' EnableUnlockComponents runs first. The save then records this box together with all five
        ' feature boxes in one call.
        EnableUnlockComponents()
        SaveFeatureLockingState()

    End Sub

    Private Sub chkFeature_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFeature1.CheckedChanged, chkFeature2.CheckedChanged, chkFeature3.CheckedChanged, chkFeature4.CheckedChanged, chkFeature5.CheckedChanged

        ' Changing any one feature box saves all six states, not just its own.
        SaveFeatureLockingState()

    End Sub

    Private Sub lnkAll_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAll.LinkClicked

        CheckAllComponents(True)

    End Sub

    Private Sub lnkNone_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkNone.LinkClicked

        CheckAllComponents(False)

    End Sub

    Private Sub chkMachineKey_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMachineKey.CheckedChanged

        ' Both lock check boxes share ChangeForFreeFormText, which sets the two text boxes and the
        ' key count from both boxes at once.
        ChangeForFreeFormText()
        If SavesSettings Then
            m_objUIWorkerObject.SaveLockToMachineCodeState(chkMachineKey.Checked)
        End If

    End Sub

    Private Sub chkFreeformText_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFreeformText.CheckedChanged

        ChangeForFreeFormText()
        If SavesSettings Then
            m_objUIWorkerObject.SaveFreeFormTextState(chkFreeformText.Checked)
        End If

    End Sub

#End Region 'Feature Locking and Machine Keys Events

#Region "Help Tips Events"

    ''' <summary>
    ''' The label's name picks its help text, as in frmAdvancedWrapperOptions.
    ''' </summary>
    Private Sub lblHelp_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHelp_PrivateKey.MouseHover, lblHelp_CustomersName.MouseHover, lblHelp_GeneratedMachineCode.MouseHover, lblHelp_NrDays.MouseHover, lblHelp_UnlimitedKey.MouseHover, lblHelp_UnlockSubComponents.MouseHover, lblProfFeaturesHelp.MouseHover, lblHelp_VaidateKey.MouseHover, lblHelp_NrDays.Click

        ' lblHelp_NrDays.Click is handled here too, so clicking that label shows its tip just as
        ' hovering does.
        Dim ctlControl As Control = CType(sender, Control)
        Dim strHelpDesc As String = String.Empty

        ' The help text is chosen by control name, so a label renamed in the designer without a
        ' matching Case shows no tip.
        Select Case ctlControl.Name
            Case "lblHelp_PrivateKey"
                strHelpDesc = GetPrivateKeyHelpText()
            Case "lblHelp_CustomersName"
                strHelpDesc = GetCustomersNameHelpText()
            Case "lblHelp_GeneratedMachineCode"
                strHelpDesc = GetGeneratedMachineCodeHelpText()
            Case "lblHelp_NrDays"
                strHelpDesc = GetNrDaysHelpText()
            Case "lblHelp_UnlimitedKey"
                strHelpDesc = GetUnlimitedKeyHelpText()
            Case "lblHelp_UnlockSubComponents"
                strHelpDesc = GetUnlockFeaturesHelpText()
            Case "lblProfFeaturesHelp"
                strHelpDesc = GetProfessionFeaturesHelpText()
            Case "lblHelp_VaidateKey"
                strHelpDesc = GetValidateKeyHelpText()
        End Select

        ' An unknown name, or a help text that came back empty after an error, shows no tip. The
        ' tip appears 20 pixels to the right of the label's left edge, level with its top.
        If Not String.IsNullOrEmpty(strHelpDesc) Then
            tpMain.Show(strHelpDesc, ctlControl, 20, 0)
        End If

    End Sub

    Private Sub lblHelp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHelp_PrivateKey.MouseLeave, lblHelp_CustomersName.MouseLeave, lblHelp_GeneratedMachineCode.MouseLeave, lblHelp_NrDays.MouseLeave, lblHelp_UnlimitedKey.MouseLeave, lblHelp_UnlockSubComponents.MouseLeave, lblProfFeaturesHelp.MouseLeave, lblHelp_VaidateKey.MouseLeave

        ' The hover and leave handlers list the same eight labels, so every tip that is shown is
        ' hidden on leave.
        tpMain.Hide(CType(sender, Control))

    End Sub

#End Region 'Help Tips Events

#Region "Private Methods"

    ''' <summary>
    ''' Settings are saved only after the variables are set up (the designer sets some controls
    ''' first) and not while LoadForm restores them.
    ''' </summary>
    Private ReadOnly Property SavesSettings() As Boolean
        Get
            ' AndAlso stops at the first False, and both flags must allow saving. For example,
            ' during LoadForm m_blnIsLoading is True, so restoring a check box raises its handler
            ' but saves nothing.
            Return m_blnVariablesInitialized AndAlso Not m_blnIsLoading
        End Get
    End Property

    Private Sub SaveFeatureLockingState()

        If SavesSettings Then
            ' Each call rewrites all six states together, so the saved set never mixes old and new
            ' feature values.
            m_objUIWorkerObject.SaveFeatureLockingState(chkEnableUnlockComponents.Checked, chkFeature1.Checked, chkFeature2.Checked, _
                                                        chkFeature3.Checked, chkFeature4.Checked, chkFeature5.Checked)
        End If

    End Sub

    ''' <summary>
    ''' Sets what the current licence allows, as the help texts state it.
    ''' </summary>
    Private Sub EnableFeaturesBasedOnKey()

        Dim objKey As ValidatedKey = GetInternalValidatedKey()
        ' A full licence is a valid key that does not expire. A valid key that does expire is the
        ' demo, which ChangeDemoText labels as such.
        Dim blnRegistered As Boolean = objKey.IsCurrentlyValid AndAlso Not objKey.Expires

        UpdateFormText()

        ' The most days for a limited key, per GetNrDaysHelpText.
        If blnRegistered AndAlso objKey.Feature3 Then
            ' Feature3 is checked before Feature2, so a key with both allows 900 days. A demo key
            ' gets 14 whatever its features, because blnRegistered is False for it.
            numMaximum.Maximum = 900
        ElseIf blnRegistered AndAlso objKey.Feature2 Then
            numMaximum.Maximum = 360
        Else
            numMaximum.Maximum = 14
        End If

        ' Feature Locking and Machine Keys are for the Pro version, and for trying in the demo.
        TabPage2.Enabled = objKey.IsCurrentlyValid AndAlso (objKey.Feature3 OrElse objKey.Expires)
        ' TabPage3 copies TabPage2's state. A valid demo key enables both tabs, a full licence
        ' enables them only with Feature3, and an invalid key enables neither.
        TabPage3.Enabled = TabPage2.Enabled

        ' Only an invalid key shows the expired label here. A valid demo leaves lblExpired as it
        ' was, and a full licence hides it below.
        If Not objKey.IsCurrentlyValid Then
            SetMainForm()
        End If
        ' The purchase buttons show for both the demo and an invalid key. SetMainForm may already
        ' have shown two of them, and these lines agree with it.
        btnRegister.Visible = Not blnRegistered
        btnPurchase.Visible = Not blnRegistered
        tsbtnOrderNow.Visible = Not blnRegistered
        If blnRegistered Then
            lblExpired.Visible = False
            tmrDemo.Stop()
        Else
            tmrDemo.Start()
            tmrShowDemo.Start()
        End If

    End Sub

    ''' <summary>
    ''' The expired state: no valid licence, so the main form offers registering and buying.
    ''' </summary>
    Private Sub SetMainForm()

        lblExpired.Text = "Your copy of Serial Key Maker is not registered or its demo has expired."
        lblExpired.Visible = True
        btnRegister.Visible = True
        btnPurchase.Visible = True

    End Sub

    ''' <summary>
    ''' Runs every second; the features follow the licence only when its state has changed.
    ''' </summary>
    Private Sub CheckForLicense()

        Dim objKey As ValidatedKey = GetInternalValidatedKey()
        ' CInt(True) is -1 in VB, so each flag times a negative power of two gives its own bit:
        ' valid 1, expires 2, Feature1 4, Feature2 8, Feature3 16. A valid demo with Feature2
        ' gives 1 + 2 + 8 = 11. Feature4 and Feature5 are left out, so a change in only those does
        ' not refresh the form.
        Dim intState As Integer = CInt(objKey.IsCurrentlyValid) * -1 + CInt(objKey.Expires) * -2 + _
                                  CInt(objKey.Feature1) * -4 + CInt(objKey.Feature2) * -8 + CInt(objKey.Feature3) * -16

        ' Comparing the packed value skips redoing the form every second when nothing has changed.
        If intState <> m_intSpecialState Then
            m_intSpecialState = intState
            EnableFeaturesBasedOnKey()
        End If

    End Sub

    ''' <summary>
    ''' The Order Now button alternates between its own text and the demo state.
    ''' </summary>
    Private Sub ChangeDemoText()

        Dim strDemoText As String

        If GetInternalValidatedKey.IsCurrentlyValid Then
            strDemoText = "DEMO Version: " & GetDaysLeftText()
        Else
            strDemoText = "Serial Key Maker DEMO Expired."
        End If

        ' The button's own text is kept in Tag on the first call, so it can be put back later.
        If tsbtnOrderNow.Tag Is Nothing Then
            tsbtnOrderNow.Tag = tsbtnOrderNow.Text
        End If
        ' Each call flips between the button's own text and the demo text. Option Compare Text
        ' makes this comparison ignore case. If the days-left text changed since the last call,
        ' the comparison fails and the new demo text is shown again instead of the button's own
        ' text.
        If tsbtnOrderNow.Text = strDemoText Then
            tsbtnOrderNow.Text = CStr(tsbtnOrderNow.Tag)
        Else
            tsbtnOrderNow.Text = strDemoText
        End If

    End Sub

    Private Sub ShowHelpTips()

        For Each lblHelp As Label In New Label() {lblHelp_PrivateKey, lblHelp_CustomersName, lblHelp_GeneratedMachineCode, lblHelp_NrDays, _
                                                 lblHelp_UnlimitedKey, lblHelp_UnlockSubComponents, lblProfFeaturesHelp, lblHelp_VaidateKey}
            ' These are the same eight labels the hover handlers list, and each one follows the
            ' menu check.
            lblHelp.Visible = mnuItemShowHelpTips.Checked
        Next

    End Sub

    ''' <summary>
    ''' A machine-locked key is always a single key.
    ''' </summary>
    Private Sub ChangeForFreeFormText()

        txtMachineKey.Enabled = chkMachineKey.Checked
        txtFreeformText.Enabled = chkFreeformText.Checked
        ' numKeys is disabled, and lblNumHelp is shown, exactly while the machine lock is checked.
        ' The free-form box follows only its own check.
        numKeys.Enabled = Not chkMachineKey.Checked
        lblNumHelp.Visible = chkMachineKey.Checked

    End Sub

    Private Sub OpenLicenseWrapper()

        ' A modeless form the user has closed is disposed and cannot be shown again, so the
        ' reference is cleared before FormLicenseWrapper is read.
        If m_frmLicenseWrapper IsNot Nothing AndAlso m_frmLicenseWrapper.IsDisposed Then
            FormLicenseWrapper = Nothing
        End If
        ' The private key is copied in each time the form is opened, so the wrapper gets the key
        ' currently typed here.
        FormLicenseWrapper.txtPrivateKey.Text = txtPrivateKey.Text
        FormLicenseWrapper.Show()

    End Sub

    Private Sub OpenShowCodeForm()

        Dim strFileNameCS As String = String.Empty
        Dim strFileNameVB As String = String.Empty

        ' GetCodeFile fills in both file names from the private key now in the box, and
        ' frmLogExpanded then shows the two files modally.
        m_objUIWorkerObject.GetCodeFile(txtPrivateKey.Text, strFileNameCS, strFileNameVB)

        Dim frmCode As New frmLogExpanded(strFileNameCS, strFileNameVB)
        frmCode.ShowDialog()

    End Sub

    Private Function GetValidateKeyHelpText() As String

        Dim strText As String = String.Empty

        Try
            strText = "Paste or generate a License Key here, then click Validate to see whether it is valid for the Private Key above, "
            strText &= "when it was made, when it expires, and which features it unlocks."
            strText &= vbNewLine
            strText &= "A key locked to a machine is checked with the Machine Code on the Machine Keys tab."
            strText &= String.Format("{0} ", vbNewLine)
            ' SetMaxWidth wraps the text at 35, and the leading line break starts it one line down
            ' in the tip. Any failure returns an empty string, which lblHelp_MouseHover treats as
            ' no tip.
            strText = m_objUIWorkerObject.SetMaxWidth(strText, 35)
            strText = vbNewLine & strText
        Catch ex As Exception
            strText = String.Empty
        End Try

        Return strText

    End Function

#End Region 'Private Methods

End Class
