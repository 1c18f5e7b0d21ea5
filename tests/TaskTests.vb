Imports System.Security.Cryptography
Imports System.Text
Imports System.Threading
Imports MailKit
Imports MailKit.Net.Imap
Imports MailKit.Search

Public Class TaskTests
    ''' <summary>Puts an account row into the Account List(s) as AddAccount does.</summary>
    Private Shared Sub Add(app As AppDriver, type As String, port As Integer, pass As String, folders As String, Optional auth As String = "Plain", Optional subj As String = "", Optional body As String = "", Optional user As String = "test@example.org")
        ' Values go in column order: user, host, port, password, two flags, two counts, type,
        ' folders, auth, subject and body filters; an OAuth token is stored as given, other
        ' passwords encrypted.
        app.Run(Sub() app.Main.TreeList2.AppendNode(New Object() {user, "127.0.0.1", port, If(auth = "OAuth", pass, EncryptionClass.Encrypt(pass, "ENCRYPTION_KEY_PLACEHOLDER")), False, False, "0", "0", type, folders, auth, subj, body}, Nothing))
    End Sub

    ''' <summary>Start Task; answers its options dialog and clicks Start.</summary>
    Private Shared Sub Start(app As AppDriver, body As Boolean, attdir As String, nomark As Boolean)
        app.Click(app.Main.BarButtonItem10)
        Dim dlg As CollectParameters = app.WaitFor(Of CollectParameters)()
        app.Run(Sub()
                    dlg.CheckEdit1.Checked = body
                    ' The attachment option is switched on only when a folder is given.
                    dlg.CheckEdit2.Checked = attdir <> ""
                    dlg.CheckEdit3.Checked = nomark
                    dlg.TextEdit1.Text = attdir
                End Sub)
        app.Click(dlg.SimpleButton1)
    End Sub

    ''' <summary>Unread messages in INBOX and Work (read by MailKit); clear marks all unread first.</summary>
    Private Shared Function Unseen(Optional clear As Boolean = False) As Integer
        Using c As New ImapClient
            c.Connect("127.0.0.1", 143, Security.SecureSocketOptions.None)
            c.Authenticate("test@example.org", "secret")
            Dim n As Integer = 0
            For Each name As String In {"INBOX", "Work"}
                Dim f As IMailFolder = c.GetFolder(name)
                f.Open(FolderAccess.ReadWrite)
                ' Silent removal of the Seen flag from every message makes both folders fully
                ' unread before a task.
                If clear Then f.RemoveFlags(f.Search(SearchQuery.All), MessageFlags.Seen, True)
                n += f.Search(SearchQuery.NotSeen).Count
            Next
            Return n
        End Using
    End Function

    Private Shared Function Cell(app As AppDriver, id As String, field As String) As String
        ' Appending "" turns a missing value into an empty string so the checks compare text.
        Return app.Run(Function() app.Main.TreeList1.FindNodeByFieldValue("EmailID", id).GetValue(field) & "")
    End Function

    Private Shared Function Log(app As AppDriver) As String
        Return app.Run(Function() app.Main.MemoEdit1.Text)
    End Function

    <Fact>
    Public Sub StartTask_ReadsPopImapAndFailedAccount_IntoTheExtractedList()
        Dim attdir As String = Path.Combine(Path.GetTempPath(), "tasktests-att")
        If Directory.Exists(attdir) Then Directory.Delete(attdir, True)
        ' Resetting read state lets the last check show that the task itself marked the messages
        ' as read.
        Unseen(True)
        Using app As New AppDriver
            Add(app, "POP", 110, "secret", "All Folders", body:="meeting")
            ' A wrong password makes this account fail, giving the "Error-" log line and a Count
            ' of "0".
            Add(app, "IMAP", 143, "wrong", "All Folders", user:="x@example.org")
            Add(app, "IMAP", 143, "secret", "INBOX,Work", subj:="Invoice")
            Start(app, True, attdir, False)
            Assert.Equal("The task has been Completed. 23 Email ID(s) found.", app.Answer(seconds:=90))
            Dim lg As String = Log(app)
            Assert.Equal(2, lg.Split({"Successful-test@example.org"}, StringSplitOptions.None).Length - 1)
            Assert.Contains("Error-x@example.org", lg)
            Assert.Equal({"3", "0", "5"}, app.Run(Function() Enumerable.Range(0, 3).Select(Function(i) CStr(app.Main.TreeList2.Nodes(i).GetValue("Count"))).ToArray()))
            Dim ids As String() = app.Run(Function() Enumerable.Range(0, app.Main.TreeList1.AllNodesCount).Select(Function(i) CStr(app.Main.TreeList1.Nodes(i).GetValue("EmailID"))).ToArray())
            ' No two listed addresses may differ only in case.
            Assert.Equal(ids.Length, ids.Distinct(StringComparer.OrdinalIgnoreCase).Count())
            For Each id As String In {"alice", "bob", "carol", "dave", "billing", "erin", "test", "frank", "grace", "erin.office", "heidi", "judy", "mallory", "oscar", "trent", "assistant", "victor", "walter", "zoe", "peggy", "sybil", "rupert"}
                Assert.Contains(ids, Function(a) a.StartsWith(id & "@"))
            Next
            Assert.Contains("ivan.petrov@example.co.uk", ids)
            ' POP: INBOX, no subject filter, body filter "meeting"; IMAP: Work with "Invoice", no body filter.
            Assert.Equal({"INBOX", "N/A", "True", "Work", "True", "", "False"}, {Cell(app, "erin@example.com", "Location"), Cell(app, "erin@example.com", "SubjectMatch"), Cell(app, "erin@example.com", "BodyMatch"), Cell(app, "zoe@example.org", "Location"), Cell(app, "trent@example.com", "SubjectMatch"), Cell(app, "trent@example.com", "BodyMatch"), Cell(app, "peggy@example.net", "SubjectMatch")})
            Assert.Equal("False", Cell(app, "alice@example.org", "BodyMatch"))
        End Using
        Assert.Equal("Notes for the test." & vbLf, File.ReadAllText(Path.Combine(attdir, "notes.txt")))
        ' Without "do not mark", every message read by the task is left read.
        Assert.Equal(0, Unseen())
    End Sub

    <Fact>
    Public Sub StartTask_OAuthAccountWithDoNotMarkAsRead_LeavesMessagesUnread()
        Unseen(True)
        ' Base64url without padding, as a JWT segment needs.
        Dim b64 As Func(Of Byte(), String) = Function(b) Convert.ToBase64String(b).TrimEnd("="c).Replace("+"c, "-"c).Replace("/"c, "_"c)
        Dim si As String = b64(Encoding.UTF8.GetBytes("{""alg"":""HS256"",""typ"":""JWT"",""kid"":""default""}")) & "." & b64(Encoding.UTF8.GetBytes("{""sub"":""test@example.org"",""email"":""test@example.org"",""exp"":" & (DateTimeOffset.UtcNow.ToUnixTimeSeconds() + 3600) & "}"))
        ' The signature is HMAC-SHA256 over "header.payload", matching the HS256 named in the
        ' header.
        Dim token As String = si & "." & b64(New HMACSHA256(Encoding.UTF8.GetBytes("supersecretkey-for-tests-0123456789")).ComputeHash(Encoding.UTF8.GetBytes(si)))
        Using app As New AppDriver
            Add(app, "IMAP", 143, "secret", "Work")
            Add(app, "IMAP", 143, token, "All Folders", "OAuth")
            Start(app, False, "", True)
            ' Without the body: the 16 header addresses of the 5 messages; Work's 6 come first.
            Assert.Equal("The task has been Completed. 16 Email ID(s) found.", app.Answer(seconds:=60))
            Assert.Equal("5", app.Run(Function() CStr(app.Main.TreeList2.Nodes(1).GetValue("Count"))))
            Assert.DoesNotContain("Error-", Log(app))
        End Using
        ' All five messages stay unread because the task ran with "do not mark" on.
        Assert.Equal(5, Unseen())
    End Sub

    <Fact>
    Public Sub CancelTask_WhileAnAccountIsRead_StopsAtItsNextMessageAndStartsNoOther()
        Using app As New AppDriver
            Add(app, "IMAP", 143, "secret", "INBOX")
            Add(app, "POP", 110, "secret", "All Folders")
            ' Its options dialog closed without Start: no task runs.
            app.Click(app.Main.BarButtonItem10)
            Dim dlg As CollectParameters = app.WaitFor(Of CollectParameters)()
            ' Closing the options dialog without Start must start no task, which the empty log
            ' then shows.
            app.Run(Sub() dlg.Close())
            app.WaitUntil(Function() Not dlg.Visible)
            Thread.Sleep(1000)
            Assert.Equal("", Log(app))
            ' The first report of the task holds the UI thread: the worker waits there to hand
            ' over the first message's addresses; Cancel Task is clicked before it goes on.
            Dim held As Boolean = False
            ' The handler is added on the UI thread, and held makes it act on the first progress
            ' report only.
            app.Run(Sub() AddHandler app.Main.BackgroundWorker2.ProgressChanged,
                Sub()
                    If held Then Return
                    held = True
                    ' Sleeping here blocks the UI thread while the worker waits to hand over its
                    ' first message's addresses; the click then runs directly since it is already
                    ' on that thread.
                    Thread.Sleep(1500)
                    app.Main.BarButtonItem19.PerformClick()
                End Sub)
            Start(app, False, "", True)
            ' Only the first message's 4 addresses are found before the task stops.
            Assert.Equal("The task has been Cancelled. 4 Email ID(s) found.", app.Answer(seconds:=60))
            Assert.Contains("Task cancelled", Log(app))
            Assert.DoesNotContain("Extraction started for", Log(app))
            ' The POP account never starts, so its Count stays "0".
            Assert.Equal("0", app.Run(Function() CStr(app.Main.TreeList2.Nodes(1).GetValue("Count"))))
        End Using
    End Sub
End Class
