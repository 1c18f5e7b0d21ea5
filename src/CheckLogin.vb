Imports MailKit
Imports MailKit.Net.Imap
Imports MailKit.Net.Pop3

''' <summary>
''' The Add Account dialog's login test and folder list. The port says IMAP or POP3
''' (CheckAccountType); the login is a plain user name and password.
''' </summary>
Public Class CheckLogin
    ''' <summary>True when the connection itself failed, False when the server refused the login.</summary>
    Public connectfailed As Boolean
    Public lastjobsucceded As Boolean

    Function PerformLogin(ByVal server As String, ByVal port As Integer, ByVal username As String, ByVal password As String, ByVal ssl As Boolean, ByVal tls As Boolean) As Boolean
        Try
            Using client As MailService = Login(server, port, username, password, ssl, tls)
                client.Disconnect(True)
            End Using
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>The folder full names joined with "," (POP3: "INBOX"), or on failure the error message.</summary>
    Function GetFolderList(ByVal server As String, ByVal port As Integer, ByVal username As String, ByVal password As String, ByVal ssl As Boolean, ByVal tls As Boolean) As String
        lastjobsucceded = False
        Try
            Using client As MailService = Login(server, port, username, password, ssl, tls)
                Dim names As String = "INBOX"
                Dim imap As ImapClient = TryCast(client, ImapClient)
                If imap IsNot Nothing Then
                    names = String.Join(",", imap.GetFolders(imap.PersonalNamespaces(0)).Where(Function(f) (f.Attributes And FolderAttributes.NoSelect) = 0).Select(Function(f) f.FullName))
                End If
                client.Disconnect(True)
                lastjobsucceded = True
                Return names
            End Using
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    Private Function Login(ByVal server As String, ByVal port As Integer, ByVal username As String, ByVal password As String, ByVal ssl As Boolean, ByVal tls As Boolean) As MailService
        Dim client As MailService
        If New CheckAccountType().returnacctype(port) = "POP" Then client = New Pop3Client Else client = New ImapClient
        Try
            connectfailed = True
            client.Connect(server, port, GetEmailFromAccount.Secureoption(ssl, tls))
            connectfailed = False
            client.Authenticate(username, password)
            Return client
        Catch
            client.Dispose()
            Throw
        End Try
    End Function
End Class
