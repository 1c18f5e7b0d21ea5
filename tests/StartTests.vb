Imports DevExpress.LookAndFeel
Imports DevExpress.XtraBars.Ribbon

''' <summary>
''' Checks what the main window shows after a start, and that a palette chosen in one session is set
''' again at the next start. The palette test starts the program twice in one process, resetting the
''' process-wide look and feel between starts, so the palette seen later can only come from what the
''' program stored.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub MainWindow_ShowsItsRibbonPagesListsAndStatusBar()
        Using app As New AppDriver
            Dim main As Form1 = app.Main
            Dim pages As String() = app.Run(Function() main.Ribbon.Pages.Cast(Of RibbonPage).Where(Function(p) p.Visible).Select(Function(p) p.Text).ToArray())
            Assert.Equal({"Extract From Account", "Extract From File", "Export Result", "Help"}, pages)
            Assert.Equal("Extracted Emails(s)", app.Run(Function() main.TreeList1.Parent.Text))
            Assert.Equal("Account List(s)", app.Run(Function() main.TreeList2.Parent.Text))
            Assert.True(app.Run(Function() main.StatusBar.Visible AndAlso main.TreeList1.Visible))
        End Using
    End Sub

    <Fact>
    Public Sub Palette_ChosenAndClosed_IsRestoredAtTheNextStart()
        Dim chosen As String
        Using app As New AppDriver
            chosen = app.Run(Function()
                                 Dim menu As ContextMenuStrip = app.Main.SkinPaletteDropDownButtonItem1.Menu
                                 ' The last entry in the palette menu is clicked, and the active
                                 ' palette name is read on the same UI thread.
                                 menu.Items(menu.Items.Count - 1).PerformClick()
                                 Return UserLookAndFeel.Default.ActiveSvgPaletteName
                             End Function)
        End Using
        ' Resetting the shared look and feel to the WXI skin with no palette means only a stored
        ' choice can bring the palette back.
        UserLookAndFeel.Default.SetSkinStyle("WXI", "")
        Using app As New AppDriver(False)
            Assert.Equal(chosen, app.Run(Function() UserLookAndFeel.Default.ActiveSvgPaletteName))
            Assert.NotEqual("", chosen)
        End Using
    End Sub
End Class
