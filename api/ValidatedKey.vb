Namespace GALMEZA.SerialKeyMaker.Utility.API

    ''' <summary>
    ''' The facts read from one licence key. A new one is the "no key" state: empty key, nothing
    ''' valid, no features.
    ''' </summary>
    Public Class ValidatedKey

        Public Sub New()
        End Sub

#Region " Properties "

        ''' <summary>The key text as it was given.</summary>
        Public Property Key As String = String.Empty
        Public Property DateCreated As Date
        ''' <summary>The last day the key is valid; Date.MaxValue for a key that never expires.</summary>
        Public Property DateValidThrough As Date
        Public Property Expires As Boolean
        ''' <summary>The key checks with the private key and machine code, and has not expired today.</summary>
        Public Property IsCurrentlyValid As Boolean
        ''' <summary>The key checks with the private key and machine code.</summary>
        Public Property PublicKeyValidates As Boolean
        Public Property Feature1 As Boolean
        Public Property Feature2 As Boolean
        Public Property Feature3 As Boolean
        Public Property Feature4 As Boolean
        Public Property Feature5 As Boolean
        Public Property FreeformText As String = String.Empty
        ''' <summary>FreeformText split on "|".</summary>
        Public Property FreeformTextItems As New List(Of String)

#End Region

    End Class

End Namespace
