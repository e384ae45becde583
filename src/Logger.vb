Imports System.IO

''' <summary>
''' Writes each message with its time and level to log.txt in the program's home directory.
''' </summary>
Public Class Logger
    Enum LogLevel
        ErrorLog
        InfoLog
        SyncLog
    End Enum

    Private Shared ReadOnly lockObject As New Object

    Public Shared Sub log(ByVal level As LogLevel, ByVal message As String)
        SyncLock lockObject
            Try
                Directory.CreateDirectory(Functions.GetHomeDirectory())
                File.AppendAllText(Functions.GetHomeDirectory() & "/log.txt", Date.Now & " " & level.ToString & " " & message & Environment.NewLine)
            Catch ex As Exception
                Console.WriteLine(message)
            End Try
        End SyncLock
    End Sub
End Class
