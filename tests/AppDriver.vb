Imports System.Reflection
Imports System.Threading
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program through its own entry point on a thread of its own, as a user starts it,
''' and runs a test's steps on that thread. A click is posted, since it may open a modal dialog;
''' the test then waits for the dialog and answers it.
''' </summary>
Public Class AppDriver
    Implements IDisposable

    Public Shared ReadOnly Work As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "work")
    Public ReadOnly Main As Form1
    Private ReadOnly uithread As Thread

    ''' <param name="fresh">True: a new user's account store and settings store (MX look-ups at the test DNS server); False: what the last start left.</param>
    Public Sub New(Optional ByVal fresh As Boolean = True)
        Directory.CreateDirectory(Work)
        AppDomain.CurrentDomain.SetData("DataDirectory", Work)
        If fresh Then
            File.Delete(Path.Combine(Work, "AccountStore.accdb"))
            ' Mono's settings provider keeps the store in LocalApplicationData\<company>\<assembly>_<evidence>_<hash>.
            Dim local As DirectoryInfo = Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData))
            For Each store As DirectoryInfo In local.GetDirectories().SelectMany(Function(d) d.GetDirectories(GetType(AppDriver).Assembly.GetName().Name & "_*"))
                store.Delete(True)
            Next
            Dim settings As Global.ExtractAnyMailUltimate.My.Settings = Global.ExtractAnyMailUltimate.My.Settings.Default
            settings.Reload()
            settings.DnsServer = "127.0.0.1:5353"
            settings.Save()
        End If
        uithread = New Thread(Sub()
                                  ' Mono posts every Await and BackgroundWorker completion through one control
                                  ' made on the first UI thread; a later start needs one of its own thread.
                                  Dim post As New Control
                                  post.CreateControl()
                                  GetType(WindowsFormsSynchronizationContext).GetField("invoke_control", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, post)
                                  GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}})
                              End Sub)
        uithread.SetApartmentState(ApartmentState.STA)
        uithread.Start()
        Dim deadline As Date = Date.Now.AddSeconds(60)
        Do While Main Is Nothing OrElse Not Main.IsHandleCreated
            If Date.Now > deadline Then Throw New TimeoutException("The main window did not open.")
            Thread.Sleep(100)
            Try
                Main = Application.OpenForms.OfType(Of Form1).FirstOrDefault()
            Catch ex As InvalidOperationException
            End Try
        Loop
        WaitUntil(Function() Main.Visible)
    End Sub

    Public Function Run(Of T)(ByVal f As Func(Of T)) As T
        Return CType(Main.Invoke(f), T)
    End Function

    Public Sub Run(ByVal a As Action)
        Main.Invoke(a)
    End Sub

    Public Sub Click(ByVal item As BarItem)
        Main.BeginInvoke(New Action(AddressOf item.PerformClick))
    End Sub

    Public Sub Click(ByVal button As Button)
        Main.BeginInvoke(New Action(AddressOf button.PerformClick))
    End Sub

    Public Sub WaitUntil(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 30)
        Dim deadline As Date = Date.Now.AddSeconds(seconds)
        Do Until Run(condition)
            If Date.Now > deadline Then Throw New TimeoutException("Waited in vain.")
            Thread.Sleep(100)
        Loop
    End Sub

    Public Function WaitFor(Of T As Form)(Optional ByVal seconds As Integer = 30) As T
        Dim found As T = Nothing
        WaitUntil(Function()
                      found = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Visible)
                      Return found IsNot Nothing
                  End Function, seconds)
        Return found
    End Function

    ''' <summary>Waits for a message box (XtraMessageBox or MsgBox), answers it, waits until it has closed and returns its text.</summary>
    Public Function Answer(Optional ByVal result As DialogResult = DialogResult.OK, Optional ByVal seconds As Integer = 30) As String
        Dim box As Form = Nothing
        WaitUntil(Function()
                      box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso (TypeOf f Is XtraMessageBoxForm OrElse f.GetType().Name = "MessageBoxForm"))
                      Return box IsNot Nothing
                  End Function, seconds)
        Answer = Run(Function()
                       Dim text As String
                       If TypeOf box Is XtraMessageBoxForm Then
                           text = box.Controls.Find("MessageLabel", True)(0).Text
                       Else
                           text = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                       End If
                       box.DialogResult = result
                       Return text
                   End Function)
        WaitUntil(Function() Not Application.OpenForms.Cast(Of Form).Contains(box))
    End Function

    ''' <summary>Answers the stand-in's file or folder dialog with a path (Nothing: Cancel).</summary>
    Public Sub ChoosePath(ByVal path As String)
        Dim dialog As XtraPathDialogForm = WaitFor(Of XtraPathDialogForm)()
        Run(Sub()
                dialog.Controls.Find("PathBox", True)(0).Text = path
                CType(If(path Is Nothing, dialog.CancelButton, dialog.AcceptButton), Button).PerformClick()
            End Sub)
        WaitUntil(Function() Not Application.OpenForms.Cast(Of Form).Contains(dialog))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Dialogs that a test left open first, then the main window.
        Main.BeginInvoke(New Action(Sub()
                                        For Each open As Form In Application.OpenForms.Cast(Of Form).Reverse().ToList()
                                            open.Close()
                                        Next
                                    End Sub))
        uithread.Join(TimeSpan.FromSeconds(30))
    End Sub
End Class
