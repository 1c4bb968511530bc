Imports System.IO

Namespace GALMEZA.SerialKeyMaker.Utility.API

    ''' <summary>
    ''' Appends time-stamped lines to a log file while logging is enabled, and echoes them to the
    ''' console and the trace listeners when those are switched on. Writing never throws into the
    ''' caller: a file that cannot be written switches file logging off.
    ''' </summary>
    Public Class classLogging

#Region " Private Member Variables "

        Private m_strLogFileAndPath As String = String.Empty

#End Region

#Region " Constructors "

        Public Sub New(ByVal p_strLogFileAndPath As String)
            m_strLogFileAndPath = modMain.SafeString(p_strLogFileAndPath)
        End Sub

#End Region

#Region " Properties "

        Public Property LoggingIsEnabled As Boolean = True
        Public Property ConsoleIsOn As Boolean = False
        Public Property TraceIsOn As Boolean = False
        ''' <summary>
        ''' When True the date and hour go into the file name, e.g. "app.log" becomes
        ''' "app_2024-05-01_13.log".
        ''' </summary>
        Public Property UseHourlyLoggingFilename As Boolean = False

#End Region

#Region " Public Methods "

        Public Sub LogToFile(ByVal p_strMessage As String)

            Dim strLine As String = String.Format("{0:yyyy-MM-dd HH:mm:ss}  {1}", DateTime.Now, p_strMessage)

            If ConsoleIsOn Then Console.WriteLine(strLine)
            If TraceIsOn Then Trace.WriteLine(strLine)

            If LoggingIsEnabled AndAlso m_strLogFileAndPath.Length > 0 Then
                Try
                    Dim strFile As String = CurrentLogFileName()
                    Dim intSeparator As Integer = strFile.LastIndexOfAny(New Char() {"\"c, "/"c})
                    If intSeparator > 0 Then
                        Directory.CreateDirectory(strFile.Substring(0, intSeparator))
                    End If
                    File.AppendAllText(strFile, strLine & Environment.NewLine)
                Catch ex As Exception
                    ' The file cannot be written: stop trying, so later calls stay quiet.
                    LoggingIsEnabled = False
                    Trace.WriteLine("Logging switched off: " & ex.Message)
                End Try
            End If

        End Sub

        Public Sub LogRuntimeError(ByVal p_strSource As String, ByVal p_strMessage As String, ByVal p_strStackTrace As String)

            Dim strMessage As String = String.Format("RUNTIME ERROR in {0}: {1}", p_strSource, p_strMessage)
            If Not String.IsNullOrEmpty(p_strStackTrace) Then
                strMessage &= Environment.NewLine & "Stack trace: " & p_strStackTrace
            End If
            LogToFile(strMessage)

        End Sub

#End Region

#Region " Private Methods "

        ''' <summary>
        ''' The configured path, or with hourly file names the path with "_yyyy-MM-dd_HH" put
        ''' before the extension.
        ''' </summary>
        Private Function CurrentLogFileName() As String

            If Not UseHourlyLoggingFilename Then Return m_strLogFileAndPath

            Dim strStamp As String = "_" & DateTime.Now.ToString("yyyy-MM-dd_HH")
            Dim intSeparator As Integer = m_strLogFileAndPath.LastIndexOfAny(New Char() {"\"c, "/"c})
            Dim intDot As Integer = m_strLogFileAndPath.LastIndexOf("."c)
            If intDot > intSeparator + 1 Then
                Return m_strLogFileAndPath.Insert(intDot, strStamp)
            End If
            Return m_strLogFileAndPath & strStamp

        End Function

#End Region

    End Class

End Namespace
