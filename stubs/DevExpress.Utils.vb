' Stand-in for DevExpress WinForms (no registry serves it here): the shared small types of
' DevExpress.Utils and neighbours that the project's designers set. Written from the callers.
Namespace DevExpress.Utils
    Public Enum DefaultBoolean
        ''' <summary>
        ''' The first member is 0, so a new field of this type reads Default in this stub. In
        ''' DevExpress, True is 0, False is 1 and Default is 2, so the same numbers name other
        ''' values.
        ''' </summary>
        [Default]
        [True]
        [False]
    End Enum

    Public Enum FormatType
        None
        Numeric
        DateTime
        Custom
    End Enum

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    ''' <summary>Plain appearance settings: set by the designers, read by nothing.</summary>
    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
    End Class

    Public Class AppearanceObject
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property Font As Font
        Public ReadOnly Property Options As New AppearanceOptions
    End Class

    Public Class ImageOptions
        Public Property SvgImage As Svg.SvgImage
        Public Property SvgImageSize As Size
        Public Property ImagePadding As Padding
    End Class

    Public Class FormatInfo
        Public Property FormatString As String = ""
        Public Property FormatType As FormatType
    End Class

    Public Class WorkspaceManager
        Inherits Component
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        Public Property TargetControl As Control
        Public Property TransitionType As Object
    End Class
End Namespace

Namespace DevExpress.Utils.Svg
    ''' <summary>An SVG image kept as its text; the stand-in does not draw it.</summary>
    Public Class SvgImage
        Public Sub New(Optional text As String = "<svg xmlns=""http://www.w3.org/2000/svg""/>")
            Me.Text = text
        End Sub
        Public ReadOnly Property Text As String
    End Class
End Namespace

Namespace DevExpress.Utils.Animation
    Public Class SlideFadeTransition
    End Class
End Namespace

Namespace DevExpress.Utils.Behaviors
    Public Class BehaviorManager
        Inherits Component
        Implements ISupportInitialize
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace DevExpress.Data
    Public Enum ColumnSortOrder
        None
        Ascending
        Descending
    End Enum
End Namespace

Namespace DevExpress.Export
    Public Enum ClipboardMode
        [Default]
        PlainText
        Formatted
    End Enum

    Public Enum PasteMode
        [Default]
        None
        Append
        Update
    End Enum
End Namespace

Namespace DevExpress.XtraEditors.Repository
    ''' <summary>The settings behind an editor; the designers begin and end their init.</summary>
    Public Class RepositoryItem
        Implements ISupportInitialize
        Public Property Name As String
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemProgressBar
        Inherits RepositoryItem
        Public Property ShowTitle As Boolean
    End Class
End Namespace
