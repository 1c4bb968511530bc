Imports System.Security.Cryptography
Imports System.Text

Namespace GALMEZA.SerialKeyMaker.Utility.API.Extension

    ''' <summary>
    ''' Makes and checks licence keys, and keeps this program's own registration key and the last
    ''' private key in the "Settings" section of "PG_KeyGenerator".
    ''' </summary>
    Public Class ExtensionWorkerObject

#Region " Constants and Variables "

        Friend Const mc_strAppName As String = "PG_KeyGenerator"
        ''' <summary>Same value as the program's gc_strSaveSectionName.</summary>
        Friend Const mc_strSaveSectionName As String = "Settings"
        Private Const mc_strSerialNumberKey As String = "SerialNumber"
        Private Const mc_strPrivateKeyKey As String = "PrivateKey"
        Private Const mc_strSNFileName As String = "PG_SerialKeyMaker.key"

        Private m_objLogObject As classLogging
        Private m_strApplicationDataPath As String = String.Empty

#End Region

#Region " Events "

        Public Event KeysGenerated(ByVal p_alKeys As ArrayList)

#End Region

#Region " Constructors "

        Public Sub New(ByVal p_objLogObject As classLogging, ByVal p_strApplicationDataPath As String)
            m_objLogObject = p_objLogObject
            m_strApplicationDataPath = modMain.SafeString(p_strApplicationDataPath)
        End Sub

#End Region

#Region " Properties "

        ''' <summary>The key file's name in the application data folder.</summary>
        Public ReadOnly Property SNFileName() As String
            Get
                Return m_strApplicationDataPath & mc_strSNFileName
            End Get
        End Property

#End Region

#Region " Keys "

        ''' <summary>
        ''' NumberOfKeys different keys (one when locked to a machine code), also raised through
        ''' KeysGenerated. Throws on a blank private key.
        ''' </summary>
        ''' <param name="p_strReservedEmpty">Always given empty by the callers; not used.</param>
        Public Function InternalGenerateKey(ByVal p_objSettings As PGNewKeyProperties, ByVal p_strReservedEmpty As String) As ArrayList

            Dim alKeys As New ArrayList
            Dim objMade As New HashSet(Of String)
            Dim intCount As Integer = Math.Max(1, p_objSettings.NumberOfKeys)

            If p_objSettings.MachineKey > 0 Then intCount = 1

            Do While alKeys.Count < intCount
                Dim strKey As String = classLicense.MakeKey(p_objSettings)
                ' Random bits may repeat among many keys; a repeat is made again.
                If objMade.Add(strKey) Then alKeys.Add(strKey)
            Loop

            RaiseEvent KeysGenerated(alKeys)
            Return alKeys

        End Function

        ''' <summary>
        ''' The facts of p_strKey checked with this private key and machine code (0 = none).
        ''' Never throws; an invalid key has only Key set.
        ''' </summary>
        Public Function GetValidatedKey(ByVal p_strPrivateKey As String, ByVal p_strKey As String, Optional ByVal p_intMachineCode As Integer = 0) As ValidatedKey
            Return classLicense.ReadKey(p_strPrivateKey, p_strKey, p_intMachineCode)
        End Function

        ''' <summary>
        ''' This machine's code: a whole number from 1 to 99999, the same on every call.
        ''' </summary>
        Public Function GetMachineCode() As Integer
            Dim bytHash As Byte()
            Using objMD5 As MD5 = MD5.Create()
                bytHash = objMD5.ComputeHash(Encoding.UTF8.GetBytes(Environment.MachineName & "|" & Environment.UserName))
            End Using
            Return CInt(BitConverter.ToUInt32(bytHash, 0) Mod 99999UI) + 1
        End Function

#End Region

#Region " This Program's Registration "

        ''' <summary>
        ''' Checks a registration key against the program's internal private key. That key is
        ''' hidden and absent from this source, so a blank private key is used and no
        ''' registration key validates; Key keeps the text given.
        ''' </summary>
        Public Function GetValidatedKeyByKey(ByVal p_strKey As String) As ValidatedKey
            Return classLicense.ReadKey(String.Empty, p_strKey, 0)
        End Function

        ''' <summary>
        ''' The stored registration key, checked by GetValidatedKeyByKey; a new ValidatedKey when
        ''' none is stored or it cannot be read.
        ''' </summary>
        Public Function GetValidatedKeyFromRegistry() As ValidatedKey

            Dim strStored As String
            Dim strKey As String

            Try
                strStored = GetSetting(mc_strAppName, mc_strSaveSectionName, mc_strSerialNumberKey, String.Empty)
                If String.IsNullOrEmpty(strStored) Then Return New ValidatedKey()
                strKey = classLicense.DecryptText(strStored, LocalKey())
            Catch ex As Exception
                LogRuntimeError("ExtensionWorkerObject:GetValidatedKeyFromRegistry", ex)
                Return New ValidatedKey()
            End Try

            Return GetValidatedKeyByKey(strKey)

        End Function

        ''' <summary>
        ''' Stores the registration key encrypted under "SerialNumber"; False when that fails.
        ''' </summary>
        Public Function SaveKeyToRegistryEncrypted(ByVal p_strKey As String) As Boolean
            Try
                SaveSetting(mc_strAppName, mc_strSaveSectionName, mc_strSerialNumberKey, classLicense.EncryptText(p_strKey, LocalKey()))
                Return True
            Catch ex As Exception
                LogRuntimeError("ExtensionWorkerObject:SaveKeyToRegistryEncrypted", ex)
                Return False
            End Try
        End Function

#End Region

#Region " Saved Private Key "

        ''' <summary>
        ''' The private key saved by SaveHashedKey; empty when none is saved or it cannot be read.
        ''' </summary>
        Public Function ReadHashedKey() As String
            Try
                Dim strStored As String = GetSetting(mc_strAppName, mc_strSaveSectionName, mc_strPrivateKeyKey, String.Empty)
                If String.IsNullOrEmpty(strStored) Then Return String.Empty
                Return classLicense.DecryptText(strStored, LocalKey())
            Catch ex As Exception
                LogRuntimeError("ExtensionWorkerObject:ReadHashedKey", ex)
                Return String.Empty
            End Try
        End Function

        ''' <summary>
        ''' Stores the private key encrypted (never as plain text) under "PrivateKey".
        ''' </summary>
        Public Sub SaveHashedKey(ByVal p_strPrivateKey As String)
            Try
                SaveSetting(mc_strAppName, mc_strSaveSectionName, mc_strPrivateKeyKey, classLicense.EncryptText(p_strPrivateKey, LocalKey()))
            Catch ex As Exception
                LogRuntimeError("ExtensionWorkerObject:SaveHashedKey", ex)
            End Try
        End Sub

#End Region

#Region " Private Methods "

        ''' <summary>The key for values stored on this machine: its machine code as text.</summary>
        Private Function LocalKey() As String
            Return GetMachineCode().ToString()
        End Function

        Private Sub LogRuntimeError(ByVal p_strSource As String, ByVal p_objException As Exception)
            If m_objLogObject IsNot Nothing Then
                m_objLogObject.LogRuntimeError(p_strSource, p_objException.ToString(), p_objException.StackTrace)
            End If
        End Sub

#End Region

    End Class

End Namespace
