Imports System.Reflection
Imports GALMEZA.SerialKeyMaker.UI
Imports GALMEZA.SerialKeyMaker.Utility.API
Imports GALMEZA.SerialKeyMaker.Utility.API.Extension

' The forms share one UI thread's message loop, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Helpers that answer the dialogs a form opens while a test drives it.
''' </summary>
Friend Module UiDriver

    ''' <summary>
    ''' Runs p_actAction while a timer hands every visible dialog of type T to p_actOnDialog (which
    ''' must close it); returns how many were handed on.
    ''' </summary>
    Friend Function WhileDialogs(Of T As Form)(ByVal p_actAction As Action, ByVal p_actOnDialog As Action(Of T)) As Integer

        ' Dialogs handed on are counted on the UI thread, so the count needs no locking.
        Dim intCount As Integer = 0
        ' A Windows Forms Timer raises Tick through the UI message loop. It can therefore handle
        ' dialogs only while p_actAction is pumping messages, for example inside the modal loop of
        ' ShowDialog, and it polls every 150 ms.
        Dim tmr As New Timer With {.Interval = 150}
        AddHandler tmr.Tick, Sub()
                                 ' The matching forms are copied into a list first, because
                                 ' closing a form changes Application.OpenForms while it is being
                                 ' enumerated.
                                 For Each frm As T In Application.OpenForms.OfType(Of T)().Where(Function(f) f.Visible).ToList()
                                     intCount += 1
                                     p_actOnDialog(frm)
                                 Next
                             End Sub
        tmr.Start()
        Try
            p_actAction()
        Finally
            ' Disposing the timer stops it, so it cannot close dialogs that belong to a later
            ' test.
            tmr.Dispose()
        End Try
        Return intCount

    End Function

    ''' <summary>
    ''' Shows a new main form as the program does; the nag at start is closed.
    ''' </summary>
    Friend Function ShowMainForm() As frmGenerate

        Dim frmMain As New frmGenerate()
        ' The nag is opened while Show runs, and Show returns only after the timer closes it.
        ' Without the handler the test would hang.
        WhileDialogs(Of frmNag)(Sub() frmMain.Show(), Sub(f) f.Close())
        Return frmMain

    End Function

    Friend Function NewWorker() As ExtensionWorkerObject

        ' NewWorker and NewUIWorker write to the same temp log file and use the temp folder as
        ' their path.
        Return New ExtensionWorkerObject(New classLogging(IO.Path.Combine(IO.Path.GetTempPath(), "skm-tests.log")), IO.Path.GetTempPath())

    End Function

    Friend Function NewUIWorker() As classUIWorkerObject

        Return New classUIWorkerObject(New classLogging(IO.Path.Combine(IO.Path.GetTempPath(), "skm-tests.log")), IO.Path.GetTempPath())

    End Function

End Module

