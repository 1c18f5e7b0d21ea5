''' <summary>Shown at start when no confirmed licence is stored.</summary>
Public Class FreeVersion
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Register.ShowDialog(Me)
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Process.Start("https://www.vendor.example/purchase/")
    End Sub
End Class
