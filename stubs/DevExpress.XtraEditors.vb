' Stand-in for DevExpress WinForms' XtraEditors (no registry serves it here): the editors, their
' Properties and the validation provider, built on the Windows Forms controls. Written from the callers.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors
    Public Enum PopupFilterMode
        [Default]
        StartsWith
        Contains
    End Enum

    Public Enum HotTrackSelectMode
        SelectItemOnHotTrack
        SelectItemOnClick
        SelectItemOnHotTrackEx
    End Enum

    Public Enum LabelAutoSizeMode
        None
        [Default]
        Horizontal
        Vertical
    End Enum

    Public Class TextEdit
        Inherits TextBox
        Public ReadOnly Property Properties As RepositoryItemTextEdit

        Public Sub New()
            Properties = New RepositoryItemTextEdit(Me)
        End Sub

        ''' <summary>
        ''' EditValue here is always the Text string, so an assigned number comes back as text; in
        ''' DevExpress, EditValue keeps the object that was assigned.
        ''' </summary>
        Public Property EditValue As Object
            Get
                Return Text
            End Get
            Set(value As Object)
                Text = Convert.ToString(value)
            End Set
        End Property
    End Class

    Public Class MemoEdit
        Inherits TextEdit
        Public Property MenuManager As Object

        Public Sub New()
            Multiline = True
            ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        End Sub

        Public Sub AppendLine(text As String)
            AppendText(text & vbCrLf)
        End Sub
    End Class

    Public Class CheckEdit
        Inherits CheckBox
        Public ReadOnly Property Properties As RepositoryItemCheckEdit

        Public Sub New()
            Properties = New RepositoryItemCheckEdit(Me)
        End Sub
    End Class

    Public Class SpinEdit
        Inherits NumericUpDown
        Public ReadOnly Property Properties As New RepositoryItemSpinEdit

        Public Sub New()
            ' Maximum is capped at 65535 and the NumericUpDown default Minimum of 0 stays in
            ' force, whereas a DevExpress SpinEdit whose MinValue and MaxValue are both 0 has no
            ' limits.
            Maximum = 65535
        End Sub

        Public Property EditValue As Object
            Get
                Return Value
            End Get
            Set(value As Object)
                Me.Value = Convert.ToDecimal(value)
            End Set
        End Property
    End Class

    ''' <summary>An editable combo box whose drop-down offers the DisplayMember values of Properties.DataSource.</summary>
    Public Class LookUpEdit
        Inherits ComboBox
        Public ReadOnly Property Properties As RepositoryItemLookUpEdit

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDown
            Properties = New RepositoryItemLookUpEdit(Me)
        End Sub

        ''' <summary>
        ''' EditValue is the typed or chosen display text, and ValueMember is never used; DevExpress
        ''' instead gives the ValueMember field of the selected row.
        ''' </summary>
        Public Property EditValue As Object
            Get
                Return Text
            End Get
            Set(value As Object)
                Text = Convert.ToString(value)
            End Set
        End Property

        Public Sub Clear()
            SelectedIndex = -1
            Text = ""
        End Sub

        ''' <summary>Refills the drop-down, or inserts the one row that was added; the typed Text stays.</summary>
        Friend Sub Fill(Optional added As Integer = -1)
            Dim list = TryCast(ListBindingHelper.GetList(Properties.DataSource), IList)
            Dim typed = Text
            If list IsNot Nothing AndAlso added >= 0 AndAlso added <= Items.Count AndAlso list.Count = Items.Count + 1 Then
                Items.Insert(added, Shown(list(added)))
            Else
                BeginUpdate()
                Items.Clear()
                If list IsNot Nothing Then Items.AddRange(list.Cast(Of Object).Select(AddressOf Shown).ToArray())
                EndUpdate()
            End If
            If Text <> typed Then Text = typed
        End Sub

        Private Function Shown(row As Object) As Object
            Dim member = TypeDescriptor.GetProperties(row).Find(If(Properties.DisplayMember, ""), True)
            Return If(member Is Nothing, Convert.ToString(row), Convert.ToString(member.GetValue(row)))
        End Function
    End Class

    ''' <summary>A check box showing Properties.OnText or OffText; Toggled is raised when IsOn changes.</summary>
    Public Class ToggleSwitch
        Inherits CheckBox
        Public Event Toggled As EventHandler
        Public ReadOnly Property Properties As RepositoryItemToggleSwitch

        Public Sub New()
            Properties = New RepositoryItemToggleSwitch(Me)
            ShowState()
        End Sub

        Public Property IsOn As Boolean
            Get
                Return Checked
            End Get
            Set(value As Boolean)
                Checked = value
            End Set
        End Property

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            MyBase.OnCheckedChanged(e)
            ShowState()
            RaiseEvent Toggled(Me, e)
        End Sub

        Friend Sub ShowState()
            Text = If(Checked, Properties.OnText, Properties.OffText)
        End Sub
    End Class

    ''' <summary>Its Items are CheckedListBoxItems, shown by their Value; CheckedItems yields them.</summary>
    Public Class CheckedListBoxControl
        Inherits CheckedListBox
        Implements ISupportInitialize
        Public Shadows ReadOnly Property Items As CheckedListBoxItemCollection
        ''' <summary>
        ''' HotTrackSelectMode and SelectionMode are only stored, so items stay selectable by click
        ''' even when SelectionMode is None, unlike DevExpress.
        ''' </summary>
        Public Property HotTrackSelectMode As HotTrackSelectMode
        ''' <summary>Kept apart from the list box's own, which refuses None.</summary>
        Public Shadows Property SelectionMode As SelectionMode = SelectionMode.One

        Public Sub New()
            Items = New CheckedListBoxItemCollection(Me)
        End Sub

        Friend ReadOnly Property BaseItems As CheckedListBox.ObjectCollection
            Get
                Return MyBase.Items
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class CheckedListBoxItemCollection
        Private ReadOnly owner As CheckedListBoxControl

        Friend Sub New(owner As CheckedListBoxControl)
            Me.owner = owner
        End Sub

        Public Function Add(value As Object, Optional isChecked As Boolean = False) As Integer
            Dim index = owner.BaseItems.Add(New CheckedListBoxItem(value))
            If isChecked Then owner.SetItemChecked(index, True)
            Return index
        End Function

        Public Sub Clear()
            owner.BaseItems.Clear()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return owner.BaseItems.Count
            End Get
        End Property
    End Class

    Public Class SimpleButton
        Inherits Button
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property ImageOptions As New ImageOptions
        Public Property ShowFocusRectangle As DefaultBoolean
    End Class

    Public Class LabelControl
        Inherits Label
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property AutoSizeMode As LabelAutoSizeMode
    End Class

    Public Class GroupControl
        Inherits GroupBox
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Repository
    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
        Private ReadOnly owner As TextEdit

        Friend Sub New(owner As TextEdit)
            Me.owner = owner
        End Sub

        Public Property UseSystemPasswordChar As Boolean
            Get
                Return owner.UseSystemPasswordChar
            End Get
            Set(value As Boolean)
                owner.UseSystemPasswordChar = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
        Private ReadOnly owner As CheckBox
        Public ReadOnly Property Appearance As New AppearanceObject

        Friend Sub New(owner As CheckBox)
            Me.owner = owner
        End Sub

        Public Property Caption As String
            Get
                Return owner.Text
            End Get
            Set(value As String)
                owner.Text = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemSpinEdit
        Inherits RepositoryItem
        ''' <summary>
        ''' BeepOnError, Buttons, IsFloatValue and MaskSettings are only stored and never reach the
        ''' NumericUpDown; in DevExpress they shape input and display.
        ''' </summary>
        Public Property BeepOnError As Boolean
        Public ReadOnly Property Buttons As New List(Of EditorButton)
        Public Property IsFloatValue As Boolean = True
        Public ReadOnly Property MaskSettings As New MaskSettings
    End Class

    Public Class MaskSettings
        Private ReadOnly values As New Dictionary(Of String, Object)

        Public Sub [Set](name As String, value As Object)
            values(name) = value
        End Sub
    End Class

    Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItem
        Private ReadOnly owner As LookUpEdit
        Private source As Object
        Private member As String
        Public ReadOnly Property Buttons As New List(Of EditorButton)
        ''' <summary>
        ''' Columns, NullText, NullValuePrompt, PopupFilterMode, SearchMode and TextEditStyle are
        ''' only stored; the drop-down is a plain list of DisplayMember text, not the multi-column,
        ''' filtering popup of DevExpress.
        ''' </summary>
        Public ReadOnly Property Columns As New List(Of LookUpColumnInfo)
        Public Property ValueMember As String
        Public Property NullText As String
        Public Property NullValuePrompt As String
        Public Property PopupFilterMode As PopupFilterMode
        Public Property SearchMode As SearchMode
        Public Property TextEditStyle As TextEditStyles

        Friend Sub New(owner As LookUpEdit)
            Me.owner = owner
        End Sub

        ''' <summary>A list, or a source of one such as a BindingSource; its ListChanged refreshes the drop-down.</summary>
        Public Property DataSource As Object
            Get
                Return source
            End Get
            Set(value As Object)
                Dim old = TryCast(source, IBindingList)
                If old IsNot Nothing Then RemoveHandler old.ListChanged, AddressOf ListChanged
                source = value
                Dim list = TryCast(value, IBindingList)
                If list IsNot Nothing Then AddHandler list.ListChanged, AddressOf ListChanged
                owner.Fill()
            End Set
        End Property

        Public Property DisplayMember As String
            Get
                Return member
            End Get
            Set(value As String)
                member = value
                owner.Fill()
            End Set
        End Property

        Private Sub ListChanged(sender As Object, e As ListChangedEventArgs)
            owner.Fill(If(e.ListChangedType = ListChangedType.ItemAdded, e.NewIndex, -1))
        End Sub
    End Class

    Public Class RepositoryItemToggleSwitch
        Inherits RepositoryItem
        Private ReadOnly owner As ToggleSwitch
        Private _onText As String = "On"
        Private _offText As String = "Off"
        Public ReadOnly Property Appearance As New AppearanceObject
        ''' <summary>
        ''' AutoWidth, ThumbWidth, ContentAlignment and NullText are only stored; the control draws
        ''' as a plain check box with OnText or OffText beside it.
        ''' </summary>
        Public Property AutoWidth As Boolean
        Public Property ContentAlignment As HorzAlignment
        Public Property NullText As String
        Public Property ThumbWidth As Integer

        Friend Sub New(owner As ToggleSwitch)
            Me.owner = owner
        End Sub

        Public Property OnText As String
            Get
                Return _onText
            End Get
            Set(value As String)
                _onText = value
                owner.ShowState()
            End Set
        End Property

        Public Property OffText As String
            Get
                Return _offText
            End Get
            Set(value As String)
                _offText = value
                owner.ShowState()
            End Set
        End Property
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Controls
    Public Enum ButtonPredefines
        Glyph
        Combo
        Ellipsis
        Delete
    End Enum

    Public Enum SearchMode
        OnlyInPopup
        AutoComplete
        AutoFilter
        AutoSearch
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
        HideTextEditor
    End Enum

    Public Class EditorButton
        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
        Public Property Kind As ButtonPredefines
    End Class

    Public Class LookUpColumnInfo
        Public Sub New(fieldName As String, caption As String, width As Integer, formatType As FormatType, formatString As String,
                       visible As Boolean, alignment As HorzAlignment, sortOrder As Data.ColumnSortOrder, allowSort As DefaultBoolean)
            Me.FieldName = fieldName
            Me.Caption = caption
            Me.Width = width
            Me.FormatType = formatType
            Me.FormatString = formatString
            Me.Visible = visible
            Me.Alignment = alignment
            Me.SortOrder = sortOrder
            Me.AllowSort = allowSort
        End Sub
        Public Property FieldName As String
        Public Property Caption As String
        Public Property Width As Integer
        Public Property FormatType As FormatType
        Public Property FormatString As String
        Public Property Visible As Boolean
        Public Property Alignment As HorzAlignment
        Public Property SortOrder As Data.ColumnSortOrder
        Public Property AllowSort As DefaultBoolean
    End Class

    Public Class CheckedListBoxItem
        Public Sub New(value As Object)
            Me.Value = value
        End Sub
        Public Property Value As Object
        Public Overrides Function ToString() As String
            Return Convert.ToString(Value)
        End Function
    End Class
End Namespace

Namespace DevExpress.XtraEditors.DXErrorProvider
    Public Enum ConditionOperator
        None
        IsNotBlank
    End Enum

    Public Enum ValidationMode
        [Default]
        Auto
        Manual
    End Enum

    Public Class ConditionValidationRule
        Public Property ConditionOperator As ConditionOperator
        Public Property ErrorText As String = ""
    End Class

    ''' <summary>Checks its controls' rules on Validate() and shows each failing rule's ErrorText beside its control.</summary>
    Public Class DXValidationProvider
        Inherits Component
        Implements ISupportInitialize
        Private ReadOnly rules As New Dictionary(Of Control, ConditionValidationRule)
        Private ReadOnly errors As New ErrorProvider
        ''' <summary>
        ''' ValidationMode is stored but ignored, so rules are checked only when Validate is called,
        ''' unlike the DevExpress Auto mode, which validates as an editor loses focus.
        ''' </summary>
        Public Property ValidationMode As ValidationMode

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub SetValidationRule(control As Control, rule As ConditionValidationRule)
            rules(control) = rule
        End Sub

        Public Function Validate() As Boolean
            Dim valid = True
            For Each pair In rules
                Dim ok = pair.Value.ConditionOperator <> ConditionOperator.IsNotBlank OrElse Not String.IsNullOrWhiteSpace(pair.Key.Text)
                errors.SetError(pair.Key, If(ok, "", pair.Value.ErrorText))
                valid = valid AndAlso ok
            Next
            Return valid
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then errors.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
