' Handles the events of the key-generation form. It mirrors the private key and its hidden state
' from the license wrapper window, logs wrap results, and shows generated keys either in the
' validate box or in a separate list window. The wrapper and code-view actions are gated on the
' validated internal key and a non-blank private key. Features are re-evaluated whenever the
' register form changes the key or the nag form closes. A web.config appSettings snippet is built
' from saved settings and shown through a temporary file.
Imports GALMEZA.SerialKeyMaker.Utility.API
Imports GALMEZA.SerialKeyMaker.Utility.API.Extension

Partial Public Class frmGenerate
    Inherits System.Windows.Forms.Form

#Region "Variables"

    Private m_intSpecialState As Integer

#End Region 'Variables

#Region "Form Events"

    ''' <summary>
    ''' Keeps the private key box in step with the value pushed back from the wrapper window.
    ''' </summary>
    Private Sub m_frmLicenseWrapper_UpdatePrivateKey(ByVal p_strNewValue As String) Handles m_frmLicenseWrapper.UpdatePrivateKey

        txtPrivateKey.Text = p_strNewValue

    End Sub

    ''' <summary>
    ''' The checkbox mirrors the wrapper's hidden flag, so both windows show the password the same
    ''' way.
    ''' </summary>
    Private Sub m_frmLicenseWrapper_UpdatePrivateKeyPassword(ByVal p_blnHidden As Boolean) Handles m_frmLicenseWrapper.UpdatePrivateKeyPassword

        chkTogglePasswordText.Checked = p_blnHidden

    End Sub

    Private Sub m_frmLicenseWrapper_Wrap_Application_Fail(p_strApplicationName As String) Handles m_frmLicenseWrapper.Wrap_Application_Fail

        ' A blank name only updates the status bar, so nothing is written to the log file in that
        ' case.
        If Not String.IsNullOrEmpty(p_strApplicationName) Then
            Me.LogObject.LogToFile("Application '" & p_strApplicationName & "' failed to wrap.")
            Me.UpdateFormStatus("Application '" & p_strApplicationName & "' failed to wrap.")
        Else
            Me.UpdateFormStatus("Unknown application.")
        End If
    End Sub

    Private Sub m_frmLicenseWrapper_Wrap_Application_Success(p_strApplicationName As String, p_strSavePath As String) Handles m_frmLicenseWrapper.Wrap_Application_Success

        If Not String.IsNullOrEmpty(p_strApplicationName) Then
            ' The save path goes only to the log; the status bar shows just the application name.
            Me.LogObject.LogToFile("Application '" & p_strApplicationName & "' successfully wrapped and saved to " & p_strSavePath)
            Me.UpdateFormStatus("Application '" & p_strApplicationName & "' successfully wrapped.")
        Else
            Me.UpdateFormStatus("Unknown application.")
        End If
    End Sub

    Private Sub tmrDemo_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrDemo.Tick

        ChangeDemoText()

    End Sub

    Private Sub tsbtnOrderNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnOrderNow.Click

        OpenPurchasePage()

    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click

        ' A valid key without Feature3 gets the functionality nag (code 5). A valid key with
        ' Feature3 must also have a private key before the wrapper opens. An invalid key gets the
        ' general nag. Unlike the button handler, the blank-key check here applies only to a valid
        ' key with Feature3.
        If Me.GetInternalValidatedKey.IsCurrentlyValid AndAlso Not Me.GetInternalValidatedKey.Feature3 Then
            ShowNagScreen_Functionality(5)
        ElseIf Me.GetInternalValidatedKey.IsCurrentlyValid Then
            If String.IsNullOrEmpty(txtPrivateKey.Text) Then
                MessageBox.Show("Your Private Key cannot be blank.", "Private Key is blank.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtPrivateKey.Focus()
            Else
                OpenLicenseWrapper()
            End If
        Else
            Me.ShowNagScreen()
        End If

    End Sub

    Private Sub tmrCheckClipboard_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrCheckClipboard.Tick

        CheckForLicense()

    End Sub

    ''' <summary>
    ''' A list of exactly one key fills the validate box. Any other non-null list opens a separate
    ''' list window. Errors are logged rather than shown.
    ''' </summary>
    Private Sub KeysGenerated(ByVal p_alKeys As Collections.ArrayList)

        Try

            Dim frmKeys As frmMultipleKeys
            Dim strKeyLabel As String = String.Empty
            Dim intMachineKey As Integer
            Dim strKey As String

            If p_alKeys IsNot Nothing Then
                If p_alKeys.Count = 1 Then
                    Me.txtValidate.Text = CStr(p_alKeys.Item(0))

                    strKeyLabel = Me.txtValidate.Text

                    ' Keeps tooltips short: a 30-character key becomes its first 23 characters
                    ' plus "...", 26 in all. Keys of 25 characters or fewer are shown whole.
                    If strKeyLabel.Length > 25 Then
                        strKeyLabel = strKeyLabel.Substring(0, 23) & "..."
                    End If

                    Me.tpMain.SetToolTip(Me.btnCopy, "Copy " & strKeyLabel & " to the clipboard.")
                    Me.tpMain.SetToolTip(Me.btnValidate, "Validate that " & strKeyLabel & " is a valid key.")
                Else
                    ' The machine key is passed only when the checkbox is ticked; otherwise the
                    ' list window gets 0.
                    If Me.chkMachineKey.Checked Then
                        intMachineKey = SafeInteger(Me.txtMachineKey.Text)
                    Else
                        intMachineKey = 0
                    End If
                    frmKeys = New frmMultipleKeys(m_objUIWorkerObject, m_objExtensionWorkerObject, txtPrivateKey.Text, m_objLogObject, intMachineKey)
                    frmKeys.lstMultipleKeys.Items.Clear()

                    ' Each item is treated as a String as it is added.
                    For Each strKey In p_alKeys
                        frmKeys.lstMultipleKeys.Items.Add(strKey)
                    Next

                    frmKeys.ChangeHeading()
                    ' Preselects the first key.
                    frmKeys.lstMultipleKeys.SelectedIndex = 0
                    ' Places the list window 50 pixels right of and below this form, so it does
                    ' not cover it exactly.
                    frmKeys.Left = Me.Left + 50
                    frmKeys.Top = Me.Top + 50
                    frmKeys.Show()
                End If
            End If
        Catch ex As Exception
            ' The source label passed to the log does not match this method's name, so search by
            ' that label when tracing these errors.
            Me.LogObject.LogRuntimeError("frmMain:m_objUIWorkerObject_KeysGenerated", ex.ToString(), ex.StackTrace)
        End Try


    End Sub

#End Region 'Form Events

#Region "Register Form Events"

    Private Sub m_frmRegisterForm_RegistrationKeyChanged() Handles m_frmRegisterForm.RegistrationKeyChanged

        ' Re-applies feature availability after the register form reports a new registration key.
        EnableFeaturesBasedOnKey()

    End Sub

#End Region 'Register Form Events

#Region "Nag Form Events"

    Private Sub m_frmNagFrm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles m_frmNagFrm.FormClosed

        ' Re-checks features after the nag form closes, since the key may have been registered
        ' from it.
        EnableFeaturesBasedOnKey()

    End Sub

#End Region 'Nag Form Events

#Region " Generate Tab Events"

    Private Sub btnShowCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowCode.Click

        ' Generated code needs the private key, so a blank key stops here and returns focus to the
        ' box.
        If String.IsNullOrEmpty(txtPrivateKey.Text) Then
            MessageBox.Show("Your Private Key cannot be blank.", "Private Key is blank.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtPrivateKey.Focus()
            Return
        End If

        OpenShowCodeForm()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLicenseWrapper.Click

        ' The blank private key check comes first, so it shows even when the internal key is
        ' invalid. The key checks then follow the same order as the menu handler.
        If String.IsNullOrEmpty(txtPrivateKey.Text) Then
            MessageBox.Show("Your Private Key cannot be blank.", "Private Key is blank.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtPrivateKey.Focus()
        ElseIf Me.GetInternalValidatedKey.IsCurrentlyValid AndAlso Not Me.GetInternalValidatedKey.Feature3 Then
            ShowNagScreen_Functionality(5)
        ElseIf Me.GetInternalValidatedKey.IsCurrentlyValid Then
            OpenLicenseWrapper()
        Else
            Me.ShowNagScreen()
        End If

    End Sub

    Private Sub m_objExtensionWorkerObject_KeysGenerated(p_alKeys As ArrayList) Handles m_objExtensionWorkerObject.KeysGenerated

    End Sub

    Private Sub GenerateWebConfigAppSettingsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GenerateWebConfigAppSettingsToolStripMenuItem.Click

        Dim frmOutput As frmLog
        Dim objStreamWrite As IO.StreamWriter
        Dim strFileName As String = String.Empty

        ' A new GUID name avoids clashes. The relative path puts the file in the current working
        ' directory, and this method does not delete it afterwards.
        strFileName = Guid.NewGuid.ToString & ".txt"

        objStreamWrite = System.IO.File.CreateText(strFileName)
        objStreamWrite.Write(GetAppSettingsStub())

        ' Closing flushes the text to disk before the log form is given the file name.
        objStreamWrite.Close()

        frmOutput = New frmLog(strFileName)
        frmOutput.Text = "Web.Config settings for the API_Extension"
        ' Modal, so this handler waits until the user closes the output window.
        frmOutput.ShowDialog()

    End Sub

    Private Function GetAppSettingsStub() As String

        ' Both values come from the saved settings under "PG_KeyGenerator" and fall back to the
        ' literal "Unknown" when the setting is missing.
        Dim strSerialKeyStub As String = GetSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strInternalRegistrationKeyName, "Unknown")
        Dim strPrivateKeyStub As String = GetSetting("PG_KeyGenerator", gc_strSaveSectionName, "PrivateKey", "Unknown")
        Dim s As New System.Text.StringBuilder

        With s
            .AppendLine("Place the following in your web.config file of your web service.  ")
            .AppendLine("That way you will not need to register Serial Key Maker on the web server that hosts your web service.")
            .AppendLine("")
            .AppendLine("")
            .AppendLine("<appSettings>")
            ' The saved values are inserted into the attribute text as they are, with no XML
            ' escaping.
            .AppendLine("    <add key=""" & mc_strInternalRegistrationKeyName & """ value=""" & strSerialKeyStub & """ />")
            .AppendLine("    <add key=""PrivateKey"" value=""" & strPrivateKeyStub & """ />")
            .AppendLine("</appSettings>")
            .AppendLine("")
            .AppendLine("")
        End With

        Return s.ToString()

    End Function

#End Region 'Generate Tab Events

End Class
