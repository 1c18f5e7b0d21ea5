''' <summary>The program's settings: the DNS server used for the MX look-ups.</summary>
Public Class FrmSettings
    Private Sub FrmSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextEdit1.Text = My.Settings.Default.DnsServer
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        My.Settings.Default.DnsServer = TextEdit1.Text.Trim()
        My.Settings.Default.Save()
        Me.Close()
    End Sub
End Class
