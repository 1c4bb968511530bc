Option Compare Text

''' <summary>
''' PURPOSE: The sample C# and VB programs that Show Me the Code writes out. Each checks a License
''' Key with the Serial Key Maker API. They are RTF text, because frmLogExpanded loads the files
''' into RichTextBox.Rtf.
''' </summary>
Friend Class GeneratedCodeTemplate

#Region "Class Wide Declarations"

    ''' <summary>
    ''' Set only by the constructor and embedded as a string literal in both samples, so it must not
    ''' be Nothing when either template property is read, because Replace is called on it.
    ''' </summary>
    Private m_strPrivateKey As String = String.Empty
    ''' <summary>
    ''' The key that both samples pass to GetValidatedKey; the same Nothing rule applies to it.
    ''' </summary>
    Private m_strGeneratedKey As String = String.Empty

#End Region

#Region "Class Constructor"

    ''' <summary>
    ''' p_strAnotherGeneratedKey is a second sample key that GetCodeFile makes with the same private
    ''' key; the samples show the first one.
    ''' </summary>
    Public Sub New(ByVal p_strPrivateKey As String, ByVal p_strAnotherGeneratedKey As String, ByVal p_strGeneratedKey As String)

        m_strPrivateKey = p_strPrivateKey
        m_strGeneratedKey = p_strGeneratedKey

    End Sub

#End Region

#Region "Public Interface"

    Public ReadOnly Property Code_Template_CS() As String
        Get
            Dim s As New System.Text.StringBuilder

            With s
                .AppendLine("using System;")
                .AppendLine("using GALMEZA.SerialKeyMaker.Utility.API;")
                .AppendLine("using GALMEZA.SerialKeyMaker.Utility.API.Extension;")
                .AppendLine("")
                .AppendLine("static class SerialKeyMakerSample")
                .AppendLine("{")
                .AppendLine("    static void Main()")
                .AppendLine("    {")
                .AppendLine("        classLogging objLog = new classLogging(""SerialKeyMakerSample.log"");")
                .AppendLine("        ExtensionWorkerObject objWorker = new ExtensionWorkerObject(objLog, AppDomain.CurrentDomain.BaseDirectory);")
                .AppendLine("        // Keep your Private Key encrypted in your own code.")
                ' A C# verbatim string writes a quote twice, so Replace doubles each quote: a key
                ' ab"c goes out as @"ab""c". Backslashes need no escaping in a verbatim literal,
                ' so they go in as they are.
                .AppendLine("        ValidatedKey objKey = objWorker.GetValidatedKey(@""" & m_strPrivateKey.Replace("""", """""") & """, @""" & m_strGeneratedKey.Replace("""", """""") & """);")
                .AppendLine("        if (objKey.IsCurrentlyValid)")
                .AppendLine("        {")
                .AppendLine("            Console.WriteLine(""The key is valid."");")
                .AppendLine("            if (objKey.Expires)")
                ' Only an expiring key has a date worth printing, so the sample prints the date
                ' only when Expires is set.
                .AppendLine("                Console.WriteLine(""It is valid through "" + objKey.DateValidThrough.ToShortDateString() + ""."");")
                .AppendLine("            Console.WriteLine(""Features: {0} {1} {2} {3} {4}"", objKey.Feature1, objKey.Feature2, objKey.Feature3, objKey.Feature4, objKey.Feature5);")
                .AppendLine("        }")
                .AppendLine("        else")
                .AppendLine("        {")
                .AppendLine("            Console.WriteLine(""The key is not valid."");")
                .AppendLine("        }")
                .AppendLine("    }")
                .AppendLine("}")
            End With

            ' AppendLine ends each line with Environment.NewLine, and ToRtf turns each one into a
            ' single RTF paragraph break.
            Return ToRtf(s.ToString())
        End Get
    End Property

    Public ReadOnly Property Code_Template_VB() As String
        Get
            Dim s As New System.Text.StringBuilder

            With s
                .AppendLine("Imports System")
                .AppendLine("Imports GALMEZA.SerialKeyMaker.Utility.API")
                .AppendLine("Imports GALMEZA.SerialKeyMaker.Utility.API.Extension")
                .AppendLine("")
                .AppendLine("Module SerialKeyMakerSample")
                .AppendLine("")
                .AppendLine("    Sub Main()")
                .AppendLine("        Dim objLog As New classLogging(""SerialKeyMakerSample.log"")")
                .AppendLine("        Dim objWorker As New ExtensionWorkerObject(objLog, AppDomain.CurrentDomain.BaseDirectory)")
                .AppendLine("        ' Keep your Private Key encrypted in your own code.")
                ' VB string literals also escape a quote by doubling it, so the same Replace works
                ' here. No prefix is needed, because VB literals have no backslash escapes.
                .AppendLine("        Dim objKey As ValidatedKey = objWorker.GetValidatedKey(""" & m_strPrivateKey.Replace("""", """""") & """, """ & m_strGeneratedKey.Replace("""", """""") & """)")
                .AppendLine("        If objKey.IsCurrentlyValid Then")
                .AppendLine("            Console.WriteLine(""The key is valid."")")
                .AppendLine("            If objKey.Expires Then")
                .AppendLine("                Console.WriteLine(""It is valid through "" & objKey.DateValidThrough.ToShortDateString() & ""."")")
                .AppendLine("            End If")
                .AppendLine("            Console.WriteLine(""Features: {0} {1} {2} {3} {4}"", objKey.Feature1, objKey.Feature2, objKey.Feature3, objKey.Feature4, objKey.Feature5)")
                .AppendLine("        Else")
                .AppendLine("            Console.WriteLine(""The key is not valid."")")
                .AppendLine("        End If")
                .AppendLine("    End Sub")
                .AppendLine("")
                .AppendLine("End Module")
            End With

            Return ToRtf(s.ToString())
        End Get
    End Property

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Plain RTF in a fixed-width font: backslashes and braces escaped, other than ASCII as \u.
    ''' </summary>
    Private Function ToRtf(ByVal p_strCode As String) As String

        ' The header picks RTF 1 with the ANSI character set, makes font 0 Courier New in the
        ' modern family, and selects it at \fs20, which is 20 half-points or 10 points. The
        ' trailing space ends that control word, so a first code character such as a digit is not
        ' read as part of it.
        Dim s As New System.Text.StringBuilder("{\rtf1\ansi\deff0{\fonttbl{\f0\fmodern Courier New;}}\f0\fs20 ")

        For Each chr As Char In p_strCode.Replace(vbCrLf, vbLf)
            Select Case chr
                ' These three characters are RTF syntax, so each one gets a backslash: { becomes
                ' \{.
                Case "\"c, "{"c, "}"c
                    s.Append("\"c).Append(chr)
                Case ControlChars.Lf
                    ' RTF readers ignore the line break that AppendLine adds after \par; it only
                    ' keeps the RTF text at one code line per line.
                    s.AppendLine("\par")
                Case Else
                    If AscW(chr) > 126 OrElse AscW(chr) < 32 Then
                        s.Append("\u").Append(AscW(chr).ToString()).Append("?")
                    Else
                        s.Append(chr)
                    End If
            End Select
        Next
        ' Closes the group opened by the header's first brace.
        s.Append("}")

        Return s.ToString()

    End Function

#End Region

End Class
