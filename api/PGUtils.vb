' The hidden value that Reverse stands for (frmGenerate NonPublicHex) is not part of this source.
' Nothing here decodes or holds it: Reverse returns String.Empty.

Namespace GALMEZA.SerialKeyMaker.Utility.API.Extension

    Public Class PGUtils

        ''' <summary>
        ''' Stands for a hidden value that is absent from this source; always String.Empty.
        ''' </summary>
        Public Shared Function Reverse() As String
            Return String.Empty
        End Function

    End Class

End Namespace
