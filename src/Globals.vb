' Appends one timestamped line per call to the log file named by the shared mLogFileName, and does
' nothing while that name is empty; GetAppDataFolder returns the user's application data folder.
Option Compare Text
Option Strict
Module Globals

    Public mLogFileName As String

    Public Sub WriteLog(LogText As String, Optional ByRef DebugOnly As Boolean = False)
        On Error Resume Next
        Dim p_LogFileName As String
        Dim logStream As IO.StreamWriter

        If mLogFileName = "" Then Exit Sub

        ' Each asterisk becomes today's yyyyMMdd, so one file is written per day.
        p_LogFileName = Replace(mLogFileName, "*", DateTime.Today.ToString("yyyyMMdd"))

        Err.Clear()

        logStream = New IO.StreamWriter(p_LogFileName, True)
        ' Trailing CRLF pairs are stripped so every entry stays a single line.
        While Right(LogText, 2) = vbCrLf
            LogText = Left(LogText, Len(LogText) - 2)
        End While
        logStream.WriteLine(Left(My.Application.Info.AssemblyName, 9) & "[" & DateTime.Now.ToString("dd.MM HH:mm:ss") & "]" & LogText)
        logStream.Close()

    End Sub

    Public Function GetAppDataFolder() As String
        On Error Resume Next
        Return System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
    End Function
End Module
