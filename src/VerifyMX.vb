Public Class VerifyMX
    ''' <summary>True when the domain of the address has at least one MX record.</summary>
    Public Function HasValidMX(ByVal email As String) As Boolean
        Return GetEmailProviderFrom_MX.LookupMX(email.Split("@"c)(1)).Count > 0
    End Function
End Class