Public Class MainFormTests

    Private Const mc_strPrivateKey As String = "My private key 42"

    <Fact>
    Public Sub StartShowsTheNagThenTheUnregisteredMainWindow()

        Dim intNags As Integer = 0
        Dim strTitle As String = Nothing
        Dim blnOffersToBuy As Boolean = False
        Dim blnDaysCanBeSet As Boolean = False
        ' One timer drives the whole run inside Main's Application.Run, and each tick acts on
        ' whichever form is visible.
        Dim tmr As New Timer With {.Interval = 200}

        ' "Limited Key" (by days) is the saved option, as on a first run.
        Dim objUIWorker As classUIWorkerObject = NewUIWorker()
        ' The options are saved before Main runs, so the new form loads with Limited Key by days
        ' selected.
        objUIWorker.SaveOptUnLimitedState(False)
        objUIWorker.SaveOptLimited_DatePickerState(False)

        AddHandler tmr.Tick, Sub()
                                 ' A visible nag is checked first, so the main form is inspected
                                 ' only when no nag covers it.
                                 Dim frmNagOpen As frmNag = Application.OpenForms.OfType(Of frmNag)().FirstOrDefault(Function(f) f.Visible)
                                 Dim frmMain As frmGenerate = Application.OpenForms.OfType(Of frmGenerate)().FirstOrDefault(Function(f) f.Visible)
                                 If frmNagOpen IsNot Nothing Then
                                     intNags += 1
                                     frmNagOpen.Close()
                                 ElseIf frmMain IsNot Nothing AndAlso intNags = 1 AndAlso strTitle Is Nothing Then
                                     strTitle = frmMain.Text
                                     blnOffersToBuy = frmMain.btnRegister.Visible AndAlso frmMain.btnPurchase.Visible
                                     blnDaysCanBeSet = frmMain.optLimited.Checked AndAlso frmMain.numMaximum.Enabled
                                     ' Generating is gated: an unregistered copy gets the nag instead.
                                     frmMain.BeginInvoke(New Action(AddressOf frmMain.btnGenerate.PerformClick))
                                 ElseIf frmMain IsNot Nothing AndAlso intNags = 2 Then
                                     tmr.Stop()
                                     frmMain.OK_Button.PerformClick()
                                 End If
                             End Sub
        tmr.Start()
        GALMEZA.SerialKeyMaker.UI.modMain.Main()
        tmr.Dispose()

        Assert.Equal(2, intNags)
        ' An unregistered copy shows this title.
        Assert.Equal("Serial Key Maker - DEMO Expired.", strTitle)
        Assert.True(blnOffersToBuy)
        Assert.True(blnDaysCanBeSet)

    End Sub

    <Fact>
    Public Sub SettingsChangedOnTheFormAreRestoredByTheNextOne()

        ' Each change below is made on the first form, and closing the form saves it.
        Dim frmFirst As frmGenerate = ShowMainForm()
        frmFirst.txtPrivateKey.Text = mc_strPrivateKey
        frmFirst.optUnlimited.Checked = True
        frmFirst.chkEnableUnlockComponents.Checked = True
        frmFirst.chkFeature3.Checked = True
        frmFirst.chkMachineKey.Checked = True
        frmFirst.txtMachineKey.Text = "12345"
        frmFirst.chkFreeformText.Checked = True
        frmFirst.txtFreeformText.Text = "Ann|Acme"
        frmFirst.chkTogglePasswordText.Checked = True
        frmFirst.numMaximum.Value = 7
        frmFirst.Close()

        Dim frmSecond As frmGenerate = ShowMainForm()
        Try
            Assert.Equal(mc_strPrivateKey, frmSecond.txtPrivateKey.Text)
            Assert.True(frmSecond.optUnlimited.Checked)
            Assert.True(frmSecond.chkEnableUnlockComponents.Checked AndAlso frmSecond.chkFeature3.Checked)
            Assert.True(frmSecond.chkMachineKey.Checked)
            Assert.Equal("12345", frmSecond.txtMachineKey.Text)
            ' numKeys is disabled while a machine key is set, which fits the one key per machine
            ' code seen in ApiTests.
            Assert.False(frmSecond.numKeys.Enabled)
            Assert.True(frmSecond.chkFreeformText.Checked)
            Assert.Equal("Ann|Acme", frmSecond.txtFreeformText.Text)
            Assert.True(frmSecond.chkTogglePasswordText.Checked)
            ' With the toggle checked, the private key is shown in plain text: PasswordChar is the
            ' null character.
            Assert.Equal(ControlChars.NullChar, frmSecond.txtPrivateKey.PasswordChar)
            ' The literal is Decimal because NumericUpDown.Value is Decimal.
            Assert.Equal(7D, frmSecond.numMaximum.Value)
        Finally
            ' Both options are cleared before Close saves the settings, so later tests start
            ' without a machine key or freeform text.
            frmSecond.chkMachineKey.Checked = False
            frmSecond.chkFreeformText.Checked = False
            frmSecond.Close()
        End Try

    End Sub

    <Fact>
    Public Sub ValidateCopyAndHelpTipsOnTheMainForm()

        Dim frmMain As frmGenerate = ShowMainForm()
        Try
            ' UnlockCode 8 unlocks Feature1 to Feature3, so the validate dialog should show
            ' Feature3 but not Feature4.
            Dim strKey As String = CStr(NewWorker().InternalGenerateKey(New PGNewKeyProperties With {.PrivateKey = mc_strPrivateKey, .UnlimitedDaysValid = True, .UnlockCode = 8}, "")(0))
            frmMain.txtPrivateKey.Text = mc_strPrivateKey
            frmMain.chkMachineKey.Checked = False
            frmMain.txtValidate.Text = strKey
            ' Both buttons are enabled while txtValidate holds text. Emptying it disables
            ' Validate, as checked at the end.
            Assert.True(frmMain.btnValidate.Enabled AndAlso frmMain.btnCopy.Enabled)

            Dim strValid As String = Nothing
            Dim blnFeature3 As Boolean
            ' Validate opens frmValidateKey while the click runs, so its fields are read in the
            ' handler before it closes.
            WhileDialogs(Of frmValidateKey)(Sub() frmMain.btnValidate.PerformClick(),
                                            Sub(f)
                                                strValid = f.lblIsValidVersion.Text
                                                blnFeature3 = f.chkFeature3.Checked AndAlso Not f.chkFeature4.Checked
                                                f.Close()
                                            End Sub)
            Assert.Equal("True", strValid)
            Assert.True(blnFeature3)

            frmMain.btnCopy.PerformClick()
            Assert.Equal(strKey, Clipboard.GetText())
            ' Copy also reports the key in the first status bar item.
            Assert.Equal(strKey & " copied to clipboard.", frmMain.sbMain.Items(0).Text)

            frmMain.mnuItemShowHelpTips.Checked = False
            Assert.False(frmMain.lblHelp_PrivateKey.Visible)
            frmMain.mnuItemShowHelpTips.Checked = True
            Assert.True(frmMain.lblHelp_PrivateKey.Visible)
            ' The help text keeps its paragraphs, wrapped, with no blank line between them.
            Dim strHelp As String = CStr(GetType(frmGenerate).GetMethod("GetPrivateKeyHelpText", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frmMain, Nothing))
            Assert.Contains("application." & vbCrLf & "You should", strHelp)
            Assert.DoesNotContain(vbCrLf & vbCrLf, strHelp)

            frmMain.txtValidate.Text = String.Empty
            Assert.False(frmMain.btnValidate.Enabled)
        Finally
            frmMain.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The Tools and Help menus: the log, its folder (explorer.exe stand-in), the last exported
    ''' file, the Web.Config settings, and a purchase address Mono cannot open (the error form).
    ''' </summary>
    <Fact>
    Public Sub ToolsAndHelpMenusOpenWhatTheySay()

        Dim frmMain As frmGenerate = ShowMainForm()
        Dim objUIWorker As classUIWorkerObject = NewUIWorker()
        ' The text of each frmLog is collected in order: index 0 is the log, 1 is the exported
        ' file and 2 is the Web.Config settings.
        Dim lstShown As New List(Of String)
        Dim actLog As Action(Of frmLog) = Sub(f)
                                              lstShown.Add(f.txtLogDetail.Text)
                                              f.Close()
                                          End Sub
        Try
            WhileDialogs(Of frmLog)(Sub() frmMain.OpenLogFileToolStripMenuItem.PerformClick(), actLog)
            Assert.Contains("Serial Key Maker is starting.", lstShown(0))

            ' The folder command is expected to be recorded in stub-open.log under TMPDIR, or /tmp
            ' when that is unset. Deleting the file first keeps an earlier run from satisfying the
            ' check.
            Dim strStubLog As String = IO.Path.Combine(If(Environment.GetEnvironmentVariable("TMPDIR"), "/tmp"), "stub-open.log")
            IO.File.Delete(strStubLog)
            frmMain.ToolStripMenuItem3.PerformClick()
            Dim dteUntil As Date = Now.AddSeconds(5)
            ' The file appears only after the click has returned, so it is polled for up to five
            ' seconds.
            Do Until IO.File.Exists(strStubLog) OrElse Now > dteUntil
                Threading.Thread.Sleep(50)
            Loop
            Assert.StartsWith("explorer.exe ", IO.File.ReadAllText(strStubLog))

            Dim strExported As String = IO.Path.GetTempFileName()
            IO.File.WriteAllText(strExported, "KEY1|KEY2")
            ' OpenExportedFile reads the last exported file from the settings that this separate
            ' worker writes.
            objUIWorker.SaveLastExportedFile(strExported)
            WhileDialogs(Of frmLog)(Sub() frmMain.ToolStripMenuItem4.PerformClick(), actLog)
            Assert.Equal("KEY1|KEY2", lstShown(1))
            ' With no last exported file, OpenExportedFile returns its error text, and the form
            ' shows it in the status bar instead of opening frmLog.
            objUIWorker.SaveLastExportedFile(String.Empty)
            frmMain.ToolStripMenuItem5.PerformClick()
            Assert.Equal("There is no exported file to open.", frmMain.sbMain.Items(0).Text)

            WhileDialogs(Of frmLog)(Sub() frmMain.GenerateWebConfigAppSettingsToolStripMenuItem.PerformClick(), actLog)
            Assert.Contains("<add key=""SerialNumber"" value=", lstShown(2))

            Dim strError As String = Nothing
            WhileDialogs(Of ErrorForm)(Sub() frmMain.btnPurchase.PerformClick(),
                                       Sub(f)
                                           strError = f.lblSeverity.Text & ": " & f.txtMessage.Text
                                           f.Close()
                                       End Sub)
            ' "Error" is the severity label, and the message names the purchase page that could
            ' not be opened.
            Assert.StartsWith("Error: ", strError)
            Assert.Contains("buy_now.htm", strError)

            ' The error form's links, with no mail program or browser to open them: the form stays.
            Dim frmError As New ErrorForm("Disk full", "Problem...", 0, 42)
            frmError.Show()
            For Each lnkLink As LinkLabel In {frmError.lnkEmail, frmError.lnkWebsite}
                ' OnLinkClicked is protected, so reflection raises LinkClicked just as a mouse
                ' click would.
                GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(lnkLink, New Object() {New LinkLabelLinkClickedEventArgs(lnkLink.Links(0))})
            Next
            ' A failed link leaves the error form open and raises nothing.
            Assert.True(frmError.Visible)
            frmError.Close()
        Finally
            frmMain.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Generating is gated by the program's own licence; this runs what the gate would let through:
    ''' the worker makes the keys, and KeysGenerated shows them.
    ''' </summary>
    <Fact>
    Public Sub GeneratedKeysGoToTheValidateBoxOrToTheMultipleKeysWindow()

        Dim frmMain As frmGenerate = ShowMainForm()
        ' KeysGenerated is private. Calling it directly skips the licence gate on Generate.
        Dim mthKeysGenerated As MethodInfo = GetType(frmGenerate).GetMethod("KeysGenerated", BindingFlags.Instance Or BindingFlags.NonPublic)
        Try
            frmMain.txtPrivateKey.Text = mc_strPrivateKey
            frmMain.chkMachineKey.Checked = False
            Dim objSettings As New PGNewKeyProperties With {.PrivateKey = mc_strPrivateKey, .DaysValid = 14, .NumberOfKeys = 1}

            ' With a single key, the key goes into txtValidate on the main form.
            mthKeysGenerated.Invoke(frmMain, New Object() {NewWorker().InternalGenerateKey(objSettings, "")})
            Assert.Matches("^[A-Z0-9]{5}(-[A-Z0-9]{5}){3}$", frmMain.txtValidate.Text)

            objSettings.NumberOfKeys = 3
            mthKeysGenerated.Invoke(frmMain, New Object() {NewWorker().InternalGenerateKey(objSettings, "")})
            ' With several keys, frmMultipleKeys is already open when Invoke returns, so it is
            ' shown modeless. Single() also proves that only one copy is open.
            Dim frmKeys As frmMultipleKeys = Application.OpenForms.OfType(Of frmMultipleKeys)().Single()
            Try
                Assert.Equal(3, frmKeys.lstMultipleKeys.Items.Count)
                ' The first key in the list is placed in the window's validate box.
                Assert.Equal(CStr(frmKeys.lstMultipleKeys.Items(0)), frmKeys.txtValidate.Text)

                frmKeys.btnCopy.PerformClick()
                Assert.Equal(frmKeys.txtValidate.Text, Clipboard.GetText())

                Dim strValid As String = Nothing
                WhileDialogs(Of frmValidateKey)(Sub() frmKeys.btnValidate.PerformClick(),
                                                Sub(f)
                                                    strValid = f.lblIsValidVersion.Text
                                                    f.Close()
                                                End Sub)
                Assert.Equal("True", strValid)

                frmKeys.btnExport.PerformClick()
                ' frmExport is found straight after the click, so it too is shown modeless.
                Dim frmExporter As frmExport = Application.OpenForms.OfType(Of frmExport)().Single()
                frmExporter.optExportDest_Clipboard.Checked = True
                frmExporter.optFormat_Pipe.Checked = True
                frmExporter.OK_Button.PerformClick()
                Assert.Equal(String.Join("|", frmKeys.lstMultipleKeys.Items.Cast(Of String)()), Clipboard.GetText())
                ' The status text starts with the key count and the separator that was used.
                Assert.StartsWith("3 keys copied to clipboard. Separator:|", frmKeys.sbMain.Items(0).Text)
            Finally
                frmKeys.Close()
            End Try
        Finally
            frmMain.Close()
        End Try

    End Sub

