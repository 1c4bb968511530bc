Namespace GALMEZA.SerialKeyMaker.Utility.API.Extension

    ''' <summary>
    ''' What to put into new keys (filled by frmGenerate GetKeySettings).
    ''' Validity: UnlimitedDaysValid, else DaysValid &gt; 0 (days from today), else DateExpires.
    ''' </summary>
    Public Class PGNewKeyProperties

#Region " Properties "

        Public Property PrivateKey As String = String.Empty
        Public Property DaysValid As Integer
        Public Property UnlimitedDaysValid As Boolean
        Public Property DateExpires As Date
        ''' <summary>0 (no features) or 2, 4, 8, 16, 32 (Feature1 up to Feature1..5).</summary>
        Public Property UnlockCode As Integer
        Public Property NumberOfKeys As Integer = 1
        ''' <summary>0 = not locked to a machine.</summary>
        Public Property MachineKey As Integer
        ''' <summary>Empty = a plain 20-character key.</summary>
        Public Property FreeformText As String = String.Empty

#End Region

    End Class

End Namespace
