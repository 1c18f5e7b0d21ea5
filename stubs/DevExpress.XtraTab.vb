' Stand-in for DevExpress WinForms' XtraTab (no registry serves it here): a TabControl with the
' members that the program's designers set. Written from the callers.
Imports DevExpress.Utils

Namespace DevExpress.XtraTab
    Public Enum TabOrientation
        [Default]
        Horizontal
        Vertical
    End Enum

    Public Class PageAppearance
        Public ReadOnly Property Header As New AppearanceObject
        Public ReadOnly Property HeaderActive As New AppearanceObject
        Public ReadOnly Property HeaderHotTracked As New AppearanceObject
    End Class

    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize
        Public ReadOnly Property AppearancePage As New PageAppearance
        ''' <summary>
        ''' HeaderOrientation and ShowTabHeader are only stored; unlike DevExpress, setting
        ''' ShowTabHeader to False leaves the headers visible.
        ''' </summary>
        Public Property HeaderOrientation As TabOrientation
        Public Property ShowTabHeader As DefaultBoolean

        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(value As XtraTabPage)
                SelectedTab = value
            End Set
        End Property

        Public Property SelectedTabPageIndex As Integer
            Get
                Return SelectedIndex
            End Get
            Set(value As Integer)
                SelectedIndex = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class XtraTabPage
        Inherits TabPage
        Public ReadOnly Property ImageOptions As New ImageOptions
    End Class
End Namespace
