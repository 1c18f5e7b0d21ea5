Imports System.IO
Imports MailKit
Imports MailKit.Net.Imap
Imports MailKit.Security
Imports MimeKit

''' <summary>
''' Reads one IMAP account on the caller's thread: the addresses of every message in the chosen
''' folders go out through Sendresult.
''' </summary>
Public Class GetEmailFromAccount
    ''' <summary>
    ''' Fixed at construction; it supplies the server, port, security flags, credentials, folder
    ''' choice and the subject and body filters for the whole run.
    ''' </summary>
    Private ReadOnly account As TypeClass.EmailIDToExtraction
    Public Property Getemailbody As Boolean
    Public Property Saveattachment As Boolean
    Public Property Attachdir As String = ""
    Public Property DoNotMarkMessage As Boolean
    ''' <summary>
    ''' Getemailbundle checks this flag before each message, so setting it from another thread stops
    ''' the read at the next message. The client still disconnects cleanly, and the run counts as a
    ''' success.
    ''' </summary>
    Public Property Cancelcurrenttask As Boolean
    Public Property Issuccess As Boolean
    Public Property Errordetails As String = ""
    Public Event Sendnotice(noticedetails As String)
    Public Event Sendprogress(progress As String, totalcon As Boolean, actprog As Boolean)
    ''' <summary>
    ''' Raised on the reading thread. Sendprogress first carries the message total with totalcon
    ''' True. After that it carries percentages with totalcon False, each sent twice: once with
    ''' actprog False and once with actprog True.
    ''' </summary>
    Public Event Sendresult(batch As TypeClass.emaildata)

    Sub New(ByVal account As TypeClass.EmailIDToExtraction)
        Me.account = account
    End Sub

    ''' <summary>
    ''' Connects, gathers the folders, counts their messages and then reads them one at a time. Any
    ''' exception ends the run with Issuccess False and its message in Errordetails, and the Using
    ''' block disposes the client on every path.
    ''' </summary>
    Sub Getemailbundle()
        Using client As New ImapClient
            Try
                Connectlogin(client, account)
                RaiseEvent Sendnotice("Connected to " & account.POPServer & " as " & account.AccountName)
                Dim folders As New List(Of IMailFolder)
                ' "All Folders" lists every folder under the first personal namespace, with counts
                ' requested. Otherwise Folders is a pipe-separated list of names, and a name the
                ' server lacks is reported and skipped instead of failing the run.
                If account.Folders = "All Folders" Then
                    folders.AddRange(client.GetFolders(client.PersonalNamespaces(0), StatusItems.Count, False))
                Else
                    For Each name As String In account.Folders.Split("|"c)
                        Try
                            Dim folder As IMailFolder = client.GetFolder(name)
                            ' Asking for the status fills folder.Count before the folder is
                            ' opened, so the grand total can be summed up front.
                            folder.Status(StatusItems.Count)
                            folders.Add(folder)
                        Catch ex As FolderNotFoundException
                            RaiseEvent Sendnotice("Folder " & name & " skipped: " & ex.Message)
                        End Try
                    Next
                End If
                ' Folders that cannot be selected or do not exist are dropped, so Open is never
                ' called on them.
                folders.RemoveAll(Function(f) (f.Attributes And (FolderAttributes.NoSelect Or FolderAttributes.NonExistent)) <> 0)
                ' The total comes from counts taken before reading starts, so messages that arrive
                ' during the run can push done past it.
                Dim total As Integer = folders.Sum(Function(f) f.Count)
                RaiseEvent Sendprogress(total.ToString, True, False)
                Dim done As Integer = 0, lastpct As Integer = -1
                For Each folder As IMailFolder In folders
                    ' Read-write access is needed only so that AddFlags below can mark messages as
                    ' seen.
                    folder.Open(If(DoNotMarkMessage, FolderAccess.ReadOnly, FolderAccess.ReadWrite))
                    RaiseEvent Sendnotice("Reading folder " & folder.FullName & " (" & folder.Count & " messages)")
                    For i As Integer = 0 To folder.Count - 1
                        If Cancelcurrenttask Then
                            client.Disconnect(True)
                            Issuccess = True
                            RaiseEvent Sendnotice("Task cancelled")
                            Return
                        End If
                        Dim msg As MimeMessage = folder.GetMessage(i)
                        ' Passing True for silent sets Seen without asking the server to send back
                        ' the updated flags.
                        If Not DoNotMarkMessage Then folder.AddFlags(i, MessageFlags.Seen, True)
                        Dim batch As TypeClass.emaildata = Readmessage(msg, folder.FullName, account, Getemailbody, Saveattachment, Attachdir)
                        ' A message that yields no address raises no event.
                        If batch.emailid.Count > 0 Then RaiseEvent Sendresult(batch)
                        done += 1
                        ' Math.Max keeps the figure at or below 100 when done outgrows total, and
                        ' avoids dividing by zero. For example, 37 of 200 gives 3700 \ 200 = 18.
                        Reportpercent(done * 100 \ Math.Max(total, done), lastpct)
                    Next
                    folder.Close()
                Next
                ' Ensures 100 goes out even when no message was read. If 100 was already sent,
                ' Reportpercent drops this call.
                Reportpercent(100, lastpct)
                client.Disconnect(True)
                Issuccess = True
                RaiseEvent Sendnotice("Finished " & account.AccountName & ": " & done & " messages read")
            Catch ex As Exception
                Issuccess = False
                Errordetails = ex.Message
                RaiseEvent Sendnotice("Error (" & account.AccountName & "): " & ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Raises events only when the percentage changes. lastpct starts at -1, so the first value
    ''' always goes out.
    ''' </summary>
    Private Sub Reportpercent(ByVal pct As Integer, ByRef lastpct As Integer)
        If pct = lastpct Then Return
        lastpct = pct
        RaiseEvent Sendprogress(pct.ToString, False, False)
        RaiseEvent Sendprogress(pct.ToString, False, True)
    End Sub

    ''' <summary>
    ''' SSL takes precedence. Both flags set gives SslOnConnect, only tls gives StartTls, and
    ''' neither gives None.
    ''' </summary>
    Friend Shared Function Secureoption(ByVal ssl As Boolean, ByVal tls As Boolean) As SecureSocketOptions
        Return If(ssl, SecureSocketOptions.SslOnConnect, If(tls, SecureSocketOptions.StartTls, SecureSocketOptions.None))
    End Function

    ''' <summary>AuthType "OAuth": Password holds the access token (XOAUTH2).</summary>
    Friend Shared Sub Connectlogin(ByVal client As MailService, ByVal acc As TypeClass.EmailIDToExtraction)
        ' Takes MailService, so the IMAP and POP3 readers share it. A port that CInt cannot
        ' convert throws here, and the caller's handler catches it.
        client.Connect(acc.POPServer, CInt(acc.Port), Secureoption(acc.EnableSSL, acc.EnableTLS))
        If acc.AuthType = "OAuth" Then
            client.Authenticate(New SaslMechanismOAuth2(acc.AccountName, acc.Password))
        Else
            client.Authenticate(acc.AccountName, acc.Password)
        End If
    End Sub

    ''' <summary>
    ''' One batch for a message: sender and recipients (group members too), then with getbody the
    ''' addresses in its text and HTML bodies; each address once. Saves its attachments with
    ''' saveatt. The filters are "N/A" when empty, else "True"/"False" (ignoring case).
    ''' </summary>
    Friend Shared Function Readmessage(ByVal msg As MimeMessage, ByVal mailbox As String, ByVal acc As TypeClass.EmailIDToExtraction, ByVal getbody As Boolean, ByVal saveatt As Boolean, ByVal attachdir As String) As TypeClass.emaildata
        ' Eight parallel lists that hold one row per distinct address at the same index. The
        ' subject, account, mailbox, date and filter results are repeated on every row.
        Dim r As TypeClass.emaildata
        r.emailid = New ArrayList : r.emailname = New ArrayList : r.subject = New ArrayList : r.emailaccount = New ArrayList
        r.mailboxname = New ArrayList : r.emaildatetime = New ArrayList : r.subjectfilter = New ArrayList : r.bodyfilter = New ArrayList
        Dim subject As String = If(msg.Subject, "")
        ' Both bodies are searched together, and a missing body joins as empty text.
        Dim body As String = msg.TextBody & vbLf & msg.HtmlBody
        Dim subjectfound As String = Filtertext(subject, acc.SubjectFilter)
        Dim bodyfound As String = Filtertext(body, acc.BodyFilter)
        Dim found As New List(Of KeyValuePair(Of String, String))
        ' Header addresses go in before the Sender and the body matches. Because the first
        ' occurrence wins below, an address keeps its header display name rather than the empty
        ' name given to body matches.
        For Each a As MailboxAddress In msg.From.Mailboxes.Concat(msg.To.Mailboxes).Concat(msg.Cc.Mailboxes).Concat(msg.Bcc.Mailboxes).Concat(msg.ReplyTo.Mailboxes)
            found.Add(New KeyValuePair(Of String, String)(a.Address, If(a.Name, "")))
        Next
        If msg.Sender IsNot Nothing Then found.Add(New KeyValuePair(Of String, String)(msg.Sender.Address, If(msg.Sender.Name, "")))
        If getbody Then
            For Each m As System.Text.RegularExpressions.Match In ExtractEmailFromEmailBody.Extractregularexpression(body)
                found.Add(New KeyValuePair(Of String, String)(m.Value, ""))
            Next
        End If
        Dim seen As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        For Each a As KeyValuePair(Of String, String) In found
            If String.IsNullOrEmpty(a.Key) OrElse Not seen.Add(a.Key) Then Continue For
            r.emailid.Add(a.Key) : r.emailname.Add(a.Value) : r.subject.Add(subject) : r.emailaccount.Add(acc.AccountName)
            r.mailboxname.Add(mailbox) : r.emaildatetime.Add(msg.Date.LocalDateTime) : r.subjectfilter.Add(subjectfound) : r.bodyfilter.Add(bodyfound)
        Next
        If saveatt Then
            For Each part As MimePart In msg.Attachments.OfType(Of MimePart)()
                If String.IsNullOrEmpty(part.FileName) Then Continue For
                ' GetFileName strips any folder part from the attachment's name, so every file
                ' lands directly in attachdir. File.Create overwrites an earlier file with the
                ' same name.
                Directory.CreateDirectory(attachdir)
                Using fs As FileStream = File.Create(Path.Combine(attachdir, Path.GetFileName(part.FileName)))
                    part.Content.DecodeTo(fs)
                End Using
            Next
        End If
        Return r
    End Function

    ''' <summary>
    ''' Returns "True" or "False" as text. For example, the filter "invoice" on the subject "Your
    ''' Invoice" gives "True".
    ''' </summary>
    Private Shared Function Filtertext(ByVal text As String, ByVal filter As String) As String
        If String.IsNullOrEmpty(filter) Then Return "N/A"
        Return (text.IndexOf(filter, StringComparison.OrdinalIgnoreCase) >= 0).ToString
    End Function
End Class
