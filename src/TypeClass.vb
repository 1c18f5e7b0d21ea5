' In the global namespace: ExtractFromExcelAsync.vb imports it as "Imports TypeClass", which
' an Imports statement resolves from the global namespace, not from the root namespace.
Namespace Global
''' <summary>
''' The records that pass between the account list, the mail modules and the Extracted list.
''' Both are structures: the callers declare them without New and fill their fields.
''' </summary>
Public Class TypeClass
    ''' <summary>One account of the Account List(s) tab, as returnmaildetail reads it.</summary>
    Public Structure EmailIDToExtraction
        Dim AccountName As String
        Dim POPServer As String
        Dim Port As String
        Dim Password As String
        Dim EnableSSL As Boolean
        Dim EnableTLS As Boolean
        Dim AccountType As String
        Dim Folders As String
        Dim AuthType As String
        Dim SubjectFilter As String
        Dim BodyFilter As String
    End Structure

    ''' <summary>
    ''' A batch of addresses: the lists run side by side, one entry an address at the same index.
    ''' </summary>
    Public Structure emaildata
        Dim emailid As ArrayList
        Dim emailname As ArrayList
        Dim subject As ArrayList
        Dim emailaccount As ArrayList
        Dim mailboxname As ArrayList
        Dim emaildatetime As ArrayList
        Dim subjectfilter As ArrayList
        Dim bodyfilter As ArrayList
    End Structure
End Class
End Namespace

Public Delegate Sub UpdateProgressDelegate(ByVal s As TypeClass.emaildata)
