Imports MailKit.Net.Pop3
Imports MimeKit

''' <summary>
''' Reads one POP3 account (its INBOX) on the caller's thread, like GetEmailFromAccount; the server
''' itself marks what is read.
''' </summary>
Public Class GetEmailFromAccountPop
    ''' <summary>
    ''' The same settings and events as the IMAP reader, with no read-only option.
    ''' </summary>
    Private ReadOnly account As TypeClass.EmailIDToExtraction
    Public Property Getemailbody As Boolean
    Public Property Saveattachment As Boolean
    Public Property Attachdir As String = ""
    Public Property Cancelcurrenttask As Boolean
    Public Property Issuccess As Boolean
    Public Property Errordetails As String = ""
    Public Event Sendnotice(noticedetails As String)
    Public Event Sendprogress(progress As String, totalcon As Boolean, actprog As Boolean)
    Public Event Sendresult(batch As TypeClass.emaildata)

    Sub New(ByVal account As TypeClass.EmailIDToExtraction)
        Me.account = account
    End Sub

    ''' <summary>
    ''' POP3 offers a single mailbox, so the total is the server's message count and every row is
    ''' labelled "INBOX". Connecting and parsing reuse the IMAP reader's shared methods.
    ''' </summary>
    Sub Getemailbundle()
        Using client As New Pop3Client
            Try
                GetEmailFromAccount.Connectlogin(client, account)
                RaiseEvent Sendnotice("Connected to " & account.POPServer & " as " & account.AccountName)
                Dim total As Integer = client.Count
                RaiseEvent Sendprogress(total.ToString, True, False)
                RaiseEvent Sendnotice("Reading folder INBOX (" & total & " messages)")
                Dim lastpct As Integer = -1
                ' Messages are indexed from 0 to total - 1, and an empty mailbox skips the loop
                ' entirely.
                For i As Integer = 0 To total - 1
                    ' Checked before each download, so cancelling takes effect at the next message
                    ' and still counts as a success.
                    If Cancelcurrenttask Then
                        client.Disconnect(True)
                        Issuccess = True
                        RaiseEvent Sendnotice("Task cancelled")
                        Return
                    End If
                    Dim msg As MimeMessage = client.GetMessage(i)
                    Dim batch As TypeClass.emaildata = GetEmailFromAccount.Readmessage(msg, "INBOX", account, Getemailbody, Saveattachment, Attachdir)
                    If batch.emailid.Count > 0 Then RaiseEvent Sendresult(batch)
                    ' total is at least 1 inside the loop, so the division is safe. For example, 3
                    ' of 7 gives 300 \ 7 = 42.
                    Reportpercent((i + 1) * 100 \ total, lastpct)
                Next
                ' Ensures an empty mailbox still reports 100.
                Reportpercent(100, lastpct)
                client.Disconnect(True)
                Issuccess = True
                RaiseEvent Sendnotice("Finished " & account.AccountName & ": " & total & " messages read")
            Catch ex As Exception
                ' Any failure, from connecting through reading, ends the run here with its message
                ' kept in Errordetails.
                Issuccess = False
                Errordetails = ex.Message
                RaiseEvent Sendnotice("Error (" & account.AccountName & "): " & ex.Message)
            End Try
        End Using
    End Sub

    Private Sub Reportpercent(ByVal pct As Integer, ByRef lastpct As Integer)
        If pct = lastpct Then Return
        lastpct = pct
        RaiseEvent Sendprogress(pct.ToString, False, False)
        RaiseEvent Sendprogress(pct.ToString, False, True)
    End Sub
End Class
