''' <summary>
''' Finds a file's MIME type by matching its extension against the local IIS MIME map, using a
''' helper library lookup when that map can't be opened, and application/octet-stream when neither
''' yields a type.
''' </summary>
Public Class Mime

    Public Function GetMimeType(filename As String) As String
        Dim sReturn As String
        Dim bOK As Boolean
        Dim i As Long
        Dim oMap As Object
        Dim oItemMap As Object
        Dim sMimeType As String
        Dim sExt As String
        Dim iPos As Integer

        Try
            sExt = ""
            sMimeType = ""
            Try
                ' If binding to the IIS map fails, the Catch uses the helper lookup and bOK stays
                ' False, which skips the extension loop.
                oMap = GetObject("IIS://localhost/mimemap")
                oItemMap = oMap.Get("MimeMap")
                bOK = True
            Catch
                bOK = False
                sMimeType = MqCenUtilsNET.MqCenUtils.GetMimeType(filename)
            End Try
            If bOK Then
                If IsArray(oItemMap) Then
                    iPos = filename.LastIndexOf(".")
                    If iPos <> -1 Then
                        ' The dot is kept, so "report.PDF" gives ".PDF"; a name without a dot
                        ' leaves sExt empty.
                        sExt = filename.Substring(iPos)
                    End If
                    For i = LBound(oItemMap) To UBound(oItemMap)
                        If LCase(oItemMap(i).Extension) = LCase(sExt) Then
                            sMimeType = oItemMap(i).MimeType
                            Exit For
                        End If
                    Next
                End If
            End If

            If Len(sMimeType) = 0 Then
                sMimeType = "application/octet-stream"
            End If
            MqUtilsNET.MqEventLog.LogInformation("GetMimeType for " & filename & " returning " & sMimeType, MqUtilsNET.MqEventLog.EventLogLevel.Info)

            sReturn = sMimeType
            oMap = Nothing
        Catch ex As Exception
            MqUtilsNET.MqEventLog.LogError(ex)
            ' Unexpected errors return an empty string rather than the octet-stream default.
            sReturn = ""
        End Try

        Return sReturn
    End Function
End Class
