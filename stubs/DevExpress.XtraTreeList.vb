' Stand-in for DevExpress WinForms' XtraTreeList (no registry serves it here): a flat list of rows
' shown in a virtual ListView, with the exports that the program calls. Written from the callers.
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Nodes
Imports NPOI.SS.UserModel

Namespace DevExpress.XtraTreeList
    Public Enum ScrollVisibility
        Never
        Always
        Auto
    End Enum

    Public Enum SummaryItemType
        None
        Sum
        Min
        Max
        Count
        Average
        Custom
    End Enum

    ''' <summary>Every Options* group of the list and its columns: set by the designers, read by nothing.</summary>
    Public Class TreeListOptions
        Public Property Editable As Boolean = True
        Public Property AllowCopy As DefaultBoolean
        Public Property AllowCsvFormat As DefaultBoolean
        Public Property AllowExcelFormat As DefaultBoolean
        Public Property ClipboardMode As Export.ClipboardMode
        Public Property CopyCollapsedData As DefaultBoolean
        Public Property CopyColumnHeaders As DefaultBoolean
        Public Property CopyNodeHierarchy As DefaultBoolean
        Public Property PasteMode As Export.PasteMode
        Public Property AllowBandMoving As Boolean = True
        Public Property AllowBandResizing As Boolean = True
        Public Property AllowColumnMoving As Boolean = True
        Public Property AllowFilter As Boolean = True
        Public Property AllowQuickHideColumns As Boolean = True
        Public Property AllowSort As Boolean = True
        Public Property AllowFilterEditor As Boolean = True
        Public Property AlwaysVisible As Boolean
        Public Property EnableColumnMenu As Boolean = True
        Public Property EnableFooterMenu As Boolean = True
        Public Property EnableNodeMenu As Boolean = True
        Public Property ShowAutoFilterRowItem As Boolean = True
        Public Property ShowExpandCollapseItems As Boolean = True
        Public Property MultiSelect As Boolean
        Public Property UseIndicatorForSelection As Boolean
        Public Property AutoWidth As Boolean = True
        Public Property ShowSummaryFooter As Boolean
    End Class

    Public Class TreeListAppearance
        Public ReadOnly Property Caption As New AppearanceObject
    End Class

    ''' <summary>A list of rows without child nodes, one value per column, shown in a ListView.</summary>
    Public Class TreeList
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly view As New RowView With {.Dock = DockStyle.Fill, .View = System.Windows.Forms.View.Details, .VirtualMode = True,
            .FullRowSelect = True, .MultiSelect = True, .HideSelection = False, .GridLines = True}
        Friend ReadOnly Rows As New List(Of TreeListNode)
        Private updating As Integer
        Private columnsStale, rowsStale As Boolean
        ''' <summary>Set while the code itself changes the ListView, so its events do not echo back.</summary>
        Private syncing As Boolean

        ''' <summary>Keeps Shift+arrow keys in the list, which Mono would otherwise use to move the focus on.</summary>
        Private Class RowView
            Inherits ListView
            Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
                Select Case keyData And Keys.KeyCode
                    Case Keys.Up, Keys.Down, Keys.PageUp, Keys.PageDown, Keys.Home, Keys.End
                        Return True
                End Select
                Return MyBase.IsInputKey(keyData)
            End Function
        End Class

        Public ReadOnly Property Columns As New TreeListColumnCollection(Me)
        Public ReadOnly Property Nodes As New TreeListNodes(Me)
        Public ReadOnly Property Selection As New TreeListMultiSelection(Me)
        Public ReadOnly Property Appearance As New TreeListAppearance
        Public ReadOnly Property OptionsBehavior As New TreeListOptions
        Public ReadOnly Property OptionsClipboard As New TreeListOptions
        Public ReadOnly Property OptionsCustomization As New TreeListOptions
        Public ReadOnly Property OptionsFilter As New TreeListOptions
        Public ReadOnly Property OptionsFind As New TreeListOptions
        Public ReadOnly Property OptionsMenu As New TreeListOptions
        Public ReadOnly Property OptionsSelection As New TreeListOptions
        Public ReadOnly Property OptionsView As New TreeListOptions
        Public Property CustomizationFormBounds As Rectangle
        Public Property FixedLineWidth As Integer
        Public Property HorzScrollStep As Integer
        Public Property HorzScrollVisibility As ScrollVisibility
        Public Property MenuManager As Object
        Public Property MinWidth As Integer
        Public Property TreeLevelWidth As Integer

        Public Sub New()
            Controls.Add(view)
            AddHandler view.RetrieveVirtualItem, AddressOf RetrieveItem
            AddHandler view.SelectedIndexChanged, AddressOf ViewSelectionChanged
            AddHandler view.VirtualItemsSelectionRangeChanged, AddressOf ViewSelectionChanged
            AddHandler view.VisibleChanged, Sub() Sync()
        End Sub

        Public ReadOnly Property AllNodesCount As Integer
            Get
                Return Rows.Count
            End Get
        End Property

        ''' <summary>nodeData is an Object() whose values go to the columns by their index in Columns.</summary>
        Public Function AppendNode(nodeData As Object, parentNode As TreeListNode) As TreeListNode
            Dim data As Object() = nodeData
            Dim values(Math.Max(Columns.Count, data.Length) - 1) As Object
            Array.Copy(data, values, data.Length)
            ' parentNode is ignored in this stub, and the node always goes to the end of one flat
            ' list. DevExpress instead appends it as a child of parentNode, and at root level only
            ' when parentNode is Nothing.
            Dim node As New TreeListNode(Me, values)
            Rows.Add(node)
            RowsChanged()
            Return node
        End Function

        Public Function GetNodeIndex(node As TreeListNode) As Integer
            Return Rows.IndexOf(node)
        End Function

        Public Sub SetNodeIndex(node As TreeListNode, index As Integer)
            Rows.Remove(node)
            Rows.Insert(Math.Min(Math.Max(index, 0), Rows.Count), node)
            RowsChanged()
        End Sub

        Public Function FindNodeByFieldValue(fieldName As String, value As Object) As TreeListNode
            Dim column = Columns(fieldName)
            If column Is Nothing Then Return Nothing
            Return Rows.FirstOrDefault(Function(n) Object.Equals(n.GetValue(column), value))
        End Function

        Public Function GetRowCellValue(node As TreeListNode, fieldName As String) As Object
            Return node.GetValue(fieldName)
        End Function

        Public Sub SetRowCellValue(node As TreeListNode, fieldName As String, value As Object)
            node.SetValue(fieldName, value)
        End Sub

        Public Sub BeginUpdate()
            updating += 1
        End Sub

        Public Sub EndUpdate()
            updating = Math.Max(updating - 1, 0)
            Sync()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            BeginUpdate()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            EndUpdate()
        End Sub

        ''' <summary>The visible columns in VisibleIndex order: what the list shows and exports.</summary>
        Private Function Shown() As TreeListColumn()
            Return Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).ToArray()
        End Function

        Private Shared Function CellText(node As TreeListNode, column As TreeListColumn) As String
            Dim value = node.GetValue(column)
            Dim formattable = TryCast(value, IFormattable)
            If formattable IsNot Nothing AndAlso column.Format.FormatString <> "" Then Return formattable.ToString(column.Format.FormatString, Nothing)
            Return Convert.ToString(value)
        End Function

        Private Function Table(header As Boolean) As IEnumerable(Of String())
            Dim cols = Shown()
            Dim lines = Rows.Select(Function(n) cols.Select(Function(c) CellText(n, c)).ToArray())
            Return If(header, {cols.Select(Function(c) c.Caption).ToArray()}.Concat(lines), lines)
        End Function

        Friend Sub ColumnsChanged()
            columnsStale = True
            Sync()
        End Sub

        Friend Sub RowsChanged()
            rowsStale = True
            Sync()
        End Sub

        ''' <summary>
        ''' Brings the ListView up to date: headers, rows and the nodes' selection. Waits for EndUpdate
        ''' and for the list to be visible, as Mono loses the headers of a hidden ListView that changes.
        ''' </summary>
        Private Sub Sync()
            If updating > 0 OrElse Not view.Visible Then Return
            If columnsStale Then
                columnsStale = False
                view.BeginUpdate()
                view.Columns.Clear()
                For Each c In Shown()
                    view.Columns.Add(c.Caption, c.Width)
                Next
                view.EndUpdate()
            End If
            If rowsStale Then
                rowsStale = False
                syncing = True
                view.VirtualListSize = Rows.Count
                If view.SelectedIndices.Count > 0 Then view.SelectedIndices.Clear()
                For i = 0 To Rows.Count - 1
                    If Rows(i).Selected Then view.SelectedIndices.Add(i)
                Next
                syncing = False
                view.Invalidate()
            End If
        End Sub

        Friend Sub CellsChanged()
            If updating = 0 Then view.Invalidate()
        End Sub

        Private Sub RetrieveItem(sender As Object, e As RetrieveVirtualItemEventArgs)
            Dim cols = If(e.ItemIndex < Rows.Count, Shown(), {})
            e.Item = New ListViewItem(cols.Select(Function(c) CellText(Rows(e.ItemIndex), c)).DefaultIfEmpty("").ToArray())
        End Sub

        Private Sub ViewSelectionChanged(sender As Object, e As EventArgs)
            If syncing Then Return
            For Each n In Rows
                n.Selected = False
            Next
            For Each i As Integer In view.SelectedIndices
                If i < Rows.Count Then Rows(i).Selected = True
            Next
        End Sub

        ''' <summary>One line a row: the visible columns' values joined by a tab, no header.</summary>
        Public Sub ExportToText(path As String)
            File.WriteAllLines(path, Table(False).Select(Function(r) String.Join(vbTab, r)))
        End Sub

        Public Sub ExportToCsv(path As String)
            File.WriteAllLines(path, Table(True).Select(Function(r) String.Join(",", r.Select(AddressOf CsvField))))
        End Sub

        Private Shared Function CsvField(s As String) As String
            Return If(s.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) < 0, s, """" & s.Replace("""", """""") & """")
        End Function

        Public Sub ExportToXls(path As String)
            ExportWorkbook(path, New NPOI.HSSF.UserModel.HSSFWorkbook())
        End Sub

        Public Sub ExportToXlsx(path As String)
            ExportWorkbook(path, New NPOI.XSSF.UserModel.XSSFWorkbook())
        End Sub

        Private Sub ExportWorkbook(path As String, book As IWorkbook)
            Dim sheet = book.CreateSheet("Sheet1")
            Dim r = 0
            For Each line In Table(True)
                Dim row = sheet.CreateRow(r)
                For c = 0 To line.Length - 1
                    ' This stub writes every cell as the text from CellText, so numbers and dates
                    ' reach the sheet as strings. DevExpress data-aware export writes them as
                    ' typed cell values.
                    row.CreateCell(c).SetCellValue(line(c))
                Next
                r += 1
            Next
            Using stream As New FileStream(path, FileMode.Create, FileAccess.Write)
                book.Write(stream)
            End Using
            book.Close()
        End Sub
    End Class

    Public Class TreeListColumnCollection
        Implements IEnumerable(Of TreeListColumn)
        Private ReadOnly owner As TreeList
        Private ReadOnly list As New List(Of TreeListColumn)

        Friend Sub New(owner As TreeList)
            Me.owner = owner
        End Sub

        Public Sub AddRange(columns As TreeListColumn())
            For Each c In columns
                c.TreeList = owner
                list.Add(c)
            Next
            owner.ColumnsChanged()
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As TreeListColumn
            Get
                Return list(index)
            End Get
        End Property

        ''' <summary>The column with this FieldName, or Nothing.</summary>
        Default Public ReadOnly Property Item(fieldName As String) As TreeListColumn
            Get
                Return list.FirstOrDefault(Function(c) c.FieldName = fieldName)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return list.Count
            End Get
        End Property

        Friend Function IndexOf(column As TreeListColumn) As Integer
            Return list.IndexOf(column)
        End Function

        Public Function GetEnumerator() As IEnumerator(Of TreeListColumn) Implements IEnumerable(Of TreeListColumn).GetEnumerator
            Return list.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return list.GetEnumerator()
        End Function
    End Class

    Public Class TreeListNodes
        Implements IEnumerable(Of TreeListNode)
        Private ReadOnly owner As TreeList

        Friend Sub New(owner As TreeList)
            Me.owner = owner
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As TreeListNode
            Get
                Return owner.Rows(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return owner.Rows.Count
            End Get
        End Property

        Public Sub RemoveAt(index As Integer)
            owner.Rows.RemoveAt(index)
            owner.RowsChanged()
        End Sub

        Public Sub Remove(node As TreeListNode)
            If owner.Rows.Remove(node) Then owner.RowsChanged()
        End Sub

        Public Sub Clear()
            owner.Rows.Clear()
            owner.RowsChanged()
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of TreeListNode) Implements IEnumerable(Of TreeListNode).GetEnumerator
            Return owner.Rows.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return owner.Rows.GetEnumerator()
        End Function
    End Class

    ''' <summary>The selected nodes in row order; enumerating takes a copy, so nodes can be removed meanwhile.</summary>
    Public Class TreeListMultiSelection
        Implements IEnumerable(Of TreeListNode)
        Private ReadOnly owner As TreeList

        Friend Sub New(owner As TreeList)
            Me.owner = owner
        End Sub

        Private Function Nodes() As List(Of TreeListNode)
            Return owner.Rows.Where(Function(n) n.Selected).ToList()
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return owner.Rows.Where(Function(n) n.Selected).Count()
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As TreeListNode
            Get
                Return Nodes()(index)
            End Get
        End Property

        Public Sub Add(node As TreeListNode)
            node.Selected = True
            owner.RowsChanged()
        End Sub

        Public Sub Clear()
            For Each n In owner.Rows
                n.Selected = False
            Next
            owner.RowsChanged()
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of TreeListNode) Implements IEnumerable(Of TreeListNode).GetEnumerator
            Return Nodes().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class
End Namespace

Namespace DevExpress.XtraTreeList.Columns
    Public Class TreeListColumn
        Private _caption As String = ""
        Private _visible As Boolean
        Private _visibleIndex As Integer = -1
        Private _width As Integer = 100
        Public Property FieldName As String = ""
        Public Property Name As String
        Public Property MinWidth As Integer
        Public Property SummaryFooter As XtraTreeList.SummaryItemType
        Public Property UnboundDataType As Type
        Public ReadOnly Property Format As New FormatInfo
        Public ReadOnly Property OptionsColumn As New XtraTreeList.TreeListOptions
        Public Property TreeList As XtraTreeList.TreeList

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                TreeList?.ColumnsChanged()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                ' This stub stores Visible and VisibleIndex apart, so setting one leaves the other
                ' unchanged. In DevExpress, a column is visible exactly while its VisibleIndex is
                ' zero or more, and setting either property updates the other.
                _visible = value
                TreeList?.ColumnsChanged()
            End Set
        End Property

        Public Property VisibleIndex As Integer
            Get
                Return _visibleIndex
            End Get
            Set(value As Integer)
                _visibleIndex = value
                TreeList?.ColumnsChanged()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = value
                TreeList?.ColumnsChanged()
            End Set
        End Property
    End Class
End Namespace

Namespace DevExpress.XtraTreeList.Nodes
    Public Class TreeListNode
        Private values As Object()
        Friend Selected As Boolean

        Friend Sub New(owner As XtraTreeList.TreeList, values As Object())
            TreeList = owner
            Me.values = values
        End Sub

        Public ReadOnly Property TreeList As XtraTreeList.TreeList

        ''' <summary>column is a TreeListColumn, a field name or an index in Columns; -1 when none matches.</summary>
        Private Function ColumnIndex(column As Object) As Integer
            If TypeOf column Is Columns.TreeListColumn Then Return TreeList.Columns.IndexOf(column)
            If TypeOf column Is String Then
                Dim found = TreeList.Columns(CStr(column))
                Return If(found Is Nothing, -1, TreeList.Columns.IndexOf(found))
            End If
            Return If(column Is Nothing, -1, CInt(column))
        End Function

        Public Function GetValue(column As Object) As Object
            Dim i = ColumnIndex(column)
            Return If(i >= 0 AndAlso i < values.Length, values(i), Nothing)
        End Function

        Public Sub SetValue(column As Object, value As Object)
            Dim i = ColumnIndex(column)
            If i < 0 Then Return
            If i >= values.Length Then ReDim Preserve values(i)
            values(i) = value
            TreeList.CellsChanged()
        End Sub

        Default Public Property Item(column As Object) As Object
            Get
                Return GetValue(column)
            End Get
            Set(value As Object)
                SetValue(column, value)
            End Set
        End Property
    End Class
End Namespace
