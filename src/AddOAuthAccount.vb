Imports System.Data.OleDb

Public Class AddOAuthAccount
    Dim validateacc As New ValidateAccount

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stores the account unless an OAuth row of that name exists, then lists it. The token is
    ''' stored and listed as it is: returnmaildetail decrypts only Plain passwords.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        If DxValidationProvider1.Validate() = False Then
            Exit Sub
        End If
        If Not validateacc.IsValidEmailAddress(TextEdit1.Text) Then
            DevExpress.XtraEditors.XtraMessageBox.Show("You must enter a valid account email.", "Extract Any Mail Ultimate", MessageBoxButtons.OK)
            Exit Sub
        End If

        Dim conn As OleDbConnection = New OleDbConnection(My.Settings.AccountStoreConnectionString)
        conn.Open()
        Dim cmd As OleDbCommand = New OleDbCommand("SELECT COUNT(AccName) as AccountNumber FROM Table1 WHERE AccName=? AND Custom2='OAuth'", conn)
        cmd.Parameters.AddWithValue("?", TextEdit1.Text)
        If CInt(cmd.ExecuteScalar) = 0 Then
            Dim cmdinsert As OleDbCommand = New OleDbCommand("INSERT INTO Table1 (AccName, AccPass, Popserver, Popport, EnableSSL, EnableTLS, Custom1, Custom2, Custom3) VALUES (?,?,?,?,?,?,?,'OAuth','All Folders')", conn)
            ' In the order of the placeholders: AccName, AccPass, Popserver, Popport, EnableSSL, EnableTLS, Custom1.
            For Each value As String In {TextEdit1.Text, MemoEdit1.Text, TextEdit2.Text, CStr(SpinEdit1.Value), CStr(CheckEdit1.Checked), CStr(CheckEdit2.Checked), TextEdit1.Text.Split("@"c)(1)}
                cmdinsert.Parameters.AddWithValue("?", value)
            Next
            cmdinsert.ExecuteNonQuery()
        End If
        conn.Close()

        Dim checkacctype As New CheckAccountType
        Form1.TreeList2.AppendNode(New Object() {TextEdit1.Text, TextEdit2.Text, SpinEdit1.Value, MemoEdit1.Text, CheckEdit1.Checked, CheckEdit2.Checked, "0", "0", checkacctype.returnacctype(CInt(SpinEdit1.Value)), "All Folders", "OAuth", "", ""}, Nothing)
        Me.Close()
    End Sub
End Class
