Public Class CheckAccountType
    ''' <summary>
    ''' The POP3 ports (110, and 995 over SSL) give "POP"; any other port gives "IMAP", the text
    ''' that BackgroundWorker2_DoWork compares with.
    ''' </summary>
    Public Function returnacctype(ByVal port As Integer) As String
        If port = 110 OrElse port = 995 Then Return "POP"
        Return "IMAP"
    End Function
End Class
