''' <summary>
''' Asks whether to verify the domains' MX records. The choice is kept in the VerifyMX setting,
''' since the extraction reads CheckEdit1 on a thread of its own, where the default instance is
''' a new form that takes its value from the setting.
''' </summary>
Public Class EnableMXForm
    Public Sub New()
        InitializeComponent()
        CheckEdit1.Checked = My.Settings.Default.VerifyMX
    End Sub

    Private Sub EnableMXForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.Default.VerifyMX = CheckEdit1.Checked
        My.Settings.Default.Save()
    End Sub
End Class
