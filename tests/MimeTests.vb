Imports Xunit

Public Class MimeTests
    <Fact>
    Public Sub GetMimeTypeAnswersAndLogs()
        Dim oMime As New MqUtilsNETVB.Mime()
        Dim oError As New IO.StringWriter()
        ' Routes standard error into oError so the final assertion can read the log lines
        ' GetMimeType writes.
        Console.SetError(oError)
        Assert.Equal("application/pdf", oMime.GetMimeType("report.pdf"))
        ' The upper-case extension still matches.
        Assert.Equal("image/png", oMime.GetMimeType("logo.PNG"))
        Assert.Equal("application/octet-stream", oMime.GetMimeType("readme"))
        ' Nothing gives an empty string, not an exception.
        Assert.Equal("", oMime.GetMimeType(Nothing))
        Assert.Contains("GetMimeType for report.pdf returning application/pdf", oError.ToString())
    End Sub
End Class
