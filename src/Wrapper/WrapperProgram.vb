Imports Microsoft.Win32
Imports GALMEZA.SerialKeyMaker.API
Imports GALMEZA.SerialKeyMaker.Utility.API
Imports GALMEZA.SerialKeyMaker.Utility.API.Extension

''' <summary>
''' The wrapped program that frmWrapper compiles (this file is an embedded resource of the
''' Serial Key Maker, not part of it). It checks a licence key, then writes out the wrapped file,
''' runs it, waits for it, and deletes the written copy when it is an .exe or AlwaysDeleteFile is set.
'''
''' Embedded resources of the wrapped .exe:
'''   the wrapped file        under its own file name (LoadExecutable writes it out);
'''   the API library         under the name EmbeddedAssemblyHelper's resolver looks for;
'''   "Wrapper.Settings"      UTF-8 text: classLicense.EncryptMD5 of the settings lines (see
'''                           ReadSettings) with gc_strSettingsKey, which frmWrapper sets per wrap.
'''
''' The stored licence key: registry value "LicenseKey" under HKEY_CURRENT_USER (HKEY_LOCAL_MACHINE
''' when UseHKLMHive) in "Software\" + RegistryFolder (the wrapped file's name when blank), holding
''' classLicense.EncryptMD5(licence key, private key).
''' </summary>
Public Module WrapperProgram

#Region "Constants"

    ''' <summary>frmWrapper replaces the marker with the key the settings were encrypted with.</summary>
    Friend Const gc_strSettingsKey As String = "$SettingsKey$"
    Friend Const gc_strSettingsResource As String = "Wrapper.Settings"
    Friend Const gc_strLicenseValueName As String = "LicenseKey"

#End Region

#Region "Start"

    ''' <summary>
    ''' Only Initialize runs before the API library is needed: CheckLicenseAndRun, which uses its
    ''' types, is compiled after the resolver is hooked.
    ''' </summary>
    Public Sub Main()

        EmbeddedAssemblyHelper.Initialize()
        CheckLicenseAndRun()

    End Sub

    Private Sub CheckLicenseAndRun()

        Dim strFileName As String = String.Empty
        Dim strPrivateKey As String = String.Empty
        Dim objSettings As WrapperSettings = ReadSettings(strFileName, strPrivateKey)
        Dim objWorker As New ExtensionWorkerObject(Nothing, String.Empty)
        Dim objKey As ValidatedKey = objWorker.GetValidatedKey(strPrivateKey, ReadStoredKey(objSettings, strFileName, strPrivateKey))

        Application.EnableVisualStyles()

        If Not objKey.IsCurrentlyValid Then
            Dim frmKey As New frmLicenseKey(objWorker, strPrivateKey, objSettings, strFileName)
            ' Cancel (or closing the window) ends here, and nothing is run.
            If frmKey.ShowDialog() <> DialogResult.OK Then Return
            objKey = frmKey.ValidatedKey
            StoreKey(objSettings, strFileName, strPrivateKey, objKey.Key)
        End If

        If objKey.Expires Then
            Dim intDaysLeft As Integer = CInt(DateDiff(DateInterval.Day, Today, objKey.DateValidThrough.Date))
            Dim strMessage As String = String.Format("Your licence for {0} expires in {1} day(s), on {2}.", strFileName, intDaysLeft, objKey.DateValidThrough.ToShortDateString())
            If String.IsNullOrEmpty(objSettings.BuyNowURL) Then
                MessageBox.Show(strMessage, strFileName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf MessageBox.Show(strMessage & vbNewLine & "Buy it now?", strFileName, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                OpenAddress(objSettings.BuyNowURL)
            End If
        End If

        RunFile(strFileName, objSettings.AlwaysDeleteFile)

    End Sub

#End Region

#Region "Settings and Stored Key"

    ''' <summary>
    ''' The settings lines, in order: file name, private key, RegistryFolder, SupportEmailAddress,
    ''' BuyNowURL, WebPageURL, LicenseInputFormatSingle, AlwaysDeleteFile, UseHKLMHive.
    ''' </summary>
    Private Function ReadSettings(ByRef p_strFileName As String, ByRef p_strPrivateKey As String) As WrapperSettings

        Dim strEncrypted As String
        Using objReader As New IO.StreamReader(Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(gc_strSettingsResource))
            strEncrypted = objReader.ReadToEnd()
        End Using

        Dim arrLines() As String = New classLicense().DecryptMD5(strEncrypted, gc_strSettingsKey).Split(ControlChars.Lf)
        p_strFileName = arrLines(0)
        p_strPrivateKey = arrLines(1)

        Return New WrapperSettings With {.RegistryFolder = arrLines(2),
                                         .SupportEmailAddress = arrLines(3),
                                         .BuyNowURL = arrLines(4),
                                         .WebPageURL = arrLines(5),
                                         .LicenseInputFormatSingle = CBool(arrLines(6)),
                                         .AlwaysDeleteFile = CBool(arrLines(7)),
                                         .UseHKLMHive = CBool(arrLines(8))}

    End Function

    Private Function RegistryPath(ByVal p_objSettings As WrapperSettings, ByVal p_strFileName As String) As String

        If String.IsNullOrEmpty(p_objSettings.RegistryFolder) Then Return "Software\" & p_strFileName
        Return "Software\" & p_objSettings.RegistryFolder

    End Function

    Private Function RegistryRoot(ByVal p_objSettings As WrapperSettings) As RegistryKey

        If p_objSettings.UseHKLMHive Then Return Registry.LocalMachine
        Return Registry.CurrentUser

    End Function

    ''' <summary>
    ''' The stored licence key, or an empty string when none is stored or it does not decrypt.
    ''' </summary>
    Private Function ReadStoredKey(ByVal p_objSettings As WrapperSettings, ByVal p_strFileName As String, ByVal p_strPrivateKey As String) As String

        Try
            Using objKey As RegistryKey = RegistryRoot(p_objSettings).OpenSubKey(RegistryPath(p_objSettings, p_strFileName))
                If objKey Is Nothing Then Return String.Empty
                Return New classLicense().DecryptMD5(CStr(objKey.GetValue(gc_strLicenseValueName, String.Empty)), p_strPrivateKey)
            End Using
        Catch ex As Exception
            Return String.Empty
        End Try

    End Function

    Private Sub StoreKey(ByVal p_objSettings As WrapperSettings, ByVal p_strFileName As String, ByVal p_strPrivateKey As String, ByVal p_strKey As String)

        Try
            Using objKey As RegistryKey = RegistryRoot(p_objSettings).CreateSubKey(RegistryPath(p_objSettings, p_strFileName))
                objKey.SetValue(gc_strLicenseValueName, New classLicense().EncryptMD5(p_strKey, p_strPrivateKey))
                objKey.Flush()
            End Using
        Catch ex As Exception
            MessageBox.Show("The licence key could not be stored: " & ex.Message, p_strFileName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

#End Region

#Region "Run"

    Private Sub RunFile(ByVal p_strFileName As String, ByVal p_blnAlwaysDelete As Boolean)

        Dim strWritten As String = EmbeddedAssemblyHelper.LoadExecutable(p_strFileName)

        If String.IsNullOrEmpty(strWritten) Then
            MessageBox.Show(p_strFileName & " could not be written out.", p_strFileName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        strWritten = IO.Path.GetFullPath(strWritten)

        Try
            Using objProcess As Process = Process.Start(strWritten)
                ' A document handed to an already running program gives no process to wait for.
                If objProcess IsNot Nothing Then objProcess.WaitForExit()
            End Using
        Catch ex As Exception
            MessageBox.Show(p_strFileName & " could not be run: " & ex.Message, p_strFileName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If p_blnAlwaysDelete OrElse String.Equals(IO.Path.GetExtension(strWritten), ".exe", StringComparison.OrdinalIgnoreCase) Then
                IO.File.Delete(strWritten)
            End If
        End Try

    End Sub

    Friend Sub OpenAddress(ByVal p_strAddress As String)

        Try
            Process.Start(p_strAddress)
        Catch ex As Exception
            MessageBox.Show("Please visit: " & p_strAddress, "Open address", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

#End Region

End Module

''' <summary>
''' Asks for a licence key: one box, or four 5-character boxes. Buy Now, the e-mail support link
''' and the web page link appear only when their settings are set. OK closes only on a key that is
''' currently valid; Cancel ends the program.
''' </summary>
Public Class frmLicenseKey
    Inherits Form

    Private m_objWorker As ExtensionWorkerObject
    Private m_strPrivateKey As String
    Private m_arrKeyBoxes As New List(Of TextBox)
    Private m_objValidatedKey As ValidatedKey

    Public Sub New(ByVal p_objWorker As ExtensionWorkerObject, ByVal p_strPrivateKey As String, ByVal p_objSettings As WrapperSettings, ByVal p_strFileName As String)

        Dim intTop As Integer = 44

        m_objWorker = p_objWorker
        m_strPrivateKey = p_strPrivateKey

        Me.Text = p_strFileName & " - Licence Key"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = New Size(340, 150)

        Me.Controls.Add(New Label With {.Text = "Please enter your licence key for " & p_strFileName & ".", .Location = New Point(12, 12), .Size = New Size(316, 26)})

        If p_objSettings.LicenseInputFormatSingle Then
            m_arrKeyBoxes.Add(New TextBox With {.Location = New Point(12, intTop), .Width = 316})
        Else
            For intIndex As Integer = 0 To 3
                m_arrKeyBoxes.Add(New TextBox With {.Location = New Point(12 + intIndex * 80, intTop), .Width = 70, .MaxLength = 5, .CharacterCasing = CharacterCasing.Upper})
            Next
        End If
        For Each txtBox As TextBox In m_arrKeyBoxes
            Me.Controls.Add(txtBox)
        Next

        If Not String.IsNullOrEmpty(p_objSettings.SupportEmailAddress) Then
            AddLink("E-mail support", "mailto:" & p_objSettings.SupportEmailAddress, 12)
        End If
        If Not String.IsNullOrEmpty(p_objSettings.WebPageURL) Then
            AddLink("Web page", p_objSettings.WebPageURL, 130)
        End If
        If Not String.IsNullOrEmpty(p_objSettings.BuyNowURL) Then
            Dim btnBuyNow As New Button With {.Text = "Buy Now", .Location = New Point(12, 112), .Size = New Size(90, 26)}
            AddHandler btnBuyNow.Click, Sub() WrapperProgram.OpenAddress(p_objSettings.BuyNowURL)
            Me.Controls.Add(btnBuyNow)
        End If

        Dim btnOK As New Button With {.Text = "OK", .Location = New Point(142, 112), .Size = New Size(90, 26)}
        Dim btnCancel As New Button With {.Text = "Cancel", .Location = New Point(238, 112), .Size = New Size(90, 26), .DialogResult = DialogResult.Cancel}
        AddHandler btnOK.Click, AddressOf btnOK_Click
        Me.Controls.Add(btnOK)
        Me.Controls.Add(btnCancel)
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel

    End Sub

    ''' <summary>The accepted key's facts, once OK has closed the form.</summary>
    Public ReadOnly Property ValidatedKey() As ValidatedKey
        Get
            Return m_objValidatedKey
        End Get
    End Property

    Private Sub AddLink(ByVal p_strText As String, ByVal p_strAddress As String, ByVal p_intLeft As Integer)

        Dim lnkLink As New LinkLabel With {.Text = p_strText, .Location = New Point(p_intLeft, 80), .AutoSize = True}
        AddHandler lnkLink.LinkClicked, Sub() WrapperProgram.OpenAddress(p_strAddress)
        Me.Controls.Add(lnkLink)

    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim arrParts As New List(Of String)
        For Each txtBox As TextBox In m_arrKeyBoxes
            arrParts.Add(txtBox.Text.Trim())
        Next

        m_objValidatedKey = m_objWorker.GetValidatedKey(m_strPrivateKey, String.Join("-", arrParts.ToArray()))
        If m_objValidatedKey.IsCurrentlyValid Then
            Me.DialogResult = DialogResult.OK
        Else
            MessageBox.Show("This licence key is not valid.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            m_arrKeyBoxes(0).Focus()
        End If

    End Sub

End Class