End Class

Public Class RegistrationTests

    ''' <summary>
    ''' The program's own licence stays in force: a well-formed key, checked as it is typed, is
    ''' refused, and saving it does not register the program.
    ''' </summary>
    <Fact>
    Public Sub EveryTypedRegistrationKeyIsRefused()

        ' The key is well formed but was made with some other private key, so it cannot match the
        ' program's own key.
        Dim strKey As String = CStr(NewWorker().InternalGenerateKey(New PGNewKeyProperties With {.PrivateKey = "any private key", .UnlimitedDaysValid = True, .UnlockCode = 8}, "")(0))
        Dim frmRegister As New frmRegisterKey(New classLogging(IO.Path.GetTempFileName()))
        frmRegister.Show()
        Try
            frmRegister.txtRegister.Text = strKey.ToLower()
            ' The key is checked (and put in upper case) once typing has stopped for a second.
            GetType(Control).GetMethod("OnKeyUp", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frmRegister.txtRegister, New Object() {New KeyEventArgs(Keys.A)})
            Dim dteUntil As Date = Now.AddSeconds(4)
            ' The check runs on the UI thread about a second after typing stops, so DoEvents keeps
            ' messages flowing until the text turns upper case or four seconds pass.
            Do While frmRegister.txtRegister.Text <> UCase(frmRegister.txtRegister.Text) AndAlso Now < dteUntil
                Application.DoEvents()
                Threading.Thread.Sleep(50)
            Loop

            ' The typed lower-case text comes back dashed and upper case, exactly equal to the
            ' generated key.
            Assert.Equal(strKey, frmRegister.txtRegister.Text)
            Assert.Equal("Key Not Valid.", frmRegister.lblRegStatus.Text)

            ' Save stores the key as typed, in the readable form; the program still reads it as invalid.
            frmRegister.txtRegister.Text = strKey.Replace("-", String.Empty).ToLower()
            frmRegister.btnOK.PerformClick()
            Dim objStored As ValidatedKey = NewWorker().GetValidatedKeyFromRegistry()
            Assert.Equal(strKey, objStored.Key)
            Assert.False(objStored.IsCurrentlyValid)
        Finally
            frmRegister.Close()
        End Try

    End Sub

