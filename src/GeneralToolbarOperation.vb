Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Nodes

''' <summary>
''' Delete, Delete All, Cut and Copy on a list of the main window. Tab index 0 is the Extracted
''' Emails(s) list, 1 the Account List(s).
''' </summary>
Public Class GeneralToolbarOperation
    Private Shared Function listof(ByVal tabindex As Integer) As TreeList
        Return If(tabindex = 0, Form1.TreeList1, Form1.TreeList2)
    End Function

    Public Shared Sub delete(ByVal tabindex As Integer)
        Dim list As TreeList = listof(tabindex)
        Dim selected As List(Of TreeListNode) = list.Selection.Cast(Of TreeListNode).ToList()
        list.BeginUpdate()
        For Each node As TreeListNode In selected
            list.Nodes.Remove(node)
        Next
        list.EndUpdate()
    End Sub

    Public Shared Sub deleteall(ByVal tabindex As Integer)
        listof(tabindex).Nodes.Clear()
    End Sub

    ''' <summary>Puts the selected rows on the clipboard, a line a row, the visible cells tab-separated.</summary>
    Public Shared Sub copy(ByVal tabindex As Integer)
        Dim list As TreeList = listof(tabindex)
        Dim columns As List(Of TreeListColumn) = list.Columns.Cast(Of TreeListColumn).Where(Function(c) c.Visible).ToList()
        Dim lines As New List(Of String)
        For Each node As TreeListNode In list.Selection
            lines.Add(String.Join(vbTab, columns.Select(Function(c) Convert.ToString(node.GetValue(c)))))
        Next
        If lines.Count > 0 Then Clipboard.SetText(String.Join(vbCrLf, lines))
    End Sub

    Public Shared Sub cut(ByVal tabindex As Integer)
        copy(tabindex)
        delete(tabindex)
    End Sub
End Class
