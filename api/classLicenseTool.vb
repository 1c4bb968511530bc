Imports GALMEZA.SerialKeyMaker.Utility.API.Extension

Namespace GALMEZA.SerialKeyMaker.Utility.API

    ''' <summary>
    ''' Text encryption for the Encrypt Text Utility and the program's first-run marker.
    ''' </summary>
    Public Class classLicenseTool

#Region " Private Member Variables "

        Private m_objExtensionWorkerObject As ExtensionWorkerObject
        Private m_objLogObject As classLogging

#End Region

#Region " Constructors "

        Public Sub New(ByVal p_objExtensionWorkerObject As ExtensionWorkerObject, ByVal p_objLogObject As classLogging)
            m_objExtensionWorkerObject = p_objExtensionWorkerObject
            m_objLogObject = p_objLogObject
        End Sub

#End Region

#Region " Public Methods "

        Public Function EncryptMD5(ByVal p_strText As String, ByVal p_strKey As String) As String
            Return classLicense.EncryptText(p_strText, p_strKey)
        End Function

        ''' <summary>
        ''' Throws for text that is no such cipher text or was made with another key.
        ''' </summary>
        Public Function DecryptMD5(ByVal p_strCipherText As String, ByVal p_strKey As String) As String
            Return classLicense.DecryptText(p_strCipherText, p_strKey)
        End Function

        ''' <summary>
        ''' The same text for the same inputs every time (the cipher is deterministic).
        ''' </summary>
        Public Function EncryptInternally(ByVal p_strText As String, ByVal p_strKey As String) As String
            Return classLicense.EncryptText(p_strText, p_strKey)
        End Function

#End Region

    End Class

End Namespace