End Class

Public Class EncryptTextTests

    ''' <summary>
    ''' Text encrypted on one tab decrypts on the other with the same key only; the key and text
    ''' are remembered for the next time the utility opens.
    ''' </summary>
    <Fact>
    Public Sub EncryptDecryptAndRememberTheText()

        Dim objLog As New classLogging(IO.Path.GetTempFileName())
        Dim objUIWorker As New classUIWorkerObject(objLog, IO.Path.GetTempPath())
        Dim frmFirst As New frmEncryptText(objLog, objUIWorker, NewWorker())
        frmFirst.Show()
        frmFirst.txtPrivateKeyEnc.Text = "salt one"
        ' The encrypted box fills as soon as the text is set, with no button pressed.
        frmFirst.txtTextToEncryptEnc.Text = "hello world"
        Dim strEncrypted As String = frmFirst.txtEncryptedTextEnc.Text
        Assert.NotEqual(String.Empty, strEncrypted)

        frmFirst.txtEncryptedTextDec.Text = strEncrypted
        Assert.Equal("hello world", frmFirst.txtDecryptedText.Text)
        frmFirst.txtPrivateKeyDec.Text = "salt two"
        ' A wrong key shows a placeholder in the decrypted box instead of raising an error.
        Assert.Equal("<invalid encrypted text>", frmFirst.txtDecryptedText.Text)
        ' OK saves the form's values for the next window.
        frmFirst.OK_Button.PerformClick()

        Dim frmSecond As New frmEncryptText(objLog, objUIWorker, NewWorker())
        frmSecond.Show()
        Try
            ' The encrypt tab reopens with "salt two", the key typed on the decrypt tab, so one
            ' remembered private key serves both tabs.
            Assert.Equal("salt two", frmSecond.txtPrivateKeyEnc.Text)
            Assert.Equal("hello world", frmSecond.txtTextToEncryptEnc.Text)
        Finally
            frmSecond.Close()
        End Try

    End Sub

End Class
