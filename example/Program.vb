''' <summary>
''' Prints each command-line argument with the MIME type Mime reports for it.
''' </summary>
Module Program
    Sub Main(args As String())
        For Each sArg As String In args
            Console.WriteLine(sArg & ": " & New MqUtilsNETVB.Mime().GetMimeType(sArg))
        Next
    End Sub
End Module
