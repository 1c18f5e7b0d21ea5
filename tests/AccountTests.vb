Public Class AccountTests
    ''' <summary>Row i of the Account List(s), its cells joined by "|", ending with the password as returnmaildetail gives it.</summary>
    Private Shared Function Row(app As AppDriver, i As Integer) As String
        Return app.Run(Function()
                           Dim n = app.Main.TreeList2.Nodes(i)
                           Return String.Join("|", "EmailID Popserver Port EnableSSL EnableTLS Type Custom3 Custom2 SubjectFilter BodyFilter".Split(" "c).Select(Function(f) n.GetValue(f))) & "|" & app.Main.returnmaildetail(n).Password
                       End Function)
    End Function

    ''' <summary>
    ''' The defaults, port 143 and password "secret", are the ones the tests expect to log in. Tests
    ''' call Fill again before each check, so a field changed by the last check does not carry over.
    ''' </summary>
    Private Shared Sub Fill(app As AppDriver, d As AddAccount, email As String, Optional port As Integer = 143, Optional pass As String = "secret")
        app.Run(Sub()
                    d.LookUpEdit1.Text = email
                    d.TextEdit3.Text = "127.0.0.1"
                    d.SpinEdit1.Value = port
                    d.TextEdit2.Text = pass
                End Sub)
    End Sub

    ''' <summary>Clicks a button or ribbon item and answers the message box it shows.</summary>
    Private Shared Function Press(app As AppDriver, b As Object) As String
        ' Returns whatever app.Answer gives after the click, which the tests compare with the
        ' expected message texts.
        app.Click(b)
        Return app.Answer()
    End Function

    <Fact>
    Public Sub PlainAccount_CheckedStoredListedOfferedAndEdited()
        Using app As New AppDriver
            Dim tl = app.Main.TreeList2
            app.Click(app.Main.BarButtonItem41)
            Dim d = app.WaitFor(Of AddAccount)()
            ' Each pass refills all fields and then blanks one of the three required ones. Saving
            ' must leave the dialog open and add no row.
            For Each blank As Control In {d.LookUpEdit1, d.TextEdit3, d.TextEdit2}
                Fill(app, d, "test@example.org")
                app.Run(Sub() blank.Text = "")
                app.Click(d.SimpleButton2)
                Assert.True(app.Run(Function() d.Visible AndAlso tl.Nodes.Count = 0))
            Next
            ' Each case refills the dialog and changes one thing: a malformed address, a domain
            ' without MX, a good login, a wrong password, and port 1 for a failed connect.
            Fill(app, d, "bad")
            Assert.Equal("You must enter a valid account email.", Press(app, d.SimpleButton3))
            Fill(app, d, "a@nomx.test")
            Assert.StartsWith("Settings for this domain is not available.", Press(app, d.SimpleButton3))
            Fill(app, d, "test@example.org")
            Assert.Equal("Login successful.", Press(app, d.SimpleButton4))
            Fill(app, d, "test@example.org", pass:="wrong")
            Assert.StartsWith("Login failed.", Press(app, d.SimpleButton4))
            Fill(app, d, "test@example.org", 1)
            Assert.StartsWith("Connect failed.", Press(app, d.SimpleButton4))

            Fill(app, d, "test@example.org")
            app.Run(Sub() d.ToggleSwitch1.IsOn = True)
            Assert.Equal("All folders has been collected.", Press(app, d.SimpleButton5))
            ' The folder names are kept in dialog order, because the stored Custom3 is compared
            ' unsorted later on. The names are sorted only to check which two were found.
            Dim folders = app.Run(Function() String.Join(",", CType(d.CheckedListBoxControl1, CheckedListBox).Items.Cast(Of Object)))
            Assert.Equal({"INBOX", "Work"}, folders.Split(","c).OrderBy(Function(f) f))
            app.Run(Sub()
                        d.CheckedListBoxControl1.SetItemChecked(0, True)
                        d.CheckedListBoxControl1.SetItemChecked(1, True)
                        d.CheckEdit4.Checked = True
                    End Sub)
            app.Click(d.SimpleButton2)
            ' The row is only read once the dialog is no longer modal, so the save has finished
            ' first.
            app.WaitUntil(Function() Not d.Modal)
            Assert.Equal("test@example.org|127.0.0.1|143|False|True|IMAP|" & folders & "|Plain|||secret", Row(app, 0))
            ' The Password column must hold something other than the plain text that Row shows
            ' through returnmaildetail.
            Assert.NotEqual("secret", app.Run(Function() tl.Nodes(0).GetValue("Password")))

            ' Opened again: the stored account is offered, and its settings serve its domain and,
            ' through the MX host mx1.example.org, hosted.test.
            app.Click(app.Main.BarButtonItem41)
            d = app.WaitFor(Of AddAccount)()
            Assert.Equal({"test@example.org"}, app.Run(Function() d.LookUpEdit1.Items.Cast(Of Object).Select(AddressOf Convert.ToString).ToArray()))
            For Each email In {"other@example.org", "x@hosted.test"}
                app.Run(Sub()
                            d.LookUpEdit1.Text = email
                            d.TextEdit3.Text = ""
                            d.SpinEdit1.Value = 0
                            d.CheckEdit1.Checked = True
                            d.CheckEdit4.Checked = False
                        End Sub)
                Assert.Equal("Settings loaded.", Press(app, d.SimpleButton3))
                Assert.Equal("127.0.0.1|143|False|True", app.Run(Function() String.Join("|", d.TextEdit3.Text, d.SpinEdit1.Value, d.CheckEdit1.Checked, d.CheckEdit4.Checked)))
            Next
            app.Run(Sub() d.TextEdit2.Text = "secret")
            app.Click(d.SimpleButton2)
            app.WaitUntil(Function() tl.Nodes.Count = 2)

            ' Edit: the dialog is filled from the row, and the edited row takes its place.
            app.Run(Sub() tl.Selection.Add(tl.Nodes(0)))
            app.Click(app.Main.BarButtonItem43)
            Dim e = app.WaitFor(Of AddAccount)()
            Assert.Equal("test@example.org|secret|127.0.0.1|143|False|True|True|" & folders, app.Run(Function() String.Join("|", e.LookUpEdit1.Text, e.TextEdit2.Text, e.TextEdit3.Text, e.SpinEdit1.Value, e.CheckEdit1.Checked, e.CheckEdit4.Checked, e.ToggleSwitch1.IsOn, String.Join(",", e.CheckedListBoxControl1.CheckedItems.Cast(Of Object)))))
            app.Run(Sub() e.TextEdit3.Text = "localhost")
            app.Click(e.SimpleButton2)
            ' The row count stays 2 and row 0 shows the new host, so the edit replaced the row in
            ' place instead of adding one.
            app.WaitUntil(Function() Not e.Visible AndAlso tl.Nodes.Count = 2 AndAlso CStr(tl.Nodes(0).GetValue("Popserver")) = "localhost")
            Assert.Equal("test@example.org|localhost|143|False|True|IMAP|" & folders & "|Plain|||secret", Row(app, 0))
            Assert.Equal("x@hosted.test|127.0.0.1|143|False|True|IMAP|All Folders|Plain|||secret", Row(app, 1))
        End Using
    End Sub

    <Fact>
    Public Sub OAuthAccount_StoredListedEditedAndStoresListEachAuthType()
        Using app As New AppDriver
            Dim tl = app.Main.TreeList2
            ' With nothing selected yet, the edit item only shows this message.
            Assert.Equal("Select the account to edit in the Account List(s) tab.", Press(app, app.Main.BarButtonItem43))
            app.Click(app.Main.BarButtonItem41)
            Dim d = app.WaitFor(Of AddAccount)()
            ' A user name with no domain is stored and listed too.
            Fill(app, d, "p")
            app.Click(d.SimpleButton2)
            app.WaitUntil(Function() Not d.Modal)
            app.Click(app.Main.BarButtonItem42)
            Dim o = app.WaitFor(Of AddOAuthAccount)()
            app.Run(Sub()
                        o.TextEdit1.Text = "o@example.org"
                        o.TextEdit2.Text = "127.0.0.1"
                        o.SpinEdit1.Value = 143
                        o.CheckEdit1.Checked = True
                    End Sub)
            ' Without a token in MemoEdit1, the OAuth dialog stays open and no second row appears.
            app.Click(o.SimpleButton2)
            Assert.True(app.Run(Function() o.Visible AndAlso tl.Nodes.Count = 1))
            app.Run(Sub() o.MemoEdit1.Text = "tok.en")
            app.Click(o.SimpleButton2)
            app.WaitUntil(Function() tl.Nodes.Count = 2)
            Assert.Equal("o@example.org|127.0.0.1|143|True|False|IMAP|All Folders|OAuth|||tok.en", Row(app, 1))

            ' Each store offers only its own auth type; Add Selected lists the row as the dialogs did.
            For Each item In {app.Main.BarButtonItem2, app.Main.BarButtonItem44}
                app.Click(item)
                Dim s = app.WaitFor(Of AccountStore)()
                Assert.Equal(1, app.Run(Function() s.CheckedListBoxControl1.Items.Count))
                app.Run(Sub() s.CheckedListBoxControl1.SetItemChecked(0, True))
                app.Click(s.SimpleButton2)
                app.WaitUntil(Function() Not s.Modal)
            Next
            Assert.Equal(4, app.Run(Function() tl.Nodes.Count))
            Assert.Equal(Row(app, 0), Row(app, 2))
            Assert.Equal(Row(app, 1), Row(app, 3))

            app.Run(Sub() tl.Selection.Add(tl.Nodes(1)))
            app.Click(app.Main.BarButtonItem43)
            Dim e = app.WaitFor(Of AddOAuthAccount)()
            Assert.Equal("o@example.org|127.0.0.1|143|True|False|tok.en", app.Run(Function() String.Join("|", e.TextEdit1.Text, e.TextEdit2.Text, e.SpinEdit1.Value, e.CheckEdit1.Checked, e.CheckEdit2.Checked, e.MemoEdit1.Text)))
            app.Run(Sub() e.SpinEdit1.Value = 993)
            app.Click(e.SimpleButton2)
            ' Only port 993 changes in row 1. The plain row and its copy must still match.
            app.WaitUntil(Function() tl.Nodes.Count = 4 AndAlso CInt(tl.Nodes(1).GetValue("Port")) = 993)
            Assert.Equal("o@example.org|127.0.0.1|993|True|False|IMAP|All Folders|OAuth|||tok.en", Row(app, 1))
            Assert.Equal(Row(app, 0), Row(app, 2))
        End Using
    End Sub

    <Fact>
    Public Sub ImportAccounts_ListsGoodLinesAndReportsBadOnes()
        Dim file = Path.Combine(Path.GetTempPath(), "accounts-import.txt")
        IO.File.WriteAllLines(file, {"a@example.org,pw1,127.0.0.1,110,False,False", "b@example.org,pw2,127.0.0.1", "bad,pw,127.0.0.1,143,False,False", "c@example.org,pw3,127.0.0.1,x,False,False", "", "d@example.org,pw4,localhost,993,True,False"})
        Using app As New AppDriver
            app.Click(app.Main.BarButtonItem14)
            Dim d = app.WaitFor(Of ImportAccounts)()
            app.Click(d.SimpleButton1)
            app.ChoosePath(file)
            ' ChoosePath answers the file dialog opened by SimpleButton1, and the import may only
            ' start once the path shows in TextEdit1.
            app.WaitUntil(Function() d.TextEdit1.Text = file)
            app.Click(d.SimpleButton2)
            ' The memo ends with the count line only when the import is done.
            app.WaitUntil(Function() d.MemoEdit1.Text.EndsWith("imported."))
            Assert.Equal({"Line 2 skipped: b@example.org,pw2,127.0.0.1", "Line 3 skipped: bad,pw,127.0.0.1,143,False,False", "Line 4 skipped: c@example.org,pw3,127.0.0.1,x,False,False", "2 account(s) imported."},
                         app.Run(Function() d.MemoEdit1.Text.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)))
            Assert.Equal(2, app.Run(Function() app.Main.TreeList2.Nodes.Count))
            Assert.Equal("a@example.org|127.0.0.1|110|False|False|POP|All Folders|Plain|||pw1", Row(app, 0))
            Assert.Equal("d@example.org|localhost|993|True|False|IMAP|All Folders|Plain|||pw4", Row(app, 1))
            Assert.NotEqual("pw1", app.Run(Function() app.Main.TreeList2.Nodes(0).GetValue("Password")))
            app.Run(Sub() d.Close())
        End Using
    End Sub

    ''' <summary>
    ''' The DNS setting must be in place before GetEmailProviderFrom_MX is created. hosted.test
    ''' should resolve to example.org through its MX host, and nomx.test should fall back to
    ''' "others".
    ''' </summary>
    <Fact>
    Public Sub Rules_AccountTypeProviderDomainAndEncryption()
        Dim acctype As New CheckAccountType
        Assert.Equal({"POP", "POP", "IMAP", "IMAP"}, {110, 995, 143, 993}.Select(Function(p) acctype.returnacctype(p)))
        Global.ExtractAnyMailUltimate.My.Settings.Default.DnsServer = "127.0.0.1:5353"
        Dim mx As New GetEmailProviderFrom_MX
        Assert.Equal({"example.org", "example.org", "others"}, {"a@example.org", "b@hosted.test", "c@nomx.test"}.Select(Function(m) mx.returnproviderdomain(m)))
        ' Non-ASCII text must round-trip, so encryption and decryption have to agree on the text
        ' encoding.
        Dim secret = EncryptionClass.Encrypt("pässwörd", "key")
        Assert.NotEqual("pässwörd", secret)
        Assert.Equal("pässwörd", EncryptionClass.Decrypt(secret, "key"))
    End Sub
End Class
