Imports System.Reflection
Imports Microsoft.CodeAnalysis
Imports Microsoft.CodeAnalysis.VisualBasic
Imports Microsoft.Win32
Imports GALMEZA.SerialKeyMaker.UI
Imports GALMEZA.SerialKeyMaker.Utility.API
Imports GALMEZA.SerialKeyMaker.Utility.API.Extension

''' <summary>
''' The License Wrapper driven as a user does: file, private key, Advanced Options, Wrap. The
''' wrapped .exe is run under Mono with a key stored where it looks (see WrapperProgram.vb).
''' </summary>
Public Class WrapperTests

    Private Const mc_strPrivateKey As String = "Wrapper test private key"

    <Fact>
    Public Sub WrappedExeRunsTheFileOnlyWithAValidStoredKey()

        Dim strFolder As String = NewFolder()
        Dim strApp As String = IO.Path.Combine(strFolder, "marker.exe")
        Dim strWrapped As String = IO.Path.Combine(strFolder, "marker_Wrapped.exe")
        Dim strRegistryFolder As String = "SKMWrapperTest_" & Guid.NewGuid().ToString("N")
        Dim strMarker As String = IO.Path.Combine(strFolder, "ran.txt")
        Dim strSaved As String = Nothing
        Dim objWorker As ExtensionWorkerObject = NewWorker()

        ' The wrapped file: a program that leaves a mark naming its own (written out) path.
        CompileMarkerProgram(strApp)

        ' Opened from the main form (OpenLicenseWrapper, behind the program's gate) after a private key is typed there;
        ' no key is saved, as on a first run.
        objWorker.SaveHashedKey(String.Empty)
        Dim frmMain As frmGenerate = ShowMainForm()
        frmMain.txtPrivateKey.Text = mc_strPrivateKey
        GetType(frmGenerate).GetMethod("OpenLicenseWrapper", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frmMain, Nothing)
        Dim frm As frmWrapper = frmMain.FormLicenseWrapper
        Assert.Equal(mc_strPrivateKey, frm.txtPrivateKey.Text)
        AddHandler frm.Wrap_Application_Success, Sub(p_strName, p_strPath) strSaved = p_strPath
        frm.txtFilePath.Text = strApp
        WhileDialogs(Of frmAdvancedWrapperOptions)(Sub() frm.btnAdvancedOptions.PerformClick(),
                                                   Sub(f)
                                                       f.txtRegistryFolder.Text = strRegistryFolder
                                                       f.OK_Button.PerformClick()
                                                   End Sub)
        frm.SaveFilePath = strWrapped
        frm.btnWrap.PerformClick()
        frmMain.Close()
        Assert.Equal(strWrapped, strSaved)

        Try
            ' A key that does not validate: the key prompt waits, and the file is not run.
            StoreKey(strRegistryFolder, "AAAAA-BBBBB-CCCCC-DDDDD")
            Assert.False(RunWrapped(strWrapped, 8000))
            Assert.False(IO.File.Exists(strMarker))

            ' A key made with the same private key: the file runs and its written copy is removed.
            Dim objKeySettings As New PGNewKeyProperties With {.PrivateKey = mc_strPrivateKey, .UnlimitedDaysValid = True, .DaysValid = -1}
            StoreKey(strRegistryFolder, CStr(objWorker.InternalGenerateKey(objKeySettings, "")(0)))
            Assert.True(RunWrapped(strWrapped, 60000))
            Dim strWrittenCopy As String = IO.File.ReadAllText(strMarker)
            Assert.EndsWith("_marker.exe", strWrittenCopy)
            Assert.False(IO.File.Exists(strWrittenCopy))
        Finally
            Registry.CurrentUser.DeleteSubKeyTree("Software\" & strRegistryFolder, False)
            IO.Directory.Delete(strFolder, True)
        End Try

    End Sub

    <Fact>
    Public Sub AFileThatCannotBeReadRaisesTheFailEvent()

        Dim strFolder As String = NewFolder()
        Dim strApp As String = IO.Path.Combine(strFolder, "locked.exe")
        Dim strFailed As String = Nothing

        Dim frm As frmWrapper = NewWrapperForm(NewWorker())
        AddHandler frm.Wrap_Application_Fail, Sub(p_strName) strFailed = p_strName
        frm.txtFilePath.Text = strApp
        frm.SaveFilePath = IO.Path.Combine(strFolder, "locked_Wrapped.exe")
        Using fsLocked As New IO.FileStream(strApp, IO.FileMode.Create, IO.FileAccess.ReadWrite, IO.FileShare.None)
            frm.btnWrap.PerformClick()
        End Using
        frm.Close()

        Assert.Equal("locked.exe", strFailed)
        Assert.False(IO.File.Exists(frm.SaveFilePath))
        IO.Directory.Delete(strFolder, True)

    End Sub

#Region "Helpers"

    Private Function NewFolder() As String
        Dim strFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), "WrapperTests_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(strFolder)
        Return strFolder
    End Function

    Private Function NewWrapperForm(ByVal p_objWorker As ExtensionWorkerObject) As frmWrapper
        Dim frm As New frmWrapper(p_objWorker, NewUIWorker(), mc_strPrivateKey)
        frm.Show()
        Return frm
    End Function

    ''' <summary>Stored as WrapperProgram reads it: EncryptMD5(key, private key) in HKCU\Software\folder, "LicenseKey".</summary>
    Private Sub StoreKey(ByVal p_strRegistryFolder As String, ByVal p_strKey As String)
        Using objKey As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\" & p_strRegistryFolder)
            objKey.SetValue("LicenseKey", New classLicense().EncryptMD5(p_strKey, mc_strPrivateKey))
            objKey.Flush()
        End Using
    End Sub

    ''' <summary>Runs the wrapped .exe under Mono in its folder: True when it ends in time, else it is killed.</summary>
    Private Function RunWrapped(ByVal p_strWrapped As String, ByVal p_intMilliseconds As Integer) As Boolean
        Dim objStart As New ProcessStartInfo("mono", """" & p_strWrapped & """") With {
            .UseShellExecute = False,
            .WorkingDirectory = IO.Path.GetDirectoryName(p_strWrapped)}
        Using objProcess As Process = Process.Start(objStart)
            If objProcess.WaitForExit(p_intMilliseconds) Then Return True
            objProcess.Kill()
            Return False
        End Using
    End Function

    Private Sub CompileMarkerProgram(ByVal p_strPath As String)
        Dim strSource As String = "Module Marker" & vbLf &
                                  "Sub Main()" & vbLf &
                                  "System.IO.File.WriteAllText(""ran.txt"", System.Reflection.Assembly.GetEntryAssembly().Location)" & vbLf &
                                  "End Sub" & vbLf &
                                  "End Module"
        Dim objCompilation As VisualBasicCompilation = VisualBasicCompilation.Create("marker",
            {VisualBasicSyntaxTree.ParseText(strSource)},
            {MetadataReference.CreateFromFile(GetType(Object).Assembly.Location), MetadataReference.CreateFromFile(GetType(Constants).Assembly.Location)},
            New VisualBasicCompilationOptions(OutputKind.ConsoleApplication))
        Assert.True(objCompilation.Emit(p_strPath).Success)
    End Sub

#End Region

End Class
