' Runs the main window's ribbon commands and two background jobs. The first job removes TreeList1
' rows whose EmailID repeats an earlier row. The second goes through the accounts in TreeList2 one
' at a time: it builds an account record from each row, runs an IMAP or POP extraction module on a
' worker thread, and sends that module's notices, progress and result batches back to the UI. Each
' completion handler starts the worker again for the next row index current1, until the list runs
' out or is cancelled; Checkendings then restores the ribbon. disableall and enableall bracket
' every long job, and the window also handles exports, a startup license check and saving the
' skin.
Imports System.ComponentModel
Imports System.IO
Imports System.Threading
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList.Nodes

Partial Public Class Form1
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below attach to whichever instance is assigned;
    ''' BackgroundWorker2_DoWork replaces the instance for every account, and the Cancel Task button
    ''' flags whichever one is not Nothing.
    ''' </summary>
    Private WithEvents imapmodule1 As GetEmailFromAccount
    Private WithEvents popmodule1 As GetEmailFromAccountPop
    Private WithEvents extractfromexcelcls As ExtractFromExcelAsync
    ''' <summary>
    ''' Set from the CollectParameters dialog when an extraction starts, then copied into each
    ''' module before it runs.
    ''' </summary>
    Dim attachdir As String = ""

    Public Sub New()
        InitializeComponent()
        ' The skin name is read from the ApplicationSkinName setting, which Form1_Closing saves
        ' from the active palette, so the palette chosen in one session returns in the next.
        DevExpress.LookAndFeel.UserLookAndFeel.Default.SetSkinStyle("WXI", My.Settings.Default.Item("ApplicationSkinName").ToString())
    End Sub

    Private Sub BarButtonItem7_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem7.ItemClick
        ' The clipboard operations act on the tab that is selected, passed by index.
        GeneralToolbarOperation.copy(XtraTabControl1.SelectedTabPageIndex)
    End Sub

    Private Sub BarButtonItem6_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        GeneralToolbarOperation.cut(XtraTabControl1.SelectedTabPageIndex)
    End Sub

    Private Sub BarButtonItem4_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        GeneralToolbarOperation.delete(XtraTabControl1.SelectedTabPageIndex)
        ' The count always reflects TreeList1's top-level nodes, whichever tab the delete acted
        ' on.
        StatusDesc.Caption = "Total: " & TreeList1.Nodes.Count
    End Sub

    Private Sub BarButtonItem5_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        GeneralToolbarOperation.deleteall(XtraTabControl1.SelectedTabPageIndex)
        StatusDesc.Caption = "Total: " & TreeList1.Nodes.Count
    End Sub

    Private Sub BarButtonItem13_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem13.ItemClick
        Process.Start("https://www.vendor.example/purchase/")
    End Sub

    Private Sub BarButtonItem12_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem12.ItemClick
        Register.ShowDialog(Me)
    End Sub

    Private Sub BarButtonItem11_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem11.ItemClick
        FrmSettings.ShowDialog(Me)
    End Sub

    Private Sub BarButtonItem2_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        AccountStore.ShowDialog(Me)
    End Sub

    Private Sub BarButtonItem14_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem14.ItemClick
        ImportAccounts.ShowDialog(Me)
    End Sub

    Private Sub BarButtonItem3_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Performremoveduplicatesperprocess()
    End Sub
    ''' <summary>
    ''' Takes a snapshot of EmailID values in node order on the UI thread. The worker returns
    ''' positions within this snapshot, so the rows must stay in the same order until the completion
    ''' handler removes the duplicates.
    ''' </summary>
    Public Sub Performremoveduplicatesperprocess()
        Dim emailids As ArrayList = New ArrayList
        For Each n As DevExpress.XtraTreeList.Nodes.TreeListNode In TreeList1.Nodes
            emailids.Add(TreeList1.GetRowCellValue(n, "EmailID"))
        Next
        StatusDesc.Caption = "Killing Duplicates..."
        disableall()
        BackgroundWorker1.RunWorkerAsync(emailids)
    End Sub

    ''' <summary>
    ''' Finds the position of every value already seen earlier in the list, keeping the first
    ''' occurrence. Example: a,b,a,c,b gives positions 2 and 4, so the result is ",2,4". No
    ''' duplicates gives an empty string.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)
        ' This only marks the result as cancelled; the loop below still runs.
        If worker.CancellationPending = True Then e.Cancel = True
        Dim receivedItems As ArrayList = CType(e.Argument, ArrayList)
        Dim val As Integer
        Dim items As String = ""
        Dim fnewItems As HashSet(Of String) = New HashSet(Of String)

        For val = 0 To receivedItems.Count - 1
            ' On cancellation, jumping val to the last index makes this pass the final one. It
            ' tests the last item instead of the current one, then the loop ends, and the
            ' duplicates found so far are still returned.
            If worker.CancellationPending Then
                val = receivedItems.Count - 1
            End If
            ' HashSet.Add returns False for a value already present, which is how a repeat is
            ' detected; CStr of an empty cell yields Nothing, so every empty cell after the first
            ' also counts as a duplicate.
            If fnewItems.Add(CStr(receivedItems(val))) = False Then
                items += "," & val
            End If
            ' The percentage is worked out in floating point and then rounded. With 3 items: 33.3
            ' gives 33, 66.7 gives 67, and the last gives 100. An empty list never enters the
            ' loop, so the division never runs.
            worker.ReportProgress(CInt(100 / receivedItems.Count * (val + 1)))
        Next
        e.Result = items
        receivedItems.Clear()
        receivedItems = Nothing

    End Sub

    Private Sub BackgroundWorker1_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        BarEditItem1.EditValue = e.ProgressPercentage
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' Runs on the UI thread that started the worker, so the tree can be edited directly here.
        Dim res As String = CStr(e.Result)
        Dim items As String()
        Dim counter As Integer = 0
        If Not res Is Nothing AndAlso Not String.IsNullOrEmpty(res) Then
            ' Drops the leading comma that every entry carries, so ",2,4" becomes "2,4".
            res = res.Substring(1)
            items = Microsoft.VisualBasic.Split(res, ",")
            For Each bitem As String In items
                ' Positions are in ascending order, and each removal moves later rows up by one,
                ' so counter is subtracted. For "2,4": remove row 2, then row 4-1=3, which is the
                ' original fourth row.
                TreeList1.Nodes.RemoveAt(CInt(Val(bitem) - counter))
                counter += 1
                ' Every 100 removals the thread pauses for two seconds; since this handler runs on
                ' the UI thread, the window does not respond during the pause.
                If counter Mod 100 = 0 Then
                    Thread.Sleep(2000)
                End If
            Next
        End If
        enableall()
        StatusDesc.Caption = "Status: Idle"
        StatusDesc.Caption = "Total: " & TreeList1.Nodes.Count
    End Sub

    ''' <summary>
    ''' Starts extraction with the first account row. current1 tracks the row being processed and is
    ''' read by the progress and completion handlers, and completed1 stays False until the last
    ''' account finishes or the run is cancelled.
    ''' </summary>
    Private Sub BarButtonItem10_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem10.ItemClick
        If TreeList2.Nodes.Count > 0 Then
            ' Only an OK from the parameters dialog starts a run; any other result leaves every
            ' setting unchanged.
            If CollectParameters.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            processemailbody = CollectParameters.CheckEdit1.Checked
            processattachment = CollectParameters.CheckEdit2.Checked
            donotmarkasread = CollectParameters.CheckEdit3.Checked
            attachdir = CollectParameters.TextEdit1.Text
            totaltobedone = TreeList2.Nodes.Count * 100
            progressdone = 0
            current1 = 0
            current2 = 1
            current3 = 2
            oldvalue1 = 0
            completed1 = False
            Dim node As DevExpress.XtraTreeList.Nodes.TreeListNode = TreeList2.Nodes(0)
            ' The account record is built here on the UI thread because returnmaildetail reads
            ' TreeList2 cells; the worker receives only the finished record.
            Dim mailaccount As TypeClass.EmailIDToExtraction = returnmaildetail(node)
            BackgroundWorker2.RunWorkerAsync(mailaccount)
            Me.disableall()
            StatusDesc.Caption = "Task running..."
        Else
            Dim result = MsgBox("There is no account to extract. Do you want to add new account?", MsgBoxStyle.YesNo)
            If result = vbYes Then
                AddAccount.ShowDialog(Me)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Restores the four regular ribbon pages and hides RibbonPage5, the opposite of disableall.
    ''' </summary>
    Sub enableall()
        ribbonPage1.Visible = True
        RibbonPage2.Visible = True
        RibbonPage3.Visible = True
        RibbonPage4.Visible = True
        RibbonPage5.Visible = False
        ribbonControl1.SelectedPage = ribbonPage1
    End Sub

    ''' <summary>
    ''' Hides the regular pages while a job runs, leaving RibbonPage5 visible and selected.
    ''' </summary>
    Sub disableall()
        ribbonPage1.Visible = False
        RibbonPage2.Visible = False
        RibbonPage3.Visible = False
        RibbonPage4.Visible = False
        RibbonPage5.Visible = True
        ribbonControl1.SelectedPage = RibbonPage5
    End Sub
    ''' <summary>
    ''' Turns one TreeList2 row into the record the extraction modules use. Custom2 holds the auth
    ''' type. For "OAuth" the Password cell is used as stored; any other type has it decrypted
    ''' first. Custom3's comma-separated folder list becomes pipe-separated, so "INBOX,Sent" becomes
    ''' "INBOX|Sent". The EnableSSL and EnableTLS cells must hold text that CBool accepts, such as
    ''' True or False, or the conversion throws.
    ''' </summary>
    Public Function returnmaildetail(ByVal node As DevExpress.XtraTreeList.Nodes.TreeListNode) As TypeClass.EmailIDToExtraction
        Dim authtype As String = node.GetValue(TreeList2.Columns("Custom2")).ToString
        Dim password As String
        If authtype = "OAuth" Then
            password = node.GetValue("Password").ToString
        Else
            password = EncryptionClass.Decrypt(node.GetValue("Password").ToString, "ENCRYPTION_KEY_PLACEHOLDER")
        End If
        Dim emailid As String = node.GetValue(TreeList2.Columns("EmailID")).ToString
        Dim popserver As String = node.GetValue(TreeList2.Columns("Popserver")).ToString
        Dim port As String = node.GetValue(TreeList2.Columns("Port")).ToString
        Dim issl As Boolean = CBool(node.GetValue(TreeList2.Columns("EnableSSL")).ToString)
        Dim istls As Boolean = CBool(node.GetValue(TreeList2.Columns("EnableTLS")).ToString)
        Dim accounttype As String = node.GetValue(TreeList2.Columns("Type")).ToString
        Dim folders As String = node.GetValue(TreeList2.Columns("Custom3")).ToString.Replace(",", "|")
        Dim subjectlookup As String = node.GetValue(TreeList2.Columns("SubjectFilter")).ToString
        Dim bodylookup As String = node.GetValue(TreeList2.Columns("BodyFilter")).ToString
        Dim mailaccount As TypeClass.EmailIDToExtraction
        mailaccount.AccountName = emailid
        mailaccount.POPServer = popserver
        mailaccount.Port = port
        mailaccount.Password = password
        mailaccount.EnableSSL = issl
        mailaccount.EnableTLS = istls
        mailaccount.AccountType = accounttype
        mailaccount.Folders = folders
        mailaccount.AuthType = authtype
        mailaccount.SubjectFilter = subjectlookup
        mailaccount.BodyFilter = bodylookup
        Return mailaccount
    End Function

    ''' <summary>
    ''' Runs on a thread-pool thread. AccountType "IMAP" selects the IMAP module, and any other
    ''' value goes to POP. Getemailbundle blocks until the account is done, and the module's events
    ''' fire meanwhile, so their handlers forward data through ReportProgress or Invoke. Only the
    ''' IMAP module is given the do-not-mark-as-read option.
    ''' </summary>
    Private Sub BackgroundWorker2_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        Dim mailaccount As TypeClass.EmailIDToExtraction = e.Argument
        If mailaccount.AccountType = "IMAP" Then
            imapmodule1 = New GetEmailFromAccount(mailaccount)
            imapmodule1.Getemailbody = processemailbody
            imapmodule1.Saveattachment = processattachment
            imapmodule1.Attachdir = attachdir
            imapmodule1.DoNotMarkMessage = donotmarkasread
            imapmodule1.Getemailbundle()
            ' On failure the module's error details become the result; RunWorkerCompleted reads
            ' the result only when the run was not cancelled, so setting e.Cancel here is what
            ' lets a Cancel Task stop the chain of accounts.
            If imapmodule1.Issuccess = False Then
                e.Result = imapmodule1.Errordetails
                e.Cancel = BackgroundWorker2.CancellationPending
                Return
            End If
        Else
            popmodule1 = New GetEmailFromAccountPop(mailaccount)
            popmodule1.Getemailbody = processemailbody
            popmodule1.Saveattachment = processattachment
            popmodule1.Attachdir = attachdir
            popmodule1.Getemailbundle()
            If popmodule1.Issuccess = False Then
                e.Result = popmodule1.Errordetails
                e.Cancel = BackgroundWorker2.CancellationPending
                Return
            End If
        End If
        ' Cancel Task cancels the worker too, so that no further account is started.
        e.Cancel = BackgroundWorker2.CancellationPending
        e.Result = "Successfully Completed"
    End Sub
    ''' <summary>
    ''' Notices carry no percentage; because their text matches none of the three tags in
    ''' BackgroundWorker2_ProgressChanged, they end up in the log memo.
    ''' </summary>
    Private Sub imapmodule1_sendnotice(noticedetails As String) Handles imapmodule1.Sendnotice
        BackgroundWorker2.ReportProgress(0, noticedetails)
    End Sub
    ''' <summary>
    ''' The progress text must be numeric for CInt. The UserState tag chooses where the number goes:
    ''' "Count completed." puts it in the account's Count cell, "Progress1" sends it to the ribbon
    ''' progress bar, and "Progress2" puts it in the account's Done cell.
    ''' </summary>
    Private Sub imapmodule1_sendprogress(progress As String, totalcon As Boolean, actprog As Boolean) Handles imapmodule1.Sendprogress
        If totalcon = True Then
            BackgroundWorker2.ReportProgress(CInt(progress), "Count completed.")
        Else
            If actprog = False Then
                BackgroundWorker2.ReportProgress(CInt(progress), "Progress1")
            Else
                BackgroundWorker2.ReportProgress(CInt(progress), "Progress2")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Invoke is synchronous, so the module waits until the UI thread has merged the batch into
    ''' TreeList1 before it continues.
    ''' </summary>
    Private Sub imapmodule1_Sendresult(batch As TypeClass.emaildata) Handles imapmodule1.Sendresult
        Me.Invoke(New UpdateProgressDelegate(AddressOf Addemailfromimap), batch)
    End Sub
    Private Sub popmodule1_sendnotice(noticedetails As String) Handles popmodule1.Sendnotice
        BackgroundWorker2.ReportProgress(0, noticedetails)
    End Sub
    Private Sub popmodule1_sendprogress(progress As String, totalcon As Boolean, actprog As Boolean) Handles popmodule1.Sendprogress
        If totalcon = True Then
            BackgroundWorker2.ReportProgress(CInt(progress), "Count completed.")
        Else
            If actprog = False Then
                BackgroundWorker2.ReportProgress(CInt(progress), "Progress1")
            Else
                BackgroundWorker2.ReportProgress(CInt(progress), "Progress2")
            End If
        End If
    End Sub
    ''' <summary>
    ''' POP batches use the same merge routine as IMAP, including the filter columns.
    ''' </summary>
    Private Sub popmodule1_Sendresult(batch As TypeClass.emaildata) Handles popmodule1.Sendresult
        Me.Invoke(New UpdateProgressDelegate(AddressOf Addemailfromimap), batch)
    End Sub
    ''' <summary>
    ''' Runs on the UI thread. For "Count completed." the ProgressPercentage field carries a message
    ''' count, not a percentage, and is stored against the account at current1.
    ''' </summary>
    Private Sub BackgroundWorker2_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles BackgroundWorker2.ProgressChanged
        Dim action As String = e.UserState.ToString
        Select Case action
            Case "Count completed."
                Dim cont As String = e.ProgressPercentage
                SyncLock TreeList2
                    Dim selnode As DevExpress.XtraTreeList.Nodes.TreeListNode = TreeList2.Nodes(current1)
                    TreeList2.SetRowCellValue(selnode, "Count", cont)
                End SyncLock
            Case "Progress1"
                SyncLock BarEditItem1
                    BarEditItem1.EditValue = e.ProgressPercentage
                End SyncLock
            Case "Progress2"
                SyncLock TreeList2
                    Dim selnode As DevExpress.XtraTreeList.Nodes.TreeListNode = TreeList2.Nodes(current1)
                    ' Stores text such as "45%" in the Done cell of the current account.
                    TreeList2.SetRowCellValue(selnode, "Done", e.ProgressPercentage & "%")
                End SyncLock
            Case Else
                MemoEdit1.AppendLine(e.UserState.ToString)
                MemoEdit1.Select(MemoEdit1.Text.Length, 0)
                MemoEdit1.ScrollToCaret()
        End Select
    End Sub
    ''' <summary>
    ''' Appends each email as a root node (parent Nothing) unless a row with the same EmailID
    ''' already exists. The lists in s are parallel, index i of each forming one row, and every list
    ''' must be at least as long as emailid. BeginUpdate and EndUpdate group the redraws into one.
    ''' </summary>
    Sub Addemail(ByVal s As TypeClass.emaildata)
        SyncLock TreeList1
            TreeList1.BeginUpdate()
            Dim item As DevExpress.XtraTreeList.Nodes.TreeListNode = Nothing
            For i As Integer = 0 To s.emailid.Count - 1
                Dim findnamenode As DevExpress.XtraTreeList.Nodes.TreeListNode = TreeList1.FindNodeByFieldValue("EmailID", s.emailid(i).ToString)
                If findnamenode Is Nothing Then
                    TreeList1.AppendNode(New Object() {s.emailid(i).ToString, s.emailname(i).ToString, s.subject(i).ToString, s.emailaccount(i).ToString, s.mailboxname(i).ToString, s.emaildatetime(i).ToString}, item)
                End If
            Next
            TreeList1.EndUpdate()
        End SyncLock

    End Sub
    ''' <summary>
    ''' Same merge as Addemail plus the filter columns. A body filter of "N/A" leaves the eighth
    ''' column empty by passing only seven values; otherwise both the subject and body filter values
    ''' are written.
    ''' </summary>
    Sub Addemailfromimap(ByVal s As TypeClass.emaildata)
        SyncLock TreeList1
            TreeList1.BeginUpdate()
            Dim item As DevExpress.XtraTreeList.Nodes.TreeListNode = Nothing
            For i As Integer = 0 To s.emailid.Count - 1
                Dim findnamenode As DevExpress.XtraTreeList.Nodes.TreeListNode = TreeList1.FindNodeByFieldValue("EmailID", s.emailid(i).ToString)
                If findnamenode Is Nothing Then
                    If s.bodyfilter(i) = "N/A" Then
                        TreeList1.AppendNode(New Object() {s.emailid(i).ToString, s.emailname(i).ToString, s.subject(i).ToString, s.emailaccount(i).ToString, s.mailboxname(i).ToString, s.emaildatetime(i).ToString, s.subjectfilter(i)}, item)
                    Else
                        TreeList1.AppendNode(New Object() {s.emailid(i).ToString, s.emailname(i).ToString, s.subject(i).ToString, s.emailaccount(i).ToString, s.mailboxname(i).ToString, s.emaildatetime(i).ToString, s.subjectfilter(i), s.bodyfilter(i)}, item)
                    End If
                End If
            Next
            TreeList1.EndUpdate()
        End SyncLock
    End Sub

    ''' <summary>
    ''' Appends every entry without looking for an existing EmailID, so the caller decides whether
    ''' duplicates are acceptable.
    ''' </summary>
    Sub AddemailWithoutChecking(ByVal s As TypeClass.emaildata)
        SyncLock TreeList1
            TreeList1.BeginUpdate()
            Dim item As DevExpress.XtraTreeList.Nodes.TreeListNode = Nothing
            For i As Integer = 0 To s.emailid.Count - 1
                TreeList1.AppendNode(New Object() {s.emailid(i).ToString, s.emailname(i).ToString, s.subject(i).ToString, s.emailaccount(i).ToString, s.mailboxname(i).ToString, s.emaildatetime(i).ToString}, item)
            Next
            TreeList1.EndUpdate()
        End SyncLock
    End Sub

    ''' <summary>
    ''' Chains the accounts. If the run was not cancelled, the result for row current1 is logged,
    ''' and if another row exists the worker is restarted with it; this works because the worker is
    ''' no longer busy when this event fires. With 3 accounts, current1 goes 0, 1, 2, and at 2 the
    ''' test 3 &gt; 3 fails, so the run completes.
    ''' </summary>
    Private Sub BackgroundWorker2_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        If e.Cancelled = True Then
            completed1 = True
            Checkendings("Cancelled. ")
        Else
            Dim selnode As DevExpress.XtraTreeList.Nodes.TreeListNode = TreeList2.Nodes(current1)
            Select Case e.Result.ToString
                Case "Successfully Completed"
                    MemoEdit1.AppendLine("Successful-" & TreeList2.GetRowCellValue(selnode, "EmailID").ToString)
                Case Else
                    MemoEdit1.AppendLine("Error-" & TreeList2.GetRowCellValue(selnode, "EmailID").ToString)
            End Select
            If TreeList2.Nodes.Count > current1 + 1 Then
                current1 += 1
                oldvalue1 = 0
                Dim mailaccount As TypeClass.EmailIDToExtraction = returnmaildetail(TreeList2.Nodes(current1))
                MemoEdit1.AppendLine("Extraction started for: " & TreeList2.GetRowCellValue(TreeList2.Nodes(current1), "EmailID").ToString)
                BackgroundWorker2.RunWorkerAsync(mailaccount)
            Else
                completed1 = True
                Checkendings("Completed. ")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Both completion paths set completed1 before calling, so this is where the UI returns to
    ''' idle. AllNodesCount counts nodes at every level, not just top-level ones.
    ''' </summary>
    Sub Checkendings(ByVal res As String)
        If completed1 Then
            StatusDesc.Caption = "Idle " & " Total: " & TreeList1.AllNodesCount
            MsgBox("The task has been " & res & Me.TreeList1.AllNodesCount & " Email ID(s) found.")
            enableall()
            MemoEdit1.AppendLine("All tasks processed.")
            ribbonControl1.SelectedPage = ribbonPage1
        End If
    End Sub
    ''' <summary>
    ''' Disabling the timer first makes this a one-shot check. The first launch only clears the
    ''' FirstS flag. Later launches show FreeVersion when no license is present, and otherwise check
    ''' the stored keys online. If the check fails after the server answered, the license is marked
    ''' in settings; if the server could not be reached, the application exits.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Timer2.Enabled = False
        Dim appsettings As My.Settings = New My.Settings
        If appsettings.FirstS = True Then
            appsettings.FirstS = False
            appsettings.Save()
        Else
            ' verify that the license is valid
            If Not CheckLicense.Checklicense Then
                FreeVersion.ShowDialog(Me)
            Else
                If Not CheckLicense.checklicensevalidity(appsettings.lickey, appsettings.mainllkey) Then
                    If CheckLicense.httpsuccess = True Then
                        appsettings.FullVersion = "Forged License"
                        appsettings.Save()
                        Return
                    End If
                    MsgBox("Extract Any Mail Ultimate has failed to connect to the internet. Please restart the software and try again. Please contact our support team if you face the same problem again.")
                    Application.Exit()
                End If
            End If
        End If
    End Sub

    Private Sub BarButtonItem17_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem17.ItemClick
        Process.Start("https://www.vendor.example/extract-any-mail-ultimate/")
    End Sub

    Private Sub BarButtonItem18_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem18.ItemClick
        AboutBox.ShowDialog(Me)
    End Sub

    Private Sub BarButtonItem16_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem16.ItemClick
        Process.Start("https://www.vendor.example/extract-any-mail-ultimate/")
    End Sub

    Private Sub BarButtonItem15_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem15.ItemClick
        Process.Start("https://www.vendor.example/support/")
    End Sub

    ''' <summary>
    ''' Three separate cancellation paths are used because each job watches a different signal: the
    ''' module flag, the worker's pending flag, and the token source when one exists.
    ''' </summary>
    Private Sub BarButtonItem19_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem19.ItemClick
        ' IMAP and POP tasks stop when the modules read Cancelcurrenttask; cancelling BackgroundWorker2
        ' keeps the next account from being started.
        If BackgroundWorker2.IsBusy Then
            BackgroundWorker2.CancelAsync()
            If Not imapmodule1 Is Nothing Then
                imapmodule1.Cancelcurrenttask = True
            End If
            If popmodule1 IsNot Nothing Then
                popmodule1.Cancelcurrenttask = True
            End If

        End If

        If BackgroundWorker1.IsBusy Then
            BackgroundWorker1.CancelAsync()
        End If

        If Not (cancellationTokenSource Is Nothing) Then
            cancellationTokenSource.Cancel()
        End If
        StatusDesc.Caption = "Cancelling task..."
    End Sub

    Private Sub Form1_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' Saves the active palette name so the constructor can reapply it on the next launch.
        My.Settings.Default.Item("ApplicationSkinName") = DevExpress.LookAndFeel.UserLookAndFeel.Default.ActiveSvgPaletteName
        My.Settings.Default.Save()
    End Sub

    Private Sub BarButtonItem20_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem20.ItemClick
        MemoEdit1.Clear()
        XtraMessageBox.Show("All logs has been cleared.")
    End Sub
    ''' <summary>
    ''' Exports TreeList1 only when a license check passes; otherwise it opens the registration
    ''' dialog. The format comes from the last three characters of the chosen path, so ".xlsx"
    ''' matches "lsx". An empty tree returns without showing a dialog, and any exception is shown as
    ''' a message.
    ''' </summary>
    Sub export(ByVal filter As String)
        If CheckLicense.Checklicense Then
            Try
                If TreeList1.AllNodesCount > 0 Then
                    XtraSaveFileDialog1.Filter = filter
                    XtraSaveFileDialog1.FileName = ""
                    Dim result As DialogResult = XtraSaveFileDialog1.ShowDialog(Me)
                    If result = DialogResult.Cancel Then
                        Return
                    Else
                        Dim path As String = XtraSaveFileDialog1.FileName
                        Dim extension As String = path.Substring(path.Length - 3)
                        Select Case extension
                            Case "txt"
                                ' For text export, columns 1 to 7 are hidden so only the first
                                ' column, which holds the EmailID values, is written; they are
                                ' then shown again in reverse order.
                                TreeList1.Columns(1).Visible = False
                                TreeList1.Columns(2).Visible = False
                                TreeList1.Columns(3).Visible = False
                                TreeList1.Columns(4).Visible = False
                                TreeList1.Columns(5).Visible = False
                                TreeList1.Columns(6).Visible = False
                                TreeList1.Columns(7).Visible = False
                                TreeList1.ExportToText(path)
                                TreeList1.Columns(7).Visible = True
                                TreeList1.Columns(6).Visible = True
                                TreeList1.Columns(5).Visible = True
                                TreeList1.Columns(4).Visible = True
                                TreeList1.Columns(3).Visible = True
                                TreeList1.Columns(2).Visible = True
                                TreeList1.Columns(1).Visible = True
                            Case "csv"
                                TreeList1.ExportToCsv(path)
                            Case "xls"
                                TreeList1.ExportToXls(path)
                            Case "lsx"
                                TreeList1.ExportToXlsx(path)
                        End Select
                        XtraMessageBox.Show("Export successful.")
                        ' Opens the exported file with the program associated with its extension.
                        Process.Start(path)
                    End If
                End If
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message)
            End Try
        Else
            Register.ShowDialog(Me)
        End If
    End Sub

    Private Sub BarButtonItem28_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem28.ItemClick
        ' These four buttons always act on tab 0, whichever tab is selected.
        GeneralToolbarOperation.delete(0)
    End Sub

    Private Sub BarButtonItem29_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem29.ItemClick
        GeneralToolbarOperation.deleteall(0)
    End Sub

    Private Sub BarButtonItem30_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem30.ItemClick
        GeneralToolbarOperation.cut(0)
    End Sub

    Private Sub BarButtonItem31_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem31.ItemClick
        GeneralToolbarOperation.copy(0)
    End Sub

    Dim current2 As Integer = 1
    Dim current3 As Integer = 2
End Class
