Imports DevExpress.XtraTreeList

''' <summary>
''' Checks the list commands, the log and the licence screens by clicking the main window's items
''' through AppDriver and reading the results back on the UI thread. Fill, [Select] and Ids add
''' rows, set the selection and read EmailIDs of a TreeList through Run, and Row builds the
''' clipboard text expected for one copied row. The licence test starts the program twice, the
''' second time with fresh False so that settings saved by the first start stay. Tests that change a
''' stored setting put it back in a Finally block, so later starts in the same run see the usual
''' values.
''' </summary>
Public Class ListAndLicenceTests
    Private Shared Function Ids(ByVal app As AppDriver, ByVal list As TreeList) As String()
        ' Only top-level nodes are read, in their list order.
        Return app.Run(Function() list.Nodes.Select(Function(n) CStr(n.GetValue("EmailID"))).ToArray())
    End Function

    Private Shared Sub Fill(ByVal app As AppDriver, ByVal list As TreeList, ParamArray ids As String())
        app.Run(Sub()
                    For Each id As String In ids
                        ' Only the first two columns get values; a parent of Nothing makes each
                        ' row a top-level node.
                        list.AppendNode(New Object() {id, "name of " & id}, Nothing)
                    Next
                End Sub)
    End Sub

    ''' <summary>
    ''' The brackets are needed because Select is a Visual Basic keyword; indices point into the
    ''' top-level nodes.
    ''' </summary>
    Private Shared Sub [Select](ByVal app As AppDriver, ByVal list As TreeList, ParamArray rows As Integer())
        app.Run(Sub()
                    ' Clearing first makes the given rows the whole selection, with nothing left
                    ' from an earlier step.
                    list.Selection.Clear()
                    For Each i As Integer In rows
                        list.Selection.Add(list.Nodes(i))
                    Next
                End Sub)
    End Sub

    ''' <summary>A copied row: the EmailID and the name Fill gives, then empty cells up to the visible columns.</summary>
    Private Shared Function Row(ByVal id As String, ByVal columns As Integer) As String
        Return id & vbTab & "name of " & id & New String(CChar(vbTab), columns - 2)
    End Function

    <Fact>
    Public Sub Duplicates_KeepTheFirstOfEachEmailID_CaseSensitive()
        Using app As New AppDriver
            Dim main As Form1 = app.Main
            Fill(app, main.TreeList1, "a@x.org", "A@x.org", "a@x.org", "b@y.org", "a@x.org", "b@y.org")
            app.Run(Sub() main.TreeList1.Nodes(3).SetValue("Name", "first"))
            app.Click(main.BarButtonItem3)
            ' Waiting for both the idle worker and the caption avoids reading the list while the
            ' removal is still running.
            app.WaitUntil(Function() Not main.BackgroundWorker1.IsBusy AndAlso main.StatusDesc.Caption.StartsWith("Total"))
            Assert.Equal({"a@x.org", "A@x.org", "b@y.org"}, Ids(app, main.TreeList1))
            Assert.Equal("first", app.Run(Function() main.TreeList1.Nodes(2).GetValue("Name")))
            Assert.Equal("Total: 3", app.Run(Function() main.StatusDesc.Caption))
            Fill(app, main.TreeList1, "c@z.org", "b@y.org")
            app.Click(main.BarButtonItem27)
            app.WaitUntil(Function() Not main.BackgroundWorker1.IsBusy AndAlso main.StatusDesc.Caption.StartsWith("Total"))
            Assert.Equal({"a@x.org", "A@x.org", "b@y.org", "c@z.org"}, Ids(app, main.TreeList1))
            Assert.Equal("Total: 4", app.Run(Function() main.StatusDesc.Caption))
        End Using
    End Sub

    ''' <summary>
    ''' Items 4 to 7 work on the selected tab's list, items 28 to 31 on the Extracted list whatever
    ''' tab is selected.
    ''' </summary>
    <Fact>
    Public Sub DeleteCutCopy_WorkOnTheSelectedRowsOfTheirList_AndClearLogEmptiesTheLog()
        Using app As New AppDriver
            Dim main As Form1 = app.Main
            Dim clip As Func(Of String) = Function() app.Run(Function() Clipboard.GetText())
            Fill(app, main.TreeList1, "e1@x.org", "e2@x.org", "e3@x.org", "e4@x.org")
            Fill(app, main.TreeList2, "acc1@x.org", "acc2@x.org", "acc3@x.org", "acc4@x.org")
            app.Run(Sub()
                        main.XtraTabControl1.SelectedTabPageIndex = 1
                        ' A known clipboard text shows whether any of the clicks below copied
                        ' something.
                        Clipboard.SetText("before")
                    End Sub)
            ' With no rows selected, none of these items may change either list or the clipboard.
            For Each item In {main.BarButtonItem4, main.BarButtonItem6, main.BarButtonItem7, main.BarButtonItem28, main.BarButtonItem30, main.BarButtonItem31}
                app.Click(item)
            Next
            Assert.Equal(4, Ids(app, main.TreeList1).Length)
            Assert.Equal(4, Ids(app, main.TreeList2).Length)
            Assert.Equal("before", clip())

            [Select](app, main.TreeList2, 1, 3)
            app.Click(main.BarButtonItem7)
            ' Copying from the Account List gives 13 cells per row, with the rows joined by CRLF.
            Assert.Equal(Row("acc2@x.org", 13) & vbCrLf & Row("acc4@x.org", 13), clip())
            app.Click(main.BarButtonItem4)
            Assert.Equal({"acc1@x.org", "acc3@x.org"}, Ids(app, main.TreeList2))
            [Select](app, main.TreeList2, 0)
            app.Click(main.BarButtonItem6)
            Assert.Equal({"acc3@x.org"}, Ids(app, main.TreeList2))
            Assert.Equal(Row("acc1@x.org", 13), clip())
            ' BarButtonItem5 clears the whole list on the selected tab, so the Extracted list
            ' keeps its four rows.
            app.Click(main.BarButtonItem5)
            Assert.Empty(Ids(app, main.TreeList2))
            Assert.Equal(4, Ids(app, main.TreeList1).Length)

            [Select](app, main.TreeList1, 0, 2)
            app.Click(main.BarButtonItem31)
            ' The Extracted list copies 8 cells per row, even though the Account List tab is still
            ' selected.
            Assert.Equal(Row("e1@x.org", 8) & vbCrLf & Row("e3@x.org", 8), clip())
            app.Click(main.BarButtonItem28)
            Assert.Equal({"e2@x.org", "e4@x.org"}, Ids(app, main.TreeList1))
            [Select](app, main.TreeList1, 1)
            app.Click(main.BarButtonItem30)
            Assert.Equal({"e2@x.org"}, Ids(app, main.TreeList1))
            Assert.Equal(Row("e4@x.org", 8), clip())
            app.Click(main.BarButtonItem29)
            Assert.Empty(Ids(app, main.TreeList1))
            Fill(app, main.TreeList1, "e5@x.org")
            app.Run(Sub() main.XtraTabControl1.SelectedTabPageIndex = 0)
            ' Once tab 0 is selected, the same item clears the Extracted list instead.
            app.Click(main.BarButtonItem5)
            Assert.Empty(Ids(app, main.TreeList1))

            app.Run(Sub() main.MemoEdit1.Text = "Successful-acc1@x.org")
            app.Click(main.BarButtonItem20)
            ' Answer returns the message box text only after the box has closed.
            Assert.Equal("All logs has been cleared.", app.Answer())
            Assert.Equal("", app.Run(Function() main.MemoEdit1.Text))
        End Using
    End Sub

    ''' <summary>
    ''' The first start only clears FirstS; after its window is closed, the next start shows
    ''' FreeVersion. Register refuses a key the server rejects and says so when the server cannot
    ''' be reached; without a licence every export opens Register instead of the save dialog.
    ''' </summary>
    <Fact>
    Public Sub Licence_StartCheckRegisterAndExport()
        Using app As New AppDriver
            ' A new Settings instance reads the stored value, so the wait ends only once the first
            ' start has saved FirstS.
            app.WaitUntil(Function() Not New Global.ExtractAnyMailUltimate.My.Settings().FirstS, 20)
        End Using
        Using app As New AppDriver(False)
            Dim main As Form1 = app.Main
            ' Only a start with FirstS already cleared shows FreeVersion; SimpleButton3 dismisses
            ' it so the main window can be used.
            app.Click(app.WaitFor(Of FreeVersion)(20).SimpleButton3)
            app.WaitUntil(Function() Not Application.OpenForms.OfType(Of FreeVersion).Any(Function(f) f.Visible))

            app.Click(main.BarButtonItem12)
            Dim register As Register = app.WaitFor(Of Register)()
            app.Run(Sub() register.TextEdit1.Text = "MADE-UP-KEY-0000")
            app.Click(register.SimpleButton1)
            Assert.Equal("The licence key is not valid.", app.Answer())
            Dim settings As Global.ExtractAnyMailUltimate.My.Settings = Global.ExtractAnyMailUltimate.My.Settings.Default
            Try
                settings.LicenceServer = "http://127.0.0.1:9/licence/"
                ' Pointing the setting at an address where no server answers gives the
                ' unreachable-server message instead of the rejection.
                app.Click(register.SimpleButton1)
                Assert.StartsWith("Could not reach the licence server", app.Answer())
            Finally
                ' Restored and saved in Finally, so later starts do not keep the unreachable
                ' address when an assertion above fails.
                settings.LicenceServer = "http://127.0.0.1:8765/licence/"
                settings.Save()
            End Try
            ' Neither attempt may store a key.
            Assert.Equal("", New Global.ExtractAnyMailUltimate.My.Settings().lickey)
            Assert.True(app.Run(Function() register.Visible))
            app.Click(register.SimpleButton2)
            app.WaitUntil(Function() Not register.Visible)

            Fill(app, main.TreeList1, "e1@x.org")
            ' Each export item must open Register and no path dialog while no licence is stored.
            For Each item In {main.BarButtonItem33, main.BarButtonItem34, main.BarButtonItem36, main.BarButtonItem35}
                app.Click(item)
                register = app.WaitFor(Of Register)()
                Assert.False(app.Run(Function() Application.OpenForms.OfType(Of DevExpress.XtraEditors.XtraPathDialogForm).Any()))
                app.Click(register.SimpleButton2)
                app.WaitUntil(Function() Not register.Visible)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsTheAssemblyInformation_ManageTaskSavesTheDnsServer()
        Using app As New AppDriver
            app.Click(app.Main.BarButtonItem18)
            Dim about As AboutBox = app.WaitFor(Of AboutBox)()
            ' All three values are read in one Run, so they come from the same moment on the UI
            ' thread.
            Assert.Equal({"About Extract Any Mail Ultimate", "Extract Any Mail Ultimate", "Copyright © 2026"}, app.Run(Function() {about.Text, about.LabelProductName.Text, about.LabelCopyright.Text}))
            Assert.StartsWith("Version 1.3.2", app.Run(Function() about.LabelVersion.Text))
            Assert.StartsWith("Collects e-mail addresses from mail accounts", app.Run(Function() about.TextBoxDescription.Text))
            app.Click(about.OKButton)
            app.WaitUntil(Function() Not about.Visible)

            Try
                app.Click(app.Main.BarButtonItem11)
                Dim dialog As FrmSettings = app.WaitFor(Of FrmSettings)()
                ' The fresh start in AppDriver saved this DNS server, so the dialog shows it.
                Assert.Equal("127.0.0.1:5353", app.Run(Function() dialog.TextEdit1.Text))
                app.Run(Sub() dialog.TextEdit1.Text = "127.0.0.2:53")
                app.Click(dialog.SimpleButton1)
                app.WaitUntil(Function() Not dialog.Visible)
                ' Reading a new Settings instance shows the value reached the store, not just the
                ' in-memory defaults.
                Assert.Equal("127.0.0.2:53", New Global.ExtractAnyMailUltimate.My.Settings().DnsServer)
            Finally
                ' Put back so later starts look up MX records at the usual test server.
                Global.ExtractAnyMailUltimate.My.Settings.Default.DnsServer = "127.0.0.1:5353"
                Global.ExtractAnyMailUltimate.My.Settings.Default.Save()
            End Try
        End Using
    End Sub
End Class
