' Stand-in for the MqCenUtilsNET library: hands on to the MimeTypesMap package.
Namespace Global.MqCenUtilsNET
    Public Class MqCenUtils
        Public Shared Function GetMimeType(filename As String) As String
            Return HeyRed.Mime.MimeTypesMap.GetMimeType(filename)
        End Function
    End Class
End Namespace
