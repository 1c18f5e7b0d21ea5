' The form takes a mail account's address, password, server, port and SSL/TLS flags, and lets the
' user probe the server before saving. SimpleButton3 fills the server fields from Table1 rows
' keyed by the address's domain, then falls back to the domain returned by
' GetEmailProviderFrom_MX. SimpleButton4 tests a login and SimpleButton5 loads the folder list,
' both through CheckLogin. SimpleButton2 encrypts the password, stores a new 'Plain' row when none
' exists for that name, and appends a node to Form1.TreeList2 that uses the same column order in
' both branches.
Imports System.Data.OleDb
Imports DevExpress.XtraTreeList.Nodes

Public Class AddAccount
    ''' <summary>
    ''' Shared by the form but used here only by SimpleButton3 to check the address before it is
    ''' split at "@".
    ''' </summary>
    Dim validateacc As New ValidateAccount
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Me.Close()
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        If DxValidationProvider1.Validate() = False Then
            Exit Sub
        End If

        ' Both the Table1 row and the tree node receive this encrypted value rather than the text
        ' typed in TextEdit2.
        Dim encpass As String = EncryptionClass.Encrypt(TextEdit2.Text, "ENCRYPTION_KEY_PLACEHOLDER")
        ' "All Folders" is the default when the toggle is off or nothing is checked.
        Dim folderlist As String = "All Folders"


        If ToggleSwitch1.IsOn = True Then
            For Each item As Object In CheckedListBoxControl1.CheckedItems
                ' The first checked item replaces the default and later items are appended with
                ' commas, so checking Inbox then Sent gives "Inbox,Sent".
                If folderlist = "All Folders" Then
                    folderlist = item.Value
                Else
                    folderlist = folderlist & "," & item.Value
                End If

            Next
        End If


        Dim conn As OleDbConnection = New OleDbConnection(My.Settings.AccountStoreConnectionString)
        conn.Open()
        ' The count of existing 'Plain' rows with this AccName decides whether to insert, but the
        ' tree node is appended in both cases.
        Dim myquery = "SELECT COUNT(AccName) as AccountNumber FROM Table1 WHERE AccName=? AND Custom2='Plain'"
        Dim cmd As OleDbCommand = New OleDbCommand(myquery, conn)
        cmd.Parameters.AddWithValue("?", Me.LookUpEdit1.Text)
        Dim datacount As Integer = CInt(cmd.ExecuteScalar)
        Dim txtsearch As String = ""
        Dim txtexclude As String = ""
        ' The search and exclude texts go only into the tree node and are never written to Table1.
        If CheckEdit2.Checked = True Then
            txtsearch = TextEdit1.Text
            txtexclude = TextEdit4.Text
        End If

        If datacount > 0 Then
            Dim parentnode As TreeListNode = Nothing

            Dim checkacctype As New CheckAccountType
            Form1.TreeList2.AppendNode(New Object() {LookUpEdit1.Text, TextEdit3.Text, SpinEdit1.Value, encpass, CheckEdit1.Checked, CheckEdit4.Checked, "0", "0", checkacctype.returnacctype(CInt(SpinEdit1.Value)), folderlist, "Plain", txtsearch, txtexclude}, parentnode)

        Else
            ' OleDb binds "?" markers by position, so the five AddWithValue calls below must stay
            ' in the order AccName, AccPass, Popserver, Custom1, Custom3. Port and the two flags
            ' are concatenated into the text instead of bound.
            Dim myinsertquery As String = "INSERT INTO Table1 (AccName, AccPass, Popserver, Popport, EnableSSL, EnableTLS, Custom1, Custom2, Custom3) VALUES (?,?,?,'" & SpinEdit1.Value & "','" & CheckEdit1.Checked & "','" & CheckEdit4.Checked & "',?,'Plain',?)"
            Dim cmdinsert As OleDbCommand = New OleDbCommand(myinsertquery, conn)
            cmdinsert.Parameters.AddWithValue("?", LookUpEdit1.Text)
            cmdinsert.Parameters.AddWithValue("?", encpass)
            cmdinsert.Parameters.AddWithValue("?", TextEdit3.Text)
            cmdinsert.Parameters.AddWithValue("?", If(LookUpEdit1.Text.Contains("@"), LookUpEdit1.Text.Split("@"c)(1), ""))
            cmdinsert.Parameters.AddWithValue("?", folderlist)
            Dim recordsaffected As Integer = cmdinsert.ExecuteNonQuery()

            ' The node is appended only when the insert reports at least one row; otherwise the
            ' user sees an error and the form still closes.
            If recordsaffected > 0 Then
                Dim parentnode As TreeListNode = Nothing

                Dim checkacctype As New CheckAccountType
                Form1.TreeList2.AppendNode(New Object() {LookUpEdit1.Text, TextEdit3.Text, SpinEdit1.Value, encpass, CheckEdit1.Checked, CheckEdit4.Checked, "0", "0", checkacctype.returnacctype(CInt(SpinEdit1.Value)), folderlist, "Plain", txtsearch, txtexclude}, parentnode)
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("An error occured while entering the data into Account Store. Please contact support team to resolve the issue.", "Extract Any Mail Ultimate", MessageBoxButtons.OK)


            End If
        End If


        conn.Close()


        Me.Close()

    End Sub

    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        Try
            If validateacc.IsValidEmailAddress(LookUpEdit1.Text) Then


                ' The domain is lower-cased before it is matched against Custom1.
                Dim email As String() = LookUpEdit1.Text.Split("@"c)
                Dim domainname As String = LCase(email(1))

                Dim conn As OleDbConnection = New OleDbConnection(My.Settings.AccountStoreConnectionString)
                conn.Open()
                Dim myqry As String = "SELECT TOP 1 Popserver, Popport, EnableSSL, EnableTLS, Custom1 FROM Table1 WHERE Custom1=? AND Custom2='Plain'"
                Dim cmd As OleDbCommand = New OleDbCommand(myqry, conn)
                cmd.Parameters.AddWithValue("?", domainname)

                ' Only the first four selected columns are read into the form; Custom1 is selected
                ' but not used.
                Dim dr As OleDbDataReader = cmd.ExecuteReader(CommandBehavior.Default)

                If dr.HasRows Then
                    dr.Read()
                    Me.TextEdit3.Text = dr.Item(0).ToString
                    Me.SpinEdit1.Value = CInt(dr.Item(1))
                    Me.CheckEdit1.Checked = CBool(dr.Item(2))
                    Me.CheckEdit4.Checked = CBool(dr.Item(3))
                    DevExpress.XtraEditors.XtraMessageBox.Show("Settings loaded.", "Extract Any Mail Ultimate", MessageBoxButtons.OK)
                    Me.TextEdit2.Focus()
                    dr.Close()

                Else
                    ' The first reader is closed before a second command runs on the same
                    ' connection.
                    dr.Close()
                    Dim getprovider As New GetEmailProviderFrom_MX
                    ' The provider lookup receives the full address, not the lower-cased domain,
                    ' and its result replaces domainname.
                    domainname = getprovider.returnproviderdomain(Me.LookUpEdit1.Text)
                    ' For "others" only a message is shown, and the server, port and flag fields
                    ' keep their current values.
                    If domainname = "others" Then
                        DevExpress.XtraEditors.XtraMessageBox.Show("Settings for this domain is not available. Default settings will be loaded." & vbCrLf & "You can directly chat with us and get your email IMAP or POP settings.", "Extract Any Mail Ultimate", MessageBoxButtons.OK)
                    Else
                        Dim myqry2 As String = "SELECT TOP 1 Popserver, Popport, EnableSSL, EnableTLS, Custom1 FROM Table1 WHERE Custom1=? AND Custom2='Plain'"
                        Dim cmd2 As OleDbCommand = New OleDbCommand(myqry2, conn)
                        cmd2.Parameters.AddWithValue("?", domainname)

                        Dim dr2 As OleDbDataReader = cmd2.ExecuteReader(CommandBehavior.Default)

                        ' When the provider domain has no row either, the fields stay unchanged
                        ' and no message appears.
                        If dr2.HasRows Then
                            dr2.Read()
                            Me.TextEdit3.Text = dr2.Item(0).ToString
                            Me.SpinEdit1.Value = CInt(dr2.Item(1))
                            Me.CheckEdit1.Checked = CBool(dr2.Item(2))
                            Me.CheckEdit4.Checked = CBool(dr2.Item(3))
                            DevExpress.XtraEditors.XtraMessageBox.Show("Settings loaded.", "Extract Any Mail Ultimate", MessageBoxButtons.OK)
                            Me.TextEdit2.Focus()
                        End If
                        dr2.Close()

                    End If

                End If
                conn.Close()
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("You must enter a valid account email.", "Extract Any Mail Ultimate", MessageBoxButtons.OK)
            End If
        Catch ex As Exception
            ' Any exception from the lookup, including a failed connection, is reported as a plain
            ' message box.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Every load resets the inputs, so reopening the form never shows the previous account's
    ''' values.
    ''' </summary>
    Private Sub AddAccount_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Table1TableAdapter1.Fill(Me.AccountStoreDataSet1.Table1)
        Me.LookUpEdit1.Clear()
        Me.TextEdit2.Clear()
        Me.TextEdit3.Clear()
        Me.CheckEdit1.Checked = False
        Me.CheckEdit4.Checked = False

        ' Nothing assigned to the numeric Value becomes zero, so the port starts at 0 until a
        ' lookup or the user sets it.
        Me.SpinEdit1.Value = Nothing
        Me.ToggleSwitch1.IsOn = False
        Me.CheckedListBoxControl1.Items.Clear()
        ' The folder controls start disabled to match the switch being off.
        Me.SimpleButton5.Enabled = False
        Me.CheckedListBoxControl1.Enabled = False

    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        If DxValidationProvider1.Validate() = False Then
            Exit Sub
        End If
        ' The wait form covers the blocking login call and is closed before any result message
        ' appears.
        Me.SplashScreenManager1.ShowWaitForm()
        Dim checklogin As New CheckLogin
        Dim loginresult As Boolean = checklogin.PerformLogin(TextEdit3.Text, CInt(SpinEdit1.Value), LookUpEdit1.Text, TextEdit2.Text, CheckEdit1.Checked, CheckEdit4.Checked)
        Me.SplashScreenManager1.CloseWaitForm()
        If loginresult = True Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Login successful.", "Extract Any Mail Ultimate", MessageBoxButtons.OK)
        Else
            ' connectfailed separates a failed server connection from rejected credentials, and
            ' that choice selects which message is shown.
            If checklogin.connectfailed = True Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Connect failed. Contact with support team to get correct POP/IMAP settings.", "Extract Any Mail Ultimate", MessageBoxButtons.OK)
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("Login failed. Check your password and try again.", "Extract Any Mail Ultimate", MessageBoxButtons.OK)
            End If
        End If
    End Sub

    Private Sub SimpleButton5_Click(sender As Object, e As EventArgs) Handles SimpleButton5.Click
        If DxValidationProvider1.Validate() = False Then
            Exit Sub
        End If
        Me.SplashScreenManager1.ShowWaitForm()
        Dim checklogin As New CheckLogin
        Dim foldercollected As String = checklogin.GetFolderList(TextEdit3.Text, CInt(SpinEdit1.Value), LookUpEdit1.Text, TextEdit2.Text, CheckEdit1.Checked, CheckEdit4.Checked)
        Me.SplashScreenManager1.CloseWaitForm()
        ' The list is cleared on every fetch, so earlier checks are lost even when this fetch
        ' fails.
        Me.CheckedListBoxControl1.Items.Clear()
        ' On success the returned string is a comma-separated folder list. On failure the same
        ' string is shown as the error text.
        If checklogin.lastjobsucceded = True Then
            Dim foldercollection() As String
            foldercollection = foldercollected.Split(","c)
            For Each fold As String In foldercollection
                CheckedListBoxControl1.Items.Add(fold)
            Next

            DevExpress.XtraEditors.XtraMessageBox.Show("All folders has been collected.", "Extract Any Mail Ultimate", MessageBoxButtons.OK)
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show(foldercollected, "Extract Any Mail Ultimate", MessageBoxButtons.OK)

        End If


    End Sub

    ''' <summary>
    ''' This keeps the folder controls enabled exactly when SimpleButton2 reads the checked items.
    ''' </summary>
    Private Sub ToggleSwitch1_Toggled(sender As Object, e As EventArgs) Handles ToggleSwitch1.Toggled
        If ToggleSwitch1.IsOn = True Then
            Me.SimpleButton5.Enabled = True
            Me.CheckedListBoxControl1.Enabled = True
        Else
            Me.SimpleButton5.Enabled = False
            Me.CheckedListBoxControl1.Enabled = False
        End If
    End Sub
End Class
