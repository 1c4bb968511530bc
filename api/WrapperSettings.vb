Namespace GALMEZA.SerialKeyMaker.API

    ''' <summary>
    ''' Options for a wrapped program's licence prompt (edited in frmAdvancedWrapperOptions).
    ''' </summary>
    Public Class WrapperSettings

#Region " Properties "

        Public Property SupportEmailAddress As String = String.Empty
        Public Property RegistryFolder As String = String.Empty
        Public Property BuyNowURL As String = String.Empty
        Public Property WebPageURL As String = String.Empty
        ''' <summary>True: the licence key is typed into one box; False: one box per group.</summary>
        Public Property LicenseInputFormatSingle As Boolean = True
        Public Property AlwaysDeleteFile As Boolean
        Public Property UseHKLMHive As Boolean

#End Region

    End Class

End Namespace
