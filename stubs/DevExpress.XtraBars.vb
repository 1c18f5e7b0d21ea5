' Stand-in for DevExpress WinForms (no registry serves it here): the ribbon, its pages, items, popup
' menus and status bar, built on System.Windows.Forms controls. Written from the callers.
Imports System.Collections.ObjectModel
Imports System.Globalization
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraBars
    Public Enum BarButtonStyle
        [Default]
        DropDown
        Check
    End Enum

    Public Enum BarItemLinkAlignment
        [Default]
        Left
        Right
    End Enum

    Public Enum BarStaticItemSize
        None
        Content
        Spring
    End Enum

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    Public Class ItemClickEventArgs
        Inherits EventArgs
        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub
        Public ReadOnly Property Item As BarItem
    End Class

    Public Class BarItemAppearances
        Public ReadOnly Property Normal As New DevExpress.Utils.AppearanceObject
    End Class

    ''' <summary>A command; each control that draws it (see View) follows its changes.</summary>
    Public Class BarItem
        Inherits Component
        Private _caption As String = ""
        Private ReadOnly _views As New List(Of Control)
        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                Changed()
            End Set
        End Property
        Public Property Id As Integer
        Public Property Name As String
        Public ReadOnly Property ImageOptions As New DevExpress.Utils.ImageOptions
        Public Property RibbonStyle As RibbonItemStyles
        Public ReadOnly Property ItemAppearance As New BarItemAppearances
        Public Property Alignment As BarItemLinkAlignment
        Public Event ItemClick As ItemClickEventHandler

        Public Sub PerformClick()
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me))
        End Sub

        ''' <summary>A new control that draws this item and is kept up to date.</summary>
        Friend Function View() As Control
            Dim c = MakeView()
            _views.RemoveAll(Function(v) v.IsDisposed)
            _views.Add(c)
            UpdateView(c)
            Return c
        End Function
        Friend Overridable Function MakeView() As Control
            Dim b As New Button With {.AutoSize = True}
            AddHandler b.Click, Sub() Clicked(b)
            Return b
        End Function
        Friend Overridable Sub Clicked(view As Control)
            PerformClick()
        End Sub
        Friend Overridable Sub UpdateView(c As Control)
            c.Text = Caption
        End Sub
        Friend Sub Changed()
            For Each v In _views.ToArray()
                If Not v.IsDisposed Then UpdateView(v)
            Next
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem
        Public Property ActAsDropDown As Boolean
        Public Property ButtonStyle As BarButtonStyle
        Public Property DropDownControl As PopupMenu
        Friend Overrides Sub Clicked(view As Control)
            ' Once DropDownControl is set, a click here only opens that menu and never raises
            ' ItemClick, whatever ActAsDropDown and ButtonStyle say. In DevExpress, a
            ' DropDown-style button that does not act as a drop-down raises ItemClick from its
            ' main part and opens the menu from its arrow.
            If DropDownControl Is Nothing Then PerformClick() Else DropDownControl.ShowUnder(view)
        End Sub
    End Class

    Public Class BarSubItem
        Inherits BarItem
    End Class

    Public Class BarStaticItem
        Inherits BarItem
        Public Property AutoSize As BarStaticItemSize = BarStaticItemSize.Content
        Public Property Width As Integer = 32
        Friend Overrides Function MakeView() As Control
            Return New Label With {.AutoSize = AutoSize <> BarStaticItemSize.None, .Width = Width, .Height = 24, .Padding = New Padding(0, 5, 0, 5)}
        End Function
    End Class

    ''' <summary>An editor in a bar; a RepositoryItemProgressBar draws as a 0-100 ProgressBar.</summary>
    Public Class BarEditItem
        Inherits BarItem
        Private _value As Object
        Public Property Edit As RepositoryItem
        Public Property EditWidth As Integer = 100
        Public Property EditValue As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                _value = value
                Changed()
            End Set
        End Property
        Friend Overrides Function MakeView() As Control
            If TypeOf Edit Is RepositoryItemProgressBar Then Return New ProgressBar With {.Width = EditWidth, .Height = 20, .Margin = New Padding(3, 5, 3, 0)}
            Return New Label With {.Width = EditWidth, .Height = 24, .Padding = New Padding(0, 5, 0, 5)}
        End Function
        Friend Overrides Sub UpdateView(c As Control)
            Dim bar = TryCast(c, ProgressBar)
            If bar Is Nothing Then
                c.Text = Convert.ToString(EditValue)
            Else
                Dim d As Double
                ' A value that does not parse as an invariant-culture number shows as 0, and every
                ' value is clamped to 0-100. This stub has no Minimum or Maximum, which
                ' DevExpress's RepositoryItemProgressBar offers to set the range (0 and 100 by
                ' default).
                Double.TryParse(Convert.ToString(EditValue, CultureInfo.InvariantCulture), NumberStyles.Float, CultureInfo.InvariantCulture, d)
                bar.Value = CInt(Math.Max(0, Math.Min(100, d)))
            End If
        End Sub
    End Class

    ''' <summary>Offers the skin's palettes in Menu; its button opens that menu and shows the active one.</summary>
    Public Class SkinPaletteDropDownButtonItem
        Inherits BarButtonItem
        Public ReadOnly Property Menu As New ContextMenuStrip
        Public Sub New()
            ' The same six names are offered whatever the active skin, unlike DevExpress, which
            ' lists the palettes that the active skin defines.
            For Each palette In {"Clearness", "Darkness", "Freshness", "Sharpness", "Office White", "Office Black"}
                Menu.Items.Add(palette, Nothing, Sub() UserLookAndFeel.Default.SetSkinStyle(UserLookAndFeel.Default.ActiveSkinName, palette))
            Next
            AddHandler UserLookAndFeel.Default.StyleChanged, AddressOf Restyle
            Restyle(Nothing, Nothing)
        End Sub
        Private Sub Restyle(sender As Object, e As EventArgs)
            For Each entry As ToolStripMenuItem In Menu.Items
                entry.Checked = entry.Text = UserLookAndFeel.Default.ActiveSvgPaletteName
            Next
            Changed()
        End Sub
        Friend Overrides Sub UpdateView(c As Control)
            Dim palette = UserLookAndFeel.Default.ActiveSvgPaletteName
            c.Text = "Palette: " & If(String.IsNullOrEmpty(palette), "Default", palette)
        End Sub
        Friend Overrides Sub Clicked(view As Control)
            Menu.Show(view, 0, view.Height)
        End Sub
        Protected Overrides Sub Dispose(disposing As Boolean)
            RemoveHandler UserLookAndFeel.Default.StyleChanged, AddressOf Restyle
            If disposing Then Menu.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class BarItemLinkCollection
        Inherits Collection(Of BarItem)
        Friend OnChange As Action
        Protected Overrides Sub InsertItem(index As Integer, item As BarItem)
            MyBase.InsertItem(index, item)
            If OnChange IsNot Nothing Then OnChange()
        End Sub
    End Class

    ''' <summary>Its item links open as a ContextMenuStrip under the button whose DropDownControl it is.</summary>
    Public Class PopupMenu
        Inherits Component
        Implements ISupportInitialize
        Private ReadOnly _menu As New ContextMenuStrip
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
        Public Property Name As String
        Public Property Ribbon As RibbonControl
        Friend Sub ShowUnder(c As Control)
            _menu.Items.Clear()
            For Each item In ItemLinks
                ' Entries show captions only, with no images. A click calls PerformClick, so a
                ' button with its own DropDownControl does not open that menu from here.
                _menu.Items.Add(item.Caption, Nothing, Sub() item.PerformClick())
            Next
            _menu.Show(c, 0, c.Height)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _menu.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        Public ReadOnly Property DockControls As New List(Of BarDockControl)
        Public Property Form As Control
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class BarDockControl
        Inherits Control
        Public Property Manager As BarManager
    End Class

    Friend Module BarViews
        ''' <summary>Empties host; the old controls are disposed after the event that called this (it may be one of theirs).</summary>
        Sub ClearViews(host As Control)
            Dim old = host.Controls.Cast(Of Control)().ToArray()
            host.Controls.Clear()
            If host.IsHandleCreated Then
                host.BeginInvoke(New Action(Sub() Array.ForEach(old, Sub(c) c.Dispose())))
            Else
                Array.ForEach(old, Sub(c) c.Dispose())
            End If
        End Sub
    End Module
