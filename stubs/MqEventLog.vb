' Stand-in for the MqUtilsNET library's event log: writes each entry to standard error.
Namespace Global.MqUtilsNET
    Public Class MqEventLog
        Public Enum EventLogLevel
            Info
        End Enum

        Public Shared Sub LogInformation(message As String, level As EventLogLevel)
            Console.Error.WriteLine(level.ToString() & ": " & message)
        End Sub

        Public Shared Sub LogError(ex As Exception)
            Console.Error.WriteLine("Error: " & ex.ToString())
        End Sub
    End Class
End Namespace
