Imports System.Text.RegularExpressions

Public Class ExtractEmailFromEmailBody
    Private Shared ReadOnly addressrx As New Regex("[A-Za-z0-9][A-Za-z0-9._%+\-]*@(?:[A-Za-z0-9\-]+\.)+[A-Za-z]{2,}", RegexOptions.Compiled)

    ''' <summary>Every e-mail address in the text (message bodies, file lines, Excel cells).</summary>
    Public Shared Function Extractregularexpression(ByVal text As String) As MatchCollection
        Return addressrx.Matches(If(text, ""))
    End Function
End Class
