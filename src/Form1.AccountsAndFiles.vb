Imports System.IO
Imports System.Threading
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList.Nodes

Partial Public Class Form1
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Private Sub BarButtonItem41_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem41.ItemClick
        AddAccount.ShowDialog(Me)
    End Sub

    Private Sub BarButtonItem42_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem42.ItemClick
        ' Each click makes a fresh dialog, so its fields start empty, and Using disposes it after
        ' it closes. On save the dialog stores the account (unless an OAuth row of that name
        ' already exists) and appends a row to TreeList2.
        Using dialog As New AddOAuthAccount
            dialog.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>
    ''' Opens the dialog of the selected account's auth type filled with its values; the row that
    ''' the dialog adds takes the selected row's place.
    ''' </summary>
    Private Sub BarButtonItem43_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem43.ItemClick
        ' Only the first selected row is edited.
        If TreeList2.Selection.Count = 0 Then
            XtraMessageBox.Show("Select the account to edit in the Account List(s) tab.")
            Return
        End If
        Dim node As TreeListNode = TreeList2.Selection(0)
        ' returnmaildetail decrypts Plain passwords, so the dialog shows plain text, and it turns
        ' the commas in Custom3 into "|", which is why Folders is split on "|" below.
        Dim account As TypeClass.EmailIDToExtraction = returnmaildetail(node)
        ' A row the dialog appends lands at this index, because TreeList2 had count rows before
        ' the dialog opened.
        Dim count As Integer = TreeList2.Nodes.Count
        Dim dialog As XtraForm
        If account.AuthType = "OAuth" Then
            Dim oauth As New AddOAuthAccount
            oauth.TextEdit1.Text = account.AccountName
            oauth.TextEdit2.Text = account.POPServer
            oauth.MemoEdit1.Text = account.Password
            ' Port is text in the row. CInt throws if it is not numeric.
            oauth.SpinEdit1.Value = CInt(account.Port)
            oauth.CheckEdit1.Checked = account.EnableSSL
            oauth.CheckEdit2.Checked = account.EnableTLS
            dialog = oauth
        Else
            Dim plain As New AddAccount
            ' AddAccount clears its fields when it loads, so they are filled after that.
            AddHandler plain.Load, Sub()
                                       plain.LookUpEdit1.Text = account.AccountName
                                       plain.TextEdit2.Text = account.Password
                                       plain.TextEdit3.Text = account.POPServer
                                       plain.SpinEdit1.Value = CInt(account.Port)
                                       plain.CheckEdit1.Checked = account.EnableSSL
                                       plain.CheckEdit4.Checked = account.EnableTLS
                                       ' The filter switch is on when either the subject filter or
                                       ' the body filter is non-empty.
                                       plain.CheckEdit2.Checked = account.SubjectFilter <> "" OrElse account.BodyFilter <> ""
                                       plain.TextEdit1.Text = account.SubjectFilter
                                       plain.TextEdit4.Text = account.BodyFilter
                                       ' "All Folders" means no folder selection. Otherwise each
                                       ' stored folder is added checked, so "INBOX|Sent" gives two
                                       ' checked items.
                                       If account.Folders <> "All Folders" Then
                                           plain.ToggleSwitch1.IsOn = True
                                           For Each folder As String In account.Folders.Split("|"c)
                                               plain.CheckedListBoxControl1.Items.Add(folder, True)
                                           Next
                                       End If
                                   End Sub
            dialog = plain
        End If
        ' ShowDialog blocks until the dialog closes. For OAuth, the stored row is inserted only
        ' when none of that name exists, so an edit changes the list row but leaves an existing
        ' stored row as it was.
        dialog.ShowDialog(Me)
        dialog.Dispose()
        ' If the user cancelled, no row was added and the original stays. With 5 rows and row 1
        ' edited, the new row at index 5 is moved to index 1, which pushes the old row to 2. The
        ' old row is then removed by reference. Only the first added row is moved.
        If TreeList2.Nodes.Count > count Then
            TreeList2.SetNodeIndex(TreeList2.Nodes(count), TreeList2.GetNodeIndex(node))
            TreeList2.Nodes.Remove(node)
        End If
    End Sub

    Private Sub BarButtonItem44_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem44.ItemClick
        ' AuthType is set before Load runs, so only OAuth rows are listed. BarButtonItem2 opens
        ' the default instance, which lists Plain rows.
        Using store As New AccountStore With {.AuthType = "OAuth"}
            store.ShowDialog(Me)
        End Using
    End Sub

    Private Sub BarButtonItem27_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem27.ItemClick
        Performremoveduplicatesperprocess()
    End Sub

    Private Sub BarButtonItem33_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem33.ItemClick
        ' export picks the format from the last three characters of the chosen path, not from this
        ' filter.
        export("Text File (*.txt)|*.txt")
    End Sub

    Private Sub BarButtonItem34_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem34.ItemClick
        export("CSV File (*.csv)|*.csv")
    End Sub

    Private Sub BarButtonItem36_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem36.ItemClick
        export("Excel 97-2003 Workbook (*.xls)|*.xls")
    End Sub

    Private Sub BarButtonItem35_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem35.ItemClick
        export("Excel Workbook (*.xlsx)|*.xlsx")
    End Sub

    Private Sub BarButtonItem25_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem25.ItemClick
        ' Text and CSV files take the same reader. The file name is passed as the source label of
        ' the found addresses.
        extractfromfile("Text Files (*.txt)|*.txt", Sub(path, token) extractfromexcelcls.ExtractFromTextCSV(path, IO.Path.GetFileName(path), token))
    End Sub

    Private Sub BarButtonItem37_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem37.ItemClick
        extractfromfile("CSV Files (*.csv)|*.csv", Sub(path, token) extractfromexcelcls.ExtractFromTextCSV(path, IO.Path.GetFileName(path), token))
    End Sub

    Private Sub BarButtonItem38_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem38.ItemClick
        extractfromfile("Excel Files (*.xlsx, *.xls)|*.xlsx;*.xls", Sub(path, token) extractfromexcelcls.ExtractFromExcel(path, IO.Path.GetFileName(path), token))
    End Sub

    Private Sub BarButtonItem39_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem39.ItemClick
        extractfromfile("PDF Files (*.pdf)|*.pdf",
                        Sub(path, token)
                            ' Pages are joined with a line feed, so an address at the end of one
                            ' page is not fused with text at the start of the next.
                            Using document As UglyToad.PdfPig.PdfDocument = UglyToad.PdfPig.PdfDocument.Open(path)
                                Dim text As String = String.Join(vbLf, document.GetPages().Select(Function(page) UglyToad.PdfPig.DocumentLayoutAnalysis.TextExtractor.ContentOrderTextExtractor.GetText(page)))
                                extractfromexcelcls.ExtractFromTextOnly(text, IO.Path.GetFileName(path), token)
                            End Using
                        End Sub)
    End Sub

    Private Sub BarButtonItem40_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem40.ItemClick
        extractfromfile("Word Documents (*.docx)|*.docx",
                        Sub(path, token)
                            Using document As DocumentFormat.OpenXml.Packaging.WordprocessingDocument = DocumentFormat.OpenXml.Packaging.WordprocessingDocument.Open(path, False)
                                ' Paragraphs inside tables are descendants of Body and are read.
                                ' Headers and footers are separate parts and are not.
                                Dim text As String = String.Join(vbLf, document.MainDocumentPart.Document.Body.Descendants(Of DocumentFormat.OpenXml.Wordprocessing.Paragraph)().Select(Function(p) p.InnerText))
                                extractfromexcelcls.ExtractFromTextOnly(text, IO.Path.GetFileName(path), token)
                            End Using
                        End Sub)
    End Sub

    Private Sub BarButtonItem26_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem26.ItemClick
        ' The MX choice is asked first. GetFiles lists only the top level of the folder, and every
        ' file, whatever its extension, is read as text or CSV.
        EnableMXForm.ShowDialog(Me)
        If XtraFolderBrowserDialog1.ShowDialog(Me) = DialogResult.Cancel Then Return
        Dim folder As String = XtraFolderBrowserDialog1.SelectedPath
        runextraction(Sub(token)
                          For Each file As String In Directory.GetFiles(folder)
                              extractfromexcelcls.ExtractFromTextCSV(file, IO.Path.GetFileName(file), token)
                          Next
                      End Sub)
    End Sub

    ''' <summary>Asks about the MX check, then for the file, and runs the job on it.</summary>
    Sub extractfromfile(ByVal filter As String, ByVal job As Action(Of String, CancellationToken))
        ' The MX dialog is shown, and its choice saved, even when the file dialog is then
        ' cancelled.
        EnableMXForm.ShowDialog(Me)
        XtraOpenFileDialog1.Filter = filter
        ' Clearing FileName keeps the previous file from being preselected.
        XtraOpenFileDialog1.FileName = ""
        If XtraOpenFileDialog1.ShowDialog(Me) = DialogResult.Cancel Then Return
        Dim path As String = XtraOpenFileDialog1.FileName
        runextraction(Sub(token) job(path, token))
    End Sub

    ''' <summary>
    ''' Runs an extraction off the UI thread with a fresh token, which Cancel Task cancels; the
    ''' ribbon is disabled meanwhile.
    ''' </summary>
    Async Sub runextraction(ByVal job As Action(Of CancellationToken))
        ' Each run replaces the source, so Cancel Task cancels only the latest run.
        cancellationTokenSource = New CancellationTokenSource
        Dim token As CancellationToken = cancellationTokenSource.Token
        ' extractfromexcelcls is declared WithEvents, so assigning a new instance moves the
        ' Progress handlers below onto it.
        extractfromexcelcls = New ExtractFromExcelAsync
        disableall()
        StatusDesc.Caption = "Task running..."
        Try
            ' A thread of its own: ExtractFromExcelAsync reads EnableMXForm's default instance
            ' there, which is then made anew and takes the current choice.
            Await Task.Factory.StartNew(Sub() job(token), TaskCreationOptions.LongRunning)
        Catch ex As Exception
            ' An exception thrown in the job surfaces at the Await, back on the UI thread, and is
            ' logged here. The ribbon is re-enabled either way.
            MemoEdit1.AppendLine("Error-" & ex.Message)
        End Try
        enableall()
        StatusDesc.Caption = "Total: " & TreeList1.AllNodesCount
    End Sub

    Private Sub extractfromexcelcls_ProgressMessage(message As String) Handles extractfromexcelcls.ProgressMessage
        ' The extractor raises its events on its own thread. BeginInvoke posts the update to the
        ' UI thread without making the extractor wait.
        BeginInvoke(Sub()
                        MemoEdit1.AppendLine(message)
                        StatusDesc.Caption = message
                    End Sub)
    End Sub

    Private Sub extractfromexcelcls_ProgressPercent(percent As Double) Handles extractfromexcelcls.ProgressPercent
        ' CInt rounds half to even, so 12.5 shows as 12 and 13.5 as 14.
        BeginInvoke(Sub() BarEditItem1.EditValue = CInt(percent))
    End Sub

    Private Sub extractfromexcelcls_ProgressUpdated(batch As TypeClass.emaildata) Handles extractfromexcelcls.ProgressUpdated
        ' Invoke blocks the extraction thread until the rows are appended. No duplicate check is
        ' made, so repeats stay until Remove Duplicates is run.
        Invoke(New UpdateProgressDelegate(AddressOf AddemailWithoutChecking), batch)
    End Sub
End Class
