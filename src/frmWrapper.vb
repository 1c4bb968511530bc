Option Compare Text

Imports Microsoft.CodeAnalysis
Imports Microsoft.CodeAnalysis.VisualBasic
Imports GALMEZA.SerialKeyMaker.API
Imports GALMEZA.SerialKeyMaker.Utility.API
Imports GALMEZA.SerialKeyMaker.Utility.API.Extension

''' <summary>
''' The License Wrapper: compiles the wrapper program (the embedded resource
''' Wrapper.WrapperProgram.vb, with this project's EmbeddedAssemblyHelper.vb) into an .exe that
''' holds the chosen file, the API library and the encrypted settings, and asks for a licence key
''' before it runs the file.
''' </summary>
Public Class frmWrapper

#Region "Variables"

    Private Const mc_strProgramResource As String = "Wrapper.WrapperProgram.vb"
    Private Const mc_strHelperResource As String = "Wrapper.EmbeddedAssemblyHelper.vb"
    ''' <summary>The marker in the wrapper program that gets the per-wrap settings key.</summary>
    Private Const mc_strSettingsKeyMarker As String = "$SettingsKey$"
    ''' <summary>Must match WrapperProgram.gc_strSettingsResource.</summary>
    Private Const mc_strSettingsResource As String = "Wrapper.Settings"

    Private m_objExtensionWorkerObject As ExtensionWorkerObject
    Private m_objUIWorkerObject As classUIWorkerObject
    Private m_objWrapperSettings As New WrapperSettings

    ''' <summary>
    ''' When set, the Wrap button saves there instead of asking with the save dialog (tests set it).
    ''' </summary>
    Friend SaveFilePath As String = String.Empty

    Public Event UpdatePrivateKey(ByVal p_strNewValue As String)
    ''' <summary>Raised with the View Characters state, which frmGenerate copies into its own box.</summary>
    Public Event UpdatePrivateKeyPassword(ByVal p_blnHidden As Boolean)
    Public Event Wrap_Application_Fail(ByVal p_strApplicationName As String)
    Public Event Wrap_Application_Success(ByVal p_strApplicationName As String, ByVal p_strSavePath As String)

#End Region

#Region "Constructors"

    Public Sub New(ByVal p_objExtensionWorkerObject As ExtensionWorkerObject, ByVal p_objUIWorkerObject As classUIWorkerObject, ByVal p_strPrivateKey As String)

        ' This call is required by the designer.
        InitializeComponent()

        m_objExtensionWorkerObject = p_objExtensionWorkerObject
        m_objUIWorkerObject = p_objUIWorkerObject
        txtPrivateKey.Text = p_strPrivateKey

    End Sub

#End Region

#Region "Form Controls"

    Private Sub txtPrivateKey_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrivateKey.TextChanged

        RaiseEvent UpdatePrivateKey(txtPrivateKey.Text)

    End Sub

    Private Sub chkViewChrs_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkViewChrs.CheckedChanged

        If chkViewChrs.Checked Then
            txtPrivateKey.PasswordChar = ControlChars.NullChar
        Else
            txtPrivateKey.PasswordChar = "*"c
        End If
        RaiseEvent UpdatePrivateKeyPassword(chkViewChrs.Checked)

    End Sub

    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowse.Click

        If ofdApplication.ShowDialog(Me) = DialogResult.OK Then
            txtFilePath.Text = ofdApplication.FileName
        End If

    End Sub

    Private Sub btnAdvancedOptions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdvancedOptions.Click

        Dim frmOptions As New frmAdvancedWrapperOptions(txtFilePath.Text, m_objWrapperSettings, m_objUIWorkerObject)
        AddHandler frmOptions.SettingsChanged, AddressOf Options_SettingsChanged
        frmOptions.ShowDialog(Me)

    End Sub

    Private Sub Options_SettingsChanged(ByVal p_objSettings As WrapperSettings, ByVal p_strLastError As String)

        m_objWrapperSettings = p_objSettings
        If Not String.IsNullOrEmpty(p_strLastError) Then
            MessageBox.Show(p_strLastError, "Advanced Options", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    ''' <summary>
    ''' No file or a blank private key: a message and nothing is wrapped. Otherwise the outcome is
    ''' shown in the status line and raised as the success or fail event.
    ''' </summary>
    Private Sub btnWrap_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWrap.Click

        Dim strFilePath As String = txtFilePath.Text.Trim()
        Dim strSavePath As String = SaveFilePath
        Dim strApplicationName As String
        Dim strError As String

        If String.IsNullOrEmpty(strFilePath) Then
            MessageBox.Show("Please choose the application to wrap.", "No application chosen.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtFilePath.Focus()
            Return
        End If
        If String.IsNullOrEmpty(txtPrivateKey.Text) Then
            MessageBox.Show("Your Private Key cannot be blank.", "Private Key is blank.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtPrivateKey.Focus()
            Return
        End If

        strApplicationName = IO.Path.GetFileName(strFilePath)
        If String.IsNullOrEmpty(strSavePath) Then
            sfdWrapped.FileName = IO.Path.GetFileNameWithoutExtension(strFilePath) & "_Wrapped.exe"
            If sfdWrapped.ShowDialog(Me) <> DialogResult.OK Then Return
            strSavePath = sfdWrapped.FileName
        End If

        lblStatus.Text = "Wrapping " & strApplicationName & "..."
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Try
            strError = WrapApplication(strFilePath, strSavePath)
        Finally
            Me.Cursor = Cursors.Default
        End Try

        If String.IsNullOrEmpty(strError) Then
            lblStatus.Text = strApplicationName & " was wrapped and saved to " & strSavePath
            RaiseEvent Wrap_Application_Success(strApplicationName, strSavePath)
        Else
            lblStatus.Text = strApplicationName & " could not be wrapped: " & strError
            RaiseEvent Wrap_Application_Fail(strApplicationName)
        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

#End Region

#Region "Wrapping"

    ''' <summary>
    ''' Compiles the wrapped .exe to p_strSavePath; returns String.Empty on success, otherwise why
    ''' it failed (also logged). Nothing is written when it fails.
    ''' </summary>
    Private Function WrapApplication(ByVal p_strFilePath As String, ByVal p_strSavePath As String) As String

        Try
            Dim bytFile As Byte() = IO.File.ReadAllBytes(p_strFilePath)
            Dim strFileName As String = IO.Path.GetFileName(p_strFilePath)
            Dim asmApi As Reflection.Assembly = GetType(ExtensionWorkerObject).Assembly
            ' EmbeddedAssemblyHelper resolves an assembly from the resource whose name contains
            ' its simple name plus ".dll" ("GALMEZA.SerialKeyMaker.Utility.API.dll").
            Dim strApiResource As String = asmApi.GetName().Name & ".dll"
            Dim strSettingsKey As String = Guid.NewGuid().ToString("N")
            Dim bytSettings As Byte() = System.Text.Encoding.UTF8.GetBytes(New classLicense().EncryptMD5(SettingsText(strFileName), strSettingsKey))

            Dim arrTrees As SyntaxTree() = {
                VisualBasicSyntaxTree.ParseText(ReadResourceText(mc_strProgramResource).Replace(mc_strSettingsKeyMarker, strSettingsKey), path:="WrapperProgram.vb"),
                VisualBasicSyntaxTree.ParseText(ReadResourceText(mc_strHelperResource), path:="EmbeddedAssemblyHelper.vb")}

            Dim arrReferences As New List(Of MetadataReference)
            For Each objType As Type In {GetType(Object), GetType(Uri), GetType(Form), GetType(Point), GetType(Constants), GetType(ExtensionWorkerObject)}
                arrReferences.Add(MetadataReference.CreateFromFile(objType.Assembly.Location))
            Next

            Dim objOptions As New VisualBasicCompilationOptions(OutputKind.WindowsApplication,
                mainTypeName:="WrapperProgram",
                globalImports:=GlobalImport.Parse("Microsoft.VisualBasic", "System", "System.Collections", "System.Collections.Generic",
                                                  "System.Diagnostics", "System.Drawing", "System.Windows.Forms"))

            Dim objCompilation As VisualBasicCompilation = VisualBasicCompilation.Create(IO.Path.GetFileNameWithoutExtension(p_strSavePath), arrTrees, arrReferences, objOptions)

            ' The wrapped file goes first: LoadExecutable takes the first resource whose name contains its name.
            Dim arrResources As ResourceDescription() = {
                New ResourceDescription(strFileName, Function() New IO.MemoryStream(bytFile), True),
                New ResourceDescription(strApiResource, Function() IO.File.OpenRead(asmApi.Location), True),
                New ResourceDescription(mc_strSettingsResource, Function() New IO.MemoryStream(bytSettings), True)}

            Using msOutput As New IO.MemoryStream()
                Dim objResult As Emit.EmitResult = objCompilation.Emit(msOutput, manifestResources:=arrResources)
                If Not objResult.Success Then
                    Dim strErrors As New System.Text.StringBuilder
                    For Each objDiagnostic As Diagnostic In objResult.Diagnostics
                        If objDiagnostic.Severity = DiagnosticSeverity.Error Then strErrors.AppendLine(objDiagnostic.ToString())
                    Next
                    m_objUIWorkerObject.LogObject.LogRuntimeError("frmWrapper:WrapApplication", strErrors.ToString(), String.Empty)
                    Return "the wrapper program did not compile."
                End If
                IO.File.WriteAllBytes(p_strSavePath, msOutput.ToArray())
            End Using

            Return String.Empty

        Catch ex As Exception
            m_objUIWorkerObject.LogObject.LogRuntimeError("frmWrapper:WrapApplication", ex.ToString, ex.StackTrace)
            Return ex.Message
        End Try

    End Function

    ''' <summary>
    ''' The lines WrapperProgram.ReadSettings reads, in its order.
    ''' </summary>
    Private Function SettingsText(ByVal p_strFileName As String) As String

        With m_objWrapperSettings
            Return String.Join(ControlChars.Lf, {p_strFileName, txtPrivateKey.Text, .RegistryFolder, .SupportEmailAddress, .BuyNowURL, .WebPageURL,
                                                 .LicenseInputFormatSingle.ToString(), .AlwaysDeleteFile.ToString(), .UseHKLMHive.ToString()})
        End With

    End Function

    Private Function ReadResourceText(ByVal p_strResourceName As String) As String

        Using objReader As New IO.StreamReader(GetType(frmWrapper).Assembly.GetManifestResourceStream(p_strResourceName))
            Return objReader.ReadToEnd()
        End Using

    End Function

#End Region

End Class