End Namespace

Namespace DevExpress.XtraBars.Ribbon
    Public Enum RibbonControlStyle
        [Default]
        Office2007
        Office2010
        Office2013
        MacOffice
        Office2019
        OfficeUniversal
        TabletOffice
    End Enum

    Public Enum RibbonItemStyles
        [Default]
        All
        Large
        SmallWithText
        SmallWithoutText
    End Enum

    Public Class RibbonForm
        Inherits DevExpress.XtraEditors.XtraForm
        Public Property Ribbon As RibbonControl
        Public Property StatusBar As RibbonStatusBar
        Public Property AllowFormGlass As DevExpress.Utils.DefaultBoolean
    End Class

    Public Class RibbonQuickAccessToolbar
        Public Property ShowCustomizeItem As Boolean = True
    End Class

    Public Class RibbonPageCollection
        Inherits Collection(Of RibbonPage)
        Private ReadOnly _owner As RibbonControl
        Friend Sub New(owner As RibbonControl)
            _owner = owner
        End Sub
        Public Sub AddRange(pages As RibbonPage())
            For Each p In pages
                Add(p)
            Next
        End Sub
        ''' <summary>
        ''' Only adding a page renders the ribbon again here. Removing or replacing a page leaves
        ''' the old tabs, while the DevExpress ribbon updates on any change to its pages.
        ''' </summary>
        Protected Overrides Sub InsertItem(index As Integer, item As RibbonPage)
            MyBase.InsertItem(index, item)
            item.Owner = _owner
            _owner.Render()
        End Sub
    End Class

    Public Class RibbonPage
        Inherits Component
        Private _visible As Boolean = True
        Friend Owner As RibbonControl
        Public ReadOnly Property Groups As New List(Of RibbonPageGroup)
        Public ReadOnly Property ImageOptions As New DevExpress.Utils.ImageOptions
        Public Property Name As String
        Public Property Text As String
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If Owner IsNot Nothing Then Owner.Render()
            End Set
        End Property
    End Class

    Public Class RibbonPageGroup
        Inherits Component
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
        Public Property Name As String
        Public Property Text As String

        ''' <summary>A box captioned Text with the items' controls in columns of three.</summary>
        Friend Function Build() As Control
            Dim box As New GroupBox With {.Text = Text, .Height = 94}
            Dim x = 6, columnWidth = 0, row = 0
            For Each item In ItemLinks
                Dim c = item.View()
                c.AutoSize = False
                ' Every item gets one small row whatever its RibbonStyle, and no image is drawn,
                ' whereas DevExpress shows Large items as tall buttons with their images.
                c.SetBounds(x, 16 + row * 25, If(TypeOf c Is ProgressBar, c.Width, TextRenderer.MeasureText(c.Text, c.Font).Width + 20), 24)
                box.Controls.Add(c)
                columnWidth = Math.Max(columnWidth, c.Width)
                row += 1
                If row = 3 Then x += columnWidth + 4 : columnWidth = 0 : row = 0
            Next
            box.Width = Math.Max(x + columnWidth + 6, TextRenderer.MeasureText(If(Text, ""), box.Font).Width + 20)
            Return box
        End Function
    End Class

    ''' <summary>
    ''' A header row of tabs (one per visible page) with the page-header items at the right, and below it
    ''' the selected page's groups. It renders again when a page, its visibility or the selection changes.
    ''' </summary>
    Public Class RibbonControl
        Inherits Control
        Implements ISupportInitialize
        Private ReadOnly _tabs As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .WrapContents = False}
        Private ReadOnly _headerItems As New FlowLayoutPanel With {.Dock = DockStyle.Right, .Width = 320, .FlowDirection = FlowDirection.RightToLeft, .WrapContents = False}
        Private ReadOnly _body As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .WrapContents = False}
        Private _selected As RibbonPage
        Private _init As Boolean

        Public Sub New()
            Dock = DockStyle.Top
            Height = 124
            Dim header As New Panel With {.Dock = DockStyle.Top, .Height = 28}
            header.Controls.Add(_tabs)
            header.Controls.Add(_headerItems)
            Controls.Add(_body)
            Controls.Add(header)
            Pages = New RibbonPageCollection(Me)
        End Sub

        Public ReadOnly Property Items As New List(Of BarItem)
        Public ReadOnly Property Pages As RibbonPageCollection
        ''' <summary>
        ''' Adding to this collection, or to a group's ItemLinks, does not render again in this
        ''' stub, so such items appear only at the next render. DevExpress shows them at once.
        ''' </summary>
        Public ReadOnly Property PageHeaderItemLinks As New BarItemLinkCollection
        Public ReadOnly Property RepositoryItems As New List(Of RepositoryItem)
        Public ReadOnly Property ExpandCollapseItem As New BarButtonItem
        Public ReadOnly Property Toolbar As New RibbonQuickAccessToolbar
        Public ReadOnly Property EmptyAreaImageOptions As New DevExpress.Utils.ImageOptions
        Public Property StatusBar As RibbonStatusBar
        Public Property AllowMinimizeRibbon As Boolean = True
        Public Property MaxItemId As Integer
        Public Property OptionsMenuMinWidth As Integer
        Public Property RibbonStyle As RibbonControlStyle
        Public Property ShowQatLocationSelector As Boolean = True
        Public Property ShowToolbarCustomizeItem As Boolean = True

        Public Property SelectedPage As RibbonPage
            Get
                Return _selected
            End Get
            Set(value As RibbonPage)
                _selected = value
                Render()
            End Set
        End Property

        Protected Overrides Sub SetBoundsCore(x As Integer, y As Integer, width As Integer, height As Integer, specified As BoundsSpecified)
            ' Any requested height is replaced by 124, whereas the DevExpress ribbon works out its
            ' own height from its style and content.
            MyBase.SetBoundsCore(x, y, width, 124, specified)
        End Sub

        Friend Sub Render()
            If _selected Is Nothing OrElse Not _selected.Visible OrElse Not Pages.Contains(_selected) Then _selected = Pages.FirstOrDefault(Function(p) p.Visible)
            If _init Then Return
            SuspendLayout()
            ClearViews(_tabs)
            ClearViews(_headerItems)
            ClearViews(_body)
            For Each page In Pages.Where(Function(p) p.Visible)
                Dim tab As New Button With {.Text = page.Text, .AutoSize = True, .FlatStyle = FlatStyle.Flat, .Margin = New Padding(2, 3, 0, 0)}
                If page Is _selected Then tab.BackColor = SystemColors.Window : tab.Font = New Font(Font, FontStyle.Bold)
                AddHandler tab.Click, Sub() SelectedPage = page
                _tabs.Controls.Add(tab)
            Next
            For Each item In PageHeaderItemLinks
                _headerItems.Controls.Add(item.View())
            Next
            If _selected IsNot Nothing Then
                For Each group In _selected.Groups
                    _body.Controls.Add(group.Build())
                Next
            End If
            ResumeLayout()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _init = True
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _init = False
            Render()
        End Sub
    End Class

    ''' <summary>Shows its item links in a row; right-aligned ones at the right edge.</summary>
    Public Class RibbonStatusBar
        Inherits Control
        Private ReadOnly _left As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .WrapContents = False}
        Private ReadOnly _right As New FlowLayoutPanel With {.Dock = DockStyle.Right, .FlowDirection = FlowDirection.RightToLeft, .WrapContents = False}

        Public Sub New()
            Dock = DockStyle.Bottom
            Height = 30
            Controls.Add(_left)
            Controls.Add(_right)
            ' Only adding a link renders the bar again. Removing one, or changing an item's
            ' Alignment afterwards, keeps the old layout until the next addition, unlike
            ' DevExpress.
            ItemLinks.OnChange = AddressOf Render
        End Sub

        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
        Public Property Ribbon As RibbonControl

        Protected Overrides Sub SetBoundsCore(x As Integer, y As Integer, width As Integer, height As Integer, specified As BoundsSpecified)
            MyBase.SetBoundsCore(x, y, width, 30, specified)
        End Sub

        Private Sub Render()
            ClearViews(_left)
            ClearViews(_right)
            Dim rightWidth = 0
            For Each item In ItemLinks.Reverse()
                If item.Alignment = BarItemLinkAlignment.Right Then
                    Dim c = item.View()
                    _right.Controls.Add(c)
                    rightWidth += If(c.AutoSize, c.PreferredSize.Width, c.Width) + c.Margin.Horizontal
                End If
            Next
            _right.Width = rightWidth
            For Each item In ItemLinks.Where(Function(i) i.Alignment <> BarItemLinkAlignment.Right)
                _left.Controls.Add(item.View())
            Next
        End Sub
    End Class
End Namespace
