Imports System.Reflection
Imports GALMEZA.SerialKeyMaker.UI
Imports GALMEZA.SerialKeyMaker.Utility.API.Extension
Imports Microsoft.CodeAnalysis
Imports Microsoft.CodeAnalysis.VisualBasic

''' <summary>
''' One test takes the C# and VB sample files that the UI worker writes for a private key containing
''' quotes and braces, shows them in frmLogExpanded and reads back the text of both tabs. It then
''' reopens the dialog while the C# file is locked and expects exactly one extra window, titled
''' "Error". Last, it compiles the shown VB text with Roslyn against the API assembly, writes the
''' program beside that assembly, runs it under Mono and checks its output. Each step depends on the
''' ones before: the locked case and the compile both reuse the file paths and text from the first
''' dialog.
''' </summary>
Public Class ShowCodeTests

    ''' <summary>
    ''' The VB sample, taken as frmLogExpanded shows it, compiles against the API library and
    ''' reports its sample key as valid.
    ''' </summary>
    <Fact>
    Public Sub TheVBSampleCodeChecksItsKeyAsValid()

        Dim strFileCS As String = Nothing
        Dim strFileVB As String = Nothing
        Dim strCS As String = Nothing
        Dim strVB As String = Nothing

        Dim objWorker As classUIWorkerObject = NewUIWorker()
        ' In VB this literal is sample "private" key {1}, so the quotes and braces test how the
        ' key is escaped in the generated code.
        objWorker.GetCodeFile("sample ""private"" key {1}", strFileCS, strFileVB)

        Dim frmCode As New frmLogExpanded(strFileCS, strFileVB)
        WhileDialogs(Of frmLogExpanded)(Sub() frmCode.ShowDialog(),
                                        Sub(f)
                                            strCS = f.txtLogDetailCS.Text
                                            strVB = f.txtLogDetailVB.Text
                                            f.Close()
                                        End Sub)
        ' The C# sample must hold the key as a verbatim string, so each quote is doubled and the
        ' braces are left as written.
        Assert.Contains("objWorker.GetValidatedKey(@""sample """"private"""" key {1}""", strCS)
        Assert.Contains("IsCurrentlyValid", strVB)

        ' A code file that cannot be read: the error is shown, not just empty tabs.
        Dim lstMessages As New List(Of String)
        Dim frmLocked As New frmLogExpanded(strFileCS, strFileVB)
        ' FileShare.None keeps the C# file locked while the dialog opens, so frmLogExpanded cannot
        ' read it.
        Using fsLocked As New IO.FileStream(strFileCS, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.None)
            WhileDialogs(Of Form)(Sub() frmLocked.ShowDialog(),
                                  Sub(f)
                                      ' Only windows other than frmLogExpanded, such as message
                                      ' boxes, are counted, and each is recorded by its title.
                                      If TypeOf f IsNot frmLogExpanded Then lstMessages.Add(f.Text)
                                      f.Close()
                                  End Sub)
        End Using
        Assert.Equal({"Error"}, lstMessages)

        Dim strApi As String = GetType(ExtensionWorkerObject).Assembly.Location
        Dim strExe As String = IO.Path.Combine(IO.Path.GetDirectoryName(strApi), "SerialKeyMakerSample.exe")
        Dim lstReferences As New List(Of MetadataReference)
        ' The references are the core library, the Microsoft.VisualBasic runtime, System (for Uri)
        ' and the API assembly.
        For Each strAssembly As String In {GetType(Object).Assembly.Location, GetType(Microsoft.VisualBasic.Constants).Assembly.Location, GetType(Uri).Assembly.Location, strApi}
            lstReferences.Add(MetadataReference.CreateFromFile(strAssembly))
        Next
        Dim objCompilation As VisualBasicCompilation = VisualBasicCompilation.Create("SerialKeyMakerSample",
            {VisualBasicSyntaxTree.ParseText(strVB)}, lstReferences, New VisualBasicCompilationOptions(OutputKind.ConsoleApplication))
        Dim objResult As Emit.EmitResult = objCompilation.Emit(strExe)
        ' If the compile fails, its diagnostics become the failure message.
        Assert.True(objResult.Success, String.Join(vbLf, objResult.Diagnostics))

        ' The path is quoted so that a folder with spaces still reaches Mono as one argument.
        Dim objStart As New ProcessStartInfo("mono", """" & strExe & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using objProcess As Process = Process.Start(objStart)
            ' The output is read to the end before WaitForExit, so a full output pipe cannot leave
            ' both processes waiting on each other.
            Dim strOutput As String = objProcess.StandardOutput.ReadToEnd()
            objProcess.WaitForExit()
            Assert.StartsWith("The key is valid.", strOutput)
        End Using

    End Sub

End Class
