''' <summary>
''' Lets the user pick a text or CSV file, then reads it and adds each well-formed line as a row of
''' Form1.TreeList2. A report of skipped lines and a count goes to MemoEdit1. The first button only
''' fills TextEdit1. The second reads whatever path TextEdit1 then holds, so a typed path works too.
''' </summary>
Public Class ImportAccounts
    Dim validateacc As New ValidateAccount

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim dialog As New DevExpress.XtraEditors.XtraOpenFileDialog()
        dialog.Filter = "Text and CSV files (*.txt;*.csv)|*.txt;*.csv"
        If dialog.ShowDialog(Me) = DialogResult.OK Then
            TextEdit1.Text = dialog.FileName
        End If
    End Sub

    ''' <summary>
    ''' Lists each line "email,password,server,port,ssl,tls" as a Plain account, the password
    ''' encrypted as AddAccount does. A line that does not fit is reported and skipped.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        If Not IO.File.Exists(TextEdit1.Text) Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Select a file to import.", "Extract Any Mail Ultimate", MessageBoxButtons.OK)
            Exit Sub
        End If
        Dim lines() As String = IO.File.ReadAllLines(TextEdit1.Text)
        Dim report As New System.Text.StringBuilder
        Dim imported As Integer = 0
        Dim checkacctype As New CheckAccountType
        For i As Integer = 0 To lines.Length - 1
            ' Blank lines are neither imported nor reported, but they still count toward the line
            ' numbers in the report.
            If lines(i).Trim() = "" Then Continue For
            ' Spaces around each field are dropped. A comma inside the password gives more than
            ' six fields, so that line is skipped.
            Dim f() As String = lines(i).Split(","c).Select(Function(s) s.Trim()).ToArray()
            Dim port As Integer, ssl As Boolean, tls As Boolean
            ' Boolean.TryParse takes only True or False, in any letter case, so 1 or yes for ssl
            ' or tls skips the line.
            If f.Length <> 6 OrElse Not validateacc.IsValidEmailAddress(f(0)) OrElse Not Integer.TryParse(f(3), port) OrElse Not Boolean.TryParse(f(4), ssl) OrElse Not Boolean.TryParse(f(5), tls) Then
                report.AppendLine("Line " & (i + 1) & " skipped: " & lines(i))
                Continue For
            End If
            Form1.TreeList2.AppendNode(New Object() {f(0), f(2), port, EncryptionClass.Encrypt(f(1), "ENCRYPTION_KEY_PLACEHOLDER"), ssl, tls, "0", "0", checkacctype.returnacctype(port), "All Folders", "Plain", "", ""}, Nothing)
            imported += 1
        Next
        MemoEdit1.Text = report.ToString() & imported & " account(s) imported."
    End Sub
End Class
