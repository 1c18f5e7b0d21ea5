Public Class AccountStore
    ''' <summary>The auth type ("Plain" or "OAuth") of the stored accounts that the form lists.</summary>
    Public Property AuthType As String = "Plain"

    Private Sub AccountStore_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Table1TableAdapter1.Fill(Me.AccountStoreDataSet1.Table1)
        Me.CheckedListBoxControl1.Items.Clear()
        For Each row As DataRow In Me.AccountStoreDataSet1.Table1.Rows
            If row("Custom2").ToString = AuthType Then
                Me.CheckedListBoxControl1.Items.Add(row("AccName").ToString)
            End If
        Next
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lists each checked account with the values as stored (the password still encrypted for
    ''' Plain), in the column order that AddAccount appends.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Dim checkacctype As New CheckAccountType
        For Each item As Object In CheckedListBoxControl1.CheckedItems
            Dim row As DataRow = Me.AccountStoreDataSet1.Table1.Rows.Cast(Of DataRow)().First(Function(r) r("AccName").ToString = item.Value.ToString AndAlso r("Custom2").ToString = AuthType)
            Form1.TreeList2.AppendNode(New Object() {row("AccName"), row("Popserver"), row("Popport"), row("AccPass"), CBool(row("EnableSSL")), CBool(row("EnableTLS")), "0", "0", checkacctype.returnacctype(CInt(row("Popport"))), row("Custom3"), row("Custom2"), "", ""}, Nothing)
        Next
        Me.Close()
    End Sub
End Class
