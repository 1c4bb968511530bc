Option Compare Text

''' <summary>
''' The program's start and the helpers that several forms share.
''' </summary>
Module modMain

#Region "Constants"

    ''' <summary>
    ''' The settings section under "PG_KeyGenerator" where every form saves its values.
    ''' </summary>
    Public Const gc_strSaveSectionName As String = "Settings"

#End Region

#Region "Enumerations"

    ''' <summary>
    ''' The severities that ErrorForm shows.
    ''' </summary>
    Public Enum Enum_Severity
        [Error] = 0
        Warning = 1
        Information = 2
    End Enum

#End Region

#Region "Start"

    ''' <summary>
    ''' EmbeddedAssemblyHelper is set up before any other part of the program runs.
    ''' </summary>
    Public Sub Main()

        EmbeddedAssemblyHelper.Initialize()

        Application.EnableVisualStyles()
        Application.Run(New frmGenerate())

    End Sub

#End Region

#Region "Shared Routines"

    Public Sub ShowErrorForm(ByVal p_strMessage As String, ByVal p_strTitle As String, _
                             ByVal p_enmSeverity As Enum_Severity, ByVal p_intErrorNumber As Integer)

        Dim frmError As New ErrorForm(p_strMessage, p_strTitle, p_enmSeverity, p_intErrorNumber)
        frmError.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opens the last exported file in frmLog. With no file to open, p_strError tells why.
    ''' </summary>
    Public Sub OpenExportedFile(ByVal p_objUIWorkerObject As classUIWorkerObject, ByRef p_strError As String)

        Dim strFileName As String = p_objUIWorkerObject.GetLastExportedFile()

        If String.IsNullOrEmpty(strFileName) OrElse Not IO.File.Exists(strFileName) Then
            p_strError = "There is no exported file to open."
        Else
            p_strError = String.Empty
            Dim frmOutput As New frmLog(strFileName)
            frmOutput.ShowDialog()
            frmOutput.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' A 20 character key, with or without dashes, comes back as XXXXX-XXXXX-XXXXX-XXXXX in upper
    ''' case; any other text comes back in upper case.
    ''' </summary>
    Public Function MakeReadable(ByVal p_strKey As String) As String

        Dim strKey As String = UCase(p_strKey)
        Dim strPlain As String = strKey.Replace("-", String.Empty)

        If strPlain.Length = 20 Then
            strKey = String.Join("-", strPlain.Substring(0, 5), strPlain.Substring(5, 5), strPlain.Substring(10, 5), strPlain.Substring(15, 5))
        End If

        Return strKey

    End Function

#End Region

End Module
