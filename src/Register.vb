Imports DevExpress.XtraEditors

''' <summary>Takes a licence key and stores it only when the licence server confirms it.</summary>
Public Class Register
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        ' This is a fresh Settings object rather than My.Settings.Default, and its Save writes
        ' only the values changed here over those already stored.
        Dim appsettings As New My.Settings
        ' Settings change only after the key passes the check against the stored mainllkey, so a
        ' rejected key leaves lickey and FullVersion as they were.
        If CheckLicense.checklicensevalidity(TextEdit1.Text, appsettings.mainllkey) Then
            appsettings.lickey = TextEdit1.Text
            appsettings.FullVersion = "Full Version"
            appsettings.Save()
            XtraMessageBox.Show("Thank you for registering. The full version is now enabled.")
            Me.Close()
        ElseIf CheckLicense.httpsuccess Then
            XtraMessageBox.Show("The licence key is not valid.")
        Else
            XtraMessageBox.Show("Could not reach the licence server. Check your internet connection and try again.")
        End If
    End Sub
End Class
