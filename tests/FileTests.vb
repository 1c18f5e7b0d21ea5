Imports DevExpress.XtraBars
Imports DocumentFormat.OpenXml.Packaging
Imports DocumentFormat.OpenXml.Wordprocessing
Imports NPOI.SS.UserModel
Imports UglyToad.PdfPig.Writer

''' <summary>
''' Runs the main window's extraction items against files written to a temporary folder and checks
''' which addresses get listed. Each test writes its inputs with Put or with the NPOI, PdfPig and
''' Open XML libraries, then starts the program through AppDriver. Start clicks an item and answers
''' the MX question and the path dialog, Extract also waits for the job's "Total" caption, and Rows
''' reads back the addresses listed for one file name. The constructor empties Dir, and xUnit builds
''' a new instance for each test, so every test begins with only an empty "folder" there.
''' </summary>
Public Class FileTests
    Private Shared ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "eamu-filetests")
    ''' <summary>Three addresses, one of them twice, and a line with none.</summary>
    Private Shared ReadOnly Lines As String() = {"Ann <ann@example.org>; bob@hosted.test", "no address on this line", "again ann@example.org, cy@nomx.test"}
    Private Shared ReadOnly Found As String() = {"ann@example.org", "bob@hosted.test", "cy@nomx.test"}

    ''' <summary>
    ''' Wiping the folder keeps files from an earlier test out of the folder extraction, and
    ''' "folder" must exist before Put writes into it.
    ''' </summary>
    Public Sub New()
        If Directory.Exists(Dir) Then Directory.Delete(Dir, True)
        Directory.CreateDirectory(Path.Combine(Dir, "folder"))
    End Sub

    ''' <summary>
    ''' With no text, the shared Lines are written one per line; a name such as "folder/f1.txt"
    ''' needs its subfolder to exist already.
    ''' </summary>
    Private Shared Function Put(name As String, Optional text As IEnumerable(Of String) = Nothing) As String
        Dim file As String = Path.Combine(Dir, name)
        IO.File.WriteAllLines(file, If(text, Lines))
        Return file
    End Function

    ''' <summary>Clicks the item, answers the MX question and the file dialog as a user would.</summary>
    Private Shared Sub Start(app As AppDriver, item As BarItem, file As String, Optional mx As Boolean = False)
        ' Clearing the caption means the later wait for "Total" can only be met by this job, not
        ' by the caption the previous job left.
        app.Run(Sub() app.Main.StatusDesc.Caption = "")
        ' Posted rather than run, because the item opens EnableMXForm modally and Run would not
        ' return until it closed.
        app.Click(item)
        Dim ask As EnableMXForm = app.WaitFor(Of EnableMXForm)()
        app.Run(Sub() ask.CheckEdit1.Checked = mx)
        app.Click(ask.SimpleButton1)
        ' A path of Nothing cancels the dialog, which is how the cancel test stops a job before it
        ' starts.
        app.ChoosePath(file)
    End Sub

    ''' <summary>Runs a job to its end; the status bar shows the total and the ribbon is back.</summary>
    Private Shared Sub Extract(app As AppDriver, item As BarItem, file As String, Optional mx As Boolean = False)
        Start(app, item, file, mx)
        app.WaitUntil(Function() app.Main.StatusDesc.Caption.StartsWith("Total"), 60)
        ' The caption must count every node in the list; for a.txt that is 3 + 250 = 253, giving
        ' "Total: 253".
        Assert.Equal("Total: " & app.Run(Function() app.Main.TreeList1.AllNodesCount), app.Run(Function() app.Main.StatusDesc.Caption))
        ' The first ribbon page shown and RibbonPage5 hidden is the state the tests treat as the
        ' job being over.
        Assert.True(app.Run(Function() app.Main.Ribbon.Pages(0).Visible AndAlso Not app.Main.RibbonPage5.Visible))
    End Sub

    ''' <summary>The sorted addresses listed with the file's name as their Location.</summary>
    Private Shared Function Rows(app As AppDriver, name As String) As String()
        ' Matching Location against the bare file name keeps out rows that earlier jobs in the
        ' same run left in the list.
        Return app.Run(Function() app.Main.TreeList1.Nodes.Where(Function(n) CStr(n.GetValue("Location")) = name).Select(Function(n) CStr(n.GetValue("EmailID"))).OrderBy(Function(s) s).ToArray())
    End Function

    <Fact>
    Public Sub EachKind_ListsTheDistinctAddressesOfTheFile()
        Dim many As String() = Enumerable.Range(0, 250).Select(Function(i) "u" & i & "@example.org").ToArray()
        Put("a.txt", Lines.Concat(many))
        Put("a.csv", {"name,mail"}.Concat(Lines.Select(Function(l) "x," & l.Replace(",", " "))))
        For Each book As IWorkbook In {New NPOI.XSSF.UserModel.XSSFWorkbook(), New NPOI.HSSF.UserModel.HSSFWorkbook()}
            Dim sheet As ISheet = book.CreateSheet("One")
            For r As Integer = 0 To Lines.Length - 1
                sheet.CreateRow(r).CreateCell(0).SetCellValue(Lines(r))
            Next
            ' A numeric cell beside the text must neither fail the read nor add an address.
            sheet.GetRow(0).CreateCell(1).SetCellValue(42.0)
            ' The address on the second sheet appears in withdee, so the check needs every sheet
            ' to be read, not just the first.
            book.CreateSheet("Two").CreateRow(0).CreateCell(0).SetCellValue("dee@example.org")
            Using stream As FileStream = File.Create(Path.Combine(Dir, If(TypeOf book Is NPOI.HSSF.UserModel.HSSFWorkbook, "a.xls", "a.xlsx")))
                book.Write(stream)
            End Using
        Next
        Dim pdf As New PdfDocumentBuilder
        Dim font = pdf.AddStandard14Font(UglyToad.PdfPig.Fonts.Standard14Fonts.Standard14Font.Helvetica)
        Dim page = pdf.AddPage(UglyToad.PdfPig.Content.PageSize.A4)
        For r As Integer = 0 To Lines.Length - 1
            ' Each line is placed 30 points below the last (y = 700, 670, 640), so the three lines
            ' stay apart on the page.
            page.AddText(Lines(r), 12, New UglyToad.PdfPig.Core.PdfPoint(40, 700 - 30 * r), font)
        Next
        File.WriteAllBytes(Path.Combine(Dir, "a.pdf"), pdf.Build())
        Using word As WordprocessingDocument = WordprocessingDocument.Create(Path.Combine(Dir, "a.docx"), DocumentFormat.OpenXml.WordprocessingDocumentType.Document)
            word.AddMainDocumentPart().Document = New Document(New Body(Lines.Select(Function(l) New Paragraph(New Run(New Text(l)))).ToArray()))
        End Using
        Put("folder/f1.txt")
        Put("folder/f2.csv", {"dee@example.org"})
        Dim withdee As String() = Found.Concat({"dee@example.org"}).OrderBy(Function(s) s).ToArray()
        Using app As New AppDriver
            Dim m As Form1 = app.Main
            ' Each tuple holds the item, the file name and the sorted expected addresses; both
            ' workbook formats go through BarButtonItem38.
            For Each c In {(m.BarButtonItem25, "a.txt", Found.Concat(many).OrderBy(Function(s) s).ToArray()), (m.BarButtonItem37, "a.csv", Found),
                           (m.BarButtonItem38, "a.xlsx", withdee), (m.BarButtonItem38, "a.xls", withdee),
                           (m.BarButtonItem39, "a.pdf", Found), (m.BarButtonItem40, "a.docx", Found)}
                Extract(app, c.Item1, Path.Combine(Dir, c.Item2))
                Assert.Equal(c.Item3, Rows(app, c.Item2))
            Next
            ' A folder path lists each file's addresses under its own name, which the next two
            ' checks rely on.
            Extract(app, m.BarButtonItem26, Path.Combine(Dir, "folder"))
            Assert.Equal(Found, Rows(app, "f1.txt"))
            Assert.Equal({"dee@example.org"}, Rows(app, "f2.csv"))
        End Using
    End Sub

    ''' <summary>
    ''' With the MX check on, addresses whose domain has no MX record (nomx.test) or gets no answer
    ''' are dropped. The choice alternates, so a choice kept from an earlier run shows.
    ''' </summary>
    <Fact>
    Public Sub MxCheck_DropsAddressesWithoutAnMxRecord()
        Using app As New AppDriver
            ' i Mod 2 gives off, on, off, on, so a choice the dialog kept from the previous job
            ' would make the next check fail.
            For i As Integer = 0 To 3
                Dim mx As Boolean = i Mod 2 = 1
                Extract(app, app.Main.BarButtonItem25, Put(i & ".txt", Lines.Concat({"dee@nowhere.invalid"})), mx)
                Assert.Equal(If(mx, {"ann@example.org", "bob@hosted.test"}, Found.Concat({"dee@nowhere.invalid"}).ToArray()), Rows(app, i & ".txt"))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub CancelledDialogOrTask_StopsTheJob()
        ' 3000 addresses make the job long enough to be cancelled while it runs.
        Dim file As String = Put("long.txt", Enumerable.Range(0, 3000).Select(Function(i) "n" & i & "@example.org"))
        Using app As New AppDriver
            Dim m As Form1 = app.Main
            For Each item As BarItem In {m.BarButtonItem25, m.BarButtonItem26}
                Start(app, item, Nothing)
                app.WaitUntil(Function() Not Application.OpenForms.OfType(Of DevExpress.XtraEditors.XtraPathDialogForm).Any())
                ' The pause gives a job that wrongly started after the cancelled dialog time to
                ' change the caption or the list.
                Threading.Thread.Sleep(500)
                Assert.Equal("", app.Run(Function() m.StatusDesc.Caption))
                Assert.True(app.Run(Function() m.TreeList1.AllNodesCount = 0 AndAlso m.Ribbon.Pages(0).Visible AndAlso Not m.RibbonPage5.Visible))
            Next
            Start(app, m.BarButtonItem25, file, True)
            app.WaitUntil(Function() m.TreeList1.AllNodesCount > 0, 60)
            app.Click(m.BarButtonItem19)
            app.WaitUntil(Function() m.Ribbon.Pages(0).Visible AndAlso Not m.RibbonPage5.Visible, 60)
            ' Some rows but fewer than the 3000 in the file show the job stopped part of the way
            ' through.
            Assert.InRange(app.Run(Function() m.TreeList1.AllNodesCount), 1, 2900)
            Assert.StartsWith("Total", app.Run(Function() m.StatusDesc.Caption))
        End Using
    End Sub
End Class
