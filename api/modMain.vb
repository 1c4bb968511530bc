Namespace GALMEZA.SerialKeyMaker.Utility.API

    ''' <summary>
    ''' Conversions that never throw, for values read from settings and text boxes.
    ''' </summary>
    Public Module modMain

#Region " Public Functions "

        ''' <summary>
        ''' Nothing (or DBNull) gives an empty string; anything else its text.
        ''' </summary>
        Public Function SafeString(ByVal p_objValue As Object) As String
            If p_objValue Is Nothing OrElse TypeOf p_objValue Is DBNull Then
                Return String.Empty
            End If
            Return p_objValue.ToString()
        End Function

        ''' <summary>
        ''' Text that is no whole number (or is out of range) gives 0.
        ''' </summary>
        Public Function SafeInteger(ByVal p_objValue As Object) As Integer
            Dim intReturn As Integer = 0
            If Not Integer.TryParse(SafeString(p_objValue).Trim(), intReturn) Then
                intReturn = 0
            End If
            Return intReturn
        End Function

        ''' <summary>
        ''' Only "True" (any case) gives True; anything but a Boolean text gives False.
        ''' </summary>
        Public Function SafeBoolean(ByVal p_objValue As Object) As Boolean
            Dim blnReturn As Boolean = False
            If Not Boolean.TryParse(SafeString(p_objValue).Trim(), blnReturn) Then
                blnReturn = False
            End If
            Return blnReturn
        End Function

#End Region

    End Module

End Namespace
