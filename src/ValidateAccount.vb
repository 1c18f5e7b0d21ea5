Imports System.Text.RegularExpressions

Public Class ValidateAccount
    ''' <summary>
    ''' True when the whole text is one address: a local part, "@", and a domain of two or more
    ''' labels.
    ''' </summary>
    Public Function IsValidEmailAddress(ByVal email As String) As Boolean
        Return Regex.IsMatch(email, "^[A-Za-z0-9._%+\-']+@([A-Za-z0-9\-]+\.)+[A-Za-z]{2,}$")
    End Function
End Class
