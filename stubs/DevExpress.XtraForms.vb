' Stand-in for DevExpress WinForms (no registry serves it here): XtraForm, XtraMessageBox, the file and
' folder dialogs, the splash screen manager and the look-and-feel settings, built on System.Windows.Forms.
' Written from the callers.
Namespace DevExpress.XtraEditors
    Public Class FormIconOptions
        Private ReadOnly _form As Form
        Private _icon As Icon
        Friend Sub New(form As Form)
            _form = form
        End Sub
        Public Property Icon As Icon
            Get
                Return _icon
            End Get
            Set(value As Icon)
                _icon = value
                If value IsNot Nothing Then _form.Icon = value
            End Set
        End Property
    End Class

    Public Class XtraForm
        Inherits Form
        Public Sub New()
            IconOptions = New FormIconOptions(Me)
        End Sub
        Public ReadOnly Property IconOptions As FormIconOptions
    End Class

    Public NotInheritable Class XtraMessageBox
        Private Sub New()
        End Sub
        Public Shared Function Show(text As String) As DialogResult
            Return Show(text, "", MessageBoxButtons.OK)
        End Function
        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons) As DialogResult
            Using f As New XtraMessageBoxForm(text, caption, buttons)
                Return ShowCentred(f, Form.ActiveForm)
            End Using
        End Function
        Friend Shared Function ShowCentred(f As Form, owner As IWin32Window) As DialogResult
            f.StartPosition = If(owner Is Nothing, FormStartPosition.CenterScreen, FormStartPosition.CenterParent)
            Return f.ShowDialog(owner)
        End Function
    End Class

    ''' <summary>The window of XtraMessageBox: the text in the label "MessageLabel", one button per choice.</summary>
    Public Class XtraMessageBoxForm
        Inherits XtraForm
        Public Sub New(text As String, caption As String, buttons As MessageBoxButtons)
            Me.Text = caption
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            ShowInTaskbar = False
            Dim results As DialogResult()
            Select Case buttons
                Case MessageBoxButtons.OKCancel : results = {DialogResult.OK, DialogResult.Cancel}
                Case MessageBoxButtons.AbortRetryIgnore : results = {DialogResult.Abort, DialogResult.Retry, DialogResult.Ignore}
                Case MessageBoxButtons.YesNoCancel : results = {DialogResult.Yes, DialogResult.No, DialogResult.Cancel}
                Case MessageBoxButtons.YesNo : results = {DialogResult.Yes, DialogResult.No}
                Case MessageBoxButtons.RetryCancel : results = {DialogResult.Retry, DialogResult.Cancel}
                Case Else : results = {DialogResult.OK}
            End Select
            Dim textSize = TextRenderer.MeasureText(If(text, ""), Font, New Size(460, 0), TextFormatFlags.WordBreak)
            Controls.Add(New Label With {.Name = "MessageLabel", .Text = text, .Location = New Point(16, 16), .Size = textSize})
            Dim row As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 40, .FlowDirection = FlowDirection.RightToLeft}
            For i = results.Length - 1 To 0 Step -1
                Dim b As New Button With {.Text = results(i).ToString(), .DialogResult = results(i)}
                row.Controls.Add(b)
                If results(i) = DialogResult.Cancel OrElse results.Length = 1 Then CancelButton = b
                If i = 0 Then AcceptButton = b
            Next
            Controls.Add(row)
            ClientSize = New Size(Math.Max(textSize.Width + 32, results.Length * 81 + 16), textSize.Height + 32 + row.Height)
        End Sub
    End Class

    ''' <summary>The window of the Xtra file and folder dialogs: a path box, Browse..., OK and Cancel.</summary>
    Public Class XtraPathDialogForm
        Inherits XtraForm
        Private ReadOnly _box As New TextBox With {.Name = "PathBox", .Location = New Point(12, 14), .Width = 380}
        Public Sub New(title As String, path As String, browse As Func(Of String, String))
            Text = title
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            ShowInTaskbar = False
            ClientSize = New Size(500, 84)
            _box.Text = path
            Dim find As New Button With {.Text = "Browse...", .Location = New Point(400, 12), .Width = 88}
            AddHandler find.Click, Sub()
                                       Dim p = browse(_box.Text)
                                       If p IsNot Nothing Then _box.Text = p
                                   End Sub
            Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(320, 50)}
            Dim cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Location = New Point(408, 50), .Width = 80}
            Controls.AddRange({_box, find, ok, cancel})
            AcceptButton = ok
            CancelButton = cancel
        End Sub

        ''' <summary>Shows the form; on OK puts the path box's text in path.</summary>
        Friend Shared Function Ask(owner As IWin32Window, title As String, ByRef path As String, browse As Func(Of String, String)) As DialogResult
            Using f As New XtraPathDialogForm(title, path, browse)
                Dim r = XtraMessageBox.ShowCentred(f, owner)
                If r = DialogResult.OK Then path = f._box.Text
                Return r
            End Using
        End Function
    End Class

    Public Class XtraOpenFileDialog
        Inherits Component
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        Public Property FileName As String = ""
        Public Property Filter As String = ""
        Public ReadOnly Property SafeFileName As String
            Get
                Return IO.Path.GetFileName(FileName)
            End Get
        End Property
        Public Function ShowDialog() As DialogResult
            Return ShowDialog(Nothing)
        End Function
        Public Function ShowDialog(owner As IWin32Window) As DialogResult
            ' Unlike DevExpress, which opens its own file browser, this shows a path box first;
            ' the system dialog, with Filter, appears only through Browse..., and FileName changes
            ' only on OK.
            Return XtraPathDialogForm.Ask(owner, "Open", FileName,
                Function(p)
                    Using d As New OpenFileDialog With {.Filter = Filter, .FileName = p}
                        Return If(d.ShowDialog() = DialogResult.OK, d.FileName, Nothing)
                    End Using
                End Function)
        End Function
    End Class

    Public Class XtraSaveFileDialog
        Inherits Component
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        Public Property FileName As String = ""
        Public Property Filter As String = ""
        Public Function ShowDialog() As DialogResult
            Return ShowDialog(Nothing)
        End Function
        Public Function ShowDialog(owner As IWin32Window) As DialogResult
            ' As with the open dialog, the system save dialog opens only from Browse..., and
            ' FileName changes only on OK.
            Return XtraPathDialogForm.Ask(owner, "Save As", FileName,
                Function(p)
                    Using d As New SaveFileDialog With {.Filter = Filter, .FileName = p}
                        Return If(d.ShowDialog() = DialogResult.OK, d.FileName, Nothing)
                    End Using
                End Function)
        End Function
    End Class

    Public Class XtraFolderBrowserDialog
        Inherits Component
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        Public Property SelectedPath As String = ""
        Public Function ShowDialog() As DialogResult
            Return ShowDialog(Nothing)
        End Function
        Public Function ShowDialog(owner As IWin32Window) As DialogResult
            ' The system folder browser likewise opens only from Browse..., and SelectedPath
            ' changes only on OK.
            Return XtraPathDialogForm.Ask(owner, "Browse For Folder", SelectedPath,
                Function(p)
                    Using d As New FolderBrowserDialog With {.SelectedPath = p}
                        Return If(d.ShowDialog() = DialogResult.OK, d.SelectedPath, Nothing)
                    End Using
                End Function)
        End Function
    End Class
End Namespace

Namespace DevExpress.XtraSplashScreen
    Public Class SplashScreenManager
        Private ReadOnly _type As Type
        Private _form As Form
        Public Sub New(parentForm As Form, waitFormType As Type, useFadeIn As Boolean, useFadeOut As Boolean)
            ' parentForm, the fade flags and ClosingDelay are ignored, and the wait form runs on
            ' the calling thread, whereas DevExpress shows it on a thread of its own.
            _type = waitFormType
        End Sub
        Public Property ClosingDelay As Integer
        Public Sub ShowWaitForm()
            If _type Is Nothing OrElse _form IsNot Nothing Then Return
            _form = CType(Activator.CreateInstance(_type), Form)
            _form.Show()
            _form.Refresh()
        End Sub
        Public Sub CloseWaitForm()
            If _form Is Nothing Then Return
            _form.Close()
            _form.Dispose()
            _form = Nothing
        End Sub
    End Class
End Namespace

Namespace DevExpress.LookAndFeel
    Public Class UserLookAndFeel
        Public Shared ReadOnly [Default] As New UserLookAndFeel
        Private _skin As String = "WXI", _palette As String = ""
        Public ReadOnly Property ActiveSkinName As String
            Get
                Return _skin
            End Get
        End Property
        Public ReadOnly Property ActiveSvgPaletteName As String
            Get
                Return _palette
            End Get
        End Property
        Public Event StyleChanged As EventHandler
        Public Sub SetSkinStyle(skinName As String, paletteName As String)
            ' This only records the names and raises StyleChanged; no control is redrawn in
            ' another skin as DevExpress does.
            _skin = skinName
            _palette = paletteName
            RaiseEvent StyleChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class DXSkinColors
        Public Class FillColors
            ''' <summary>
            ''' This is a fixed color, whereas DevExpress takes Danger from the active skin.
            ''' </summary>
            Public Shared ReadOnly Danger As Color = Color.FromArgb(214, 52, 71)
        End Class
    End Class
End Namespace
