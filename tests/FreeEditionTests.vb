Imports System.IO
Imports Docnet.Core
Imports Docnet.Core.Models
Imports Free_Docx_to_PDF_Converter.Free_Docx_to_PDF_Converter

''' <summary>The free edition, from the program's start.</summary>
Public Class FreeEditionTests
    Implements IDisposable

    ReadOnly main As FrmMain = StartMain()
    ReadOnly dialogs As New Dialogs()
    ReadOnly folder As String = NewFolder()

    Public Sub Dispose() Implements IDisposable.Dispose
        dialogs.Dispose()
        main.Dispose()
    End Sub

    Private Function Sized(ByVal name As String, ByVal bytes As Integer) As String
        Dim path As String = IO.Path.Combine(folder, name)
        File.WriteAllBytes(path, New Byte(bytes - 1) {})
        Return path
    End Function

    Private Shared Function PdfText(ByVal path As String) As String
        Using reader = DocLib.Instance.GetDocReader(path, New PageDimensions(1.0))
            Using page = reader.GetPageReader(0)
                Return page.GetText()
            End Using
        End Using
    End Function

    ' Files from the dialog become rows, the size in KB rounded up; a second file is refused.
    <Fact>
    Public Sub AddFilesTakesOneFileWithoutLicence()
        Dim first As String = Sized("first.docx", 1100)
        AddFiles(main, dialogs, first, Sized("second.docx", 1100))

        Assert.Equal(1, Grid(main).RowCount)
        Assert.Equal({True, "first.docx", 0, "2 KB", "Idle", first, "4", False}, Grid(main).Rows(0).Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.Value))
        Assert.Contains("Please upgrade to convert more than one file at once.", dialogs.Seen)
    End Sub

    ' Each .docx directly in the folder becomes a row, the size rounded to the nearest KB;
    ' .doc files are left out and a second .docx is refused.
    <Fact>
    Public Sub AddFolderTakesDocxFilesOnlyAndOneWithoutLicence()
        Sized("a.docx", 1100)
        Sized("b.docx", 1100)
        Sized("c.doc", 1100)
        Ctl(Of FolderBrowserDialog)(main, "FolderBrowserDialog1").SelectedPath = folder
        Click(main, "Button1_Click")

        Assert.Equal(1, Grid(main).RowCount)
        Assert.EndsWith(".docx", CStr(Cell(main, 0, "FileName")))
        Assert.Equal("1 KB", Cell(main, 0, "DocumentSize"))
        Assert.Contains("Please upgrade to convert more than one file at once.", dialogs.Seen)
    End Sub

    ' Customize without a folder converts nothing; Browse..., drawn right of the folder box and
    ' clear of both protection panels, chooses the folder written to.
    <Fact>
    Public Sub OutputFolderIsChosenWithBrowse()
        Dim browse As Button = Ctl(Of Button)(main, "btnBrowse")
        Assert.True(browse.Left >= Ctl(Of TextBox)(main, "txtOutFolder").Right)
        For Each panel As String In {"proDisabled", "proEnabled"}
            Assert.False(browse.Bounds.IntersectsWith(Ctl(Of Panel)(main, panel).Bounds), panel)
        Next
        Dim source As String = MakeDocx(Path.Combine(folder, "report.docx"), {"Quarterly report"})
        AddFiles(main, dialogs, source)
        Ctl(Of RadioButton)(main, "rbCustom").Checked = True
        ConvertSelected(main)
        Assert.Contains("Please choose an output folder.", dialogs.Seen)
        Assert.Equal("Idle", Cell(main, 0, "Status"))

        Dim output As String = NewFolder()
        Ctl(Of FolderBrowserDialog)(main, "FolderBrowserDialog2").SelectedPath = output
        Click(main, "btnBrowse_Click")
        Assert.Equal(output, Ctl(Of TextBox)(main, "txtOutFolder").Text)
        ConvertSelected(main)
        Assert.True(File.Exists(Path.Combine(output, "report.pdf")))
        Assert.False(File.Exists(Path.Combine(folder, "report.pdf")))
    End Sub

    ' Without a licence only PDF can be chosen.
    <Fact>
    Public Sub OtherFormatsNeedAnUpgrade()
        Dim formats As ComboBox = Ctl(Of ComboBox)(main, "cbFormats")
        formats.SelectedIndex = 2
        Assert.Contains("Please upgrade and use this feature.", dialogs.Seen)
        Assert.Equal(0, formats.SelectedIndex)
    End Sub

    ' Convert Selected writes NAME.pdf with the document's text in the source folder, after the
    ' activation dialog, and opens the folder.
    <Fact>
    Public Sub ConvertSelectedWritesThePdf()
        Dim opened As String = RecordCalls("explorer")
        Ctl(Of CheckBox)(main, "chkOFAC").Checked = True

        AddFiles(main, dialogs, MakeDocx(Path.Combine(folder, "letter.docx"), {"Dear reader, hello."}))
        ConvertSelected(main)

        Assert.Equal("frmActivation", dialogs.Seen(0))
        Assert.Equal({"Completed!", "100", "a"}, {Cell(main, 0, "Status"), Cell(main, 0, "Progress").ToString(), Cell(main, 0, "Cancel")})
        Assert.Contains("Dear reader, hello.", PdfText(Path.Combine(folder, "letter.pdf")))
        WaitFor(Function() File.Exists(opened), 10)
        Assert.EndsWith("explorer " & folder, File.ReadAllText(opened).Trim())
    End Sub

    ' The free edition's checks in queueWork, one branch each.
    <Theory>
    <InlineData("size", "Max 2MB file size in Free Version", False)>
    <InlineData("pages over", "Max pages 5 in Free Version", False)>
    <InlineData("pages under", "Max pages 5 see Settings", False)>
    <InlineData("pages 5", "Completed!", True)>
    <InlineData("pages unknown", "Max pages 5 see Settings", False)>
    <InlineData("broken", "Stopped", False)>
    Public Sub FreeEditionLimits(ByVal kind As String, ByVal status As String, ByVal written As Boolean)
        Dim source As String = Path.Combine(folder, "doc.docx")
        Select Case kind
            Case "size" : MakeDocx(source, {"Big"}, 1, 2700000)
            Case "pages over" : MakeDocx(source, {"Seven"}, 7)
            Case "pages under" : MakeDocx(source, {"Two"}, 2)
            Case "pages 5" : MakeDocx(source, {"Five"}, 5)
            Case "pages unknown" : MakeDocx(source, Enumerable.Range(1, 8).Select(Function(n) vbFormFeed & "Page " & n).ToArray())
            Case "broken" : File.WriteAllText(source, "not a Word document")
        End Select
        AddFiles(main, dialogs, source)
        ConvertSelected(main)

        Assert.Equal(status, Cell(main, 0, "Status"))
        Assert.Equal(written, File.Exists(Path.Combine(folder, "doc.pdf")))
    End Sub

    Private Sub ClickCell(ByVal row As Integer, ByVal column As Integer)
        Grid(main).CurrentCell = Grid(main).Rows(row).Cells(column)
        Run(main, "dgvContent_CellClick", Grid(main), New DataGridViewCellEventArgs(column, row))
    End Sub

    Private Sub WaitForRowThreads()
        Dim threads As List(Of Threading.Thread) = CType(Field(main, "ts"), List(Of Threading.Thread))
        WaitFor(Function() {"Completed!", "Stopped"}.Contains(CStr(Cell(main, 0, "Status"))) AndAlso threads.ToArray().All(Function(t) Not t.IsAlive))
        Pump(200)
    End Sub

    ''' <summary>A document of 1,500 pages, long to convert.</summary>
    Private Function Book(ByVal name As String, Optional ByVal pages As Integer = -1) As String
        Dim text = Enumerable.Range(1, 1500).Select(Function(n) vbFormFeed & String.Concat(Enumerable.Repeat("Lorem ipsum dolor sit amet. ", 80)))
        Return MakeDocx(Path.Combine(folder, name), text.ToArray(), pages)
    End Function

    ' A row's own button converts that row alone, on its own thread.
    <Fact>
    Public Sub RowButtonConvertsItsRow()
        AddFiles(main, dialogs, MakeDocx(Path.Combine(folder, "memo.docx"), {"Memo"}))
        ClickCell(0, 6)
        WaitForRowThreads()

        Assert.Equal({"Completed!", "a"}, {Cell(main, 0, "Status"), Cell(main, 0, "Cancel")})
        Assert.True(File.Exists(Path.Combine(folder, "memo.pdf")))
    End Sub

    ' "<" stops the row's conversion; a click in another column toggles the mark.
    <Fact>
    Public Sub RowButtonStopsItsConversionAndOtherCellsToggleTheMark()
        AddFiles(main, dialogs, Book("book.docx"))
        ClickCell(0, 6)
        WaitFor(Function() CStr(Cell(main, 0, "Status")) = "Saving...")
        ClickCell(0, 6)
        WaitForRowThreads()

        Assert.Equal({"Stopped", "0", "4"}, {Cell(main, 0, "Status"), Cell(main, 0, "Progress").ToString(), Cell(main, 0, "Cancel")})
        ClickCell(0, 1)
        Assert.False(CBool(Cell(main, 0, "Check")))
        ClickCell(0, 3)
        Assert.True(CBool(Cell(main, 0, "Check")))
    End Sub

    ' "<" stops its own row while other rows convert, also after another row has finished.
    <Fact>
    Public Sub RowButtonsStopTheirOwnRows()
        AddRows(main, Book("first.docx"), MakeDocx(Path.Combine(folder, "memo.docx"), {"Memo"}), Book("third.docx"))
        ' Each row is started once the one before it is saving: under Mono, rows that change their
        ' cells at the same moment can crash the grid's drawing (libgdiplus).
        Dim start = Sub(row As Integer)
                        ClickCell(row, 6)
                        WaitFor(Function() Not {"Idle", "Converting..."}.Contains(CStr(Cell(main, row, "Status"))))
                    End Sub
        start(0)
        start(1)
        ClickCell(0, 6)
        Pump(300)
        start(2)
        WaitFor(Function() CStr(Cell(main, 1, "Status")) = "Completed!")
        ' The second row's thread ends after its status, once the window has reset the progress bar.
        Pump(1000)
        ClickCell(2, 6)
        WaitForRowThreads()

        Assert.Equal({"Stopped", "Completed!", "Stopped"}, {0, 1, 2}.Select(Function(r) Cell(main, r, "Status")))
    End Sub

    ' "<" on the row that Convert Selected's run converts stops that row; the run goes on.
    <Fact>
    Public Sub RowButtonStopsTheQueuedRunsRow()
        AddRows(main, Book("book.docx", 5), MakeDocx(Path.Combine(folder, "memo.docx"), {"Memo"}, 5))
        Click(main, "Button3_Click")
        WaitFor(Function() CStr(Cell(main, 0, "Status")) = "Saving...")
        ClickCell(0, 6)
        Dim worker As ComponentModel.BackgroundWorker = Ctl(Of ComponentModel.BackgroundWorker)(main, "BackgroundWorker1")
        WaitFor(Function() Not worker.IsBusy)

        Assert.Equal({"Stopped", "4", "Completed!"}, {Cell(main, 0, "Status"), Cell(main, 0, "Cancel"), Cell(main, 1, "Status")})
    End Sub

    ' Remove Completed takes every finished row; Remove Selected takes the marked rows that
    ' are finished, idle, stopped or refused by a limit.
    <Fact>
    Public Sub RemoveButtonsTakeTheirRows()
        Dim rows = {("Completed!", False), ("Idle", True), ("Idle", False), ("Stopped", True), ("Max pages 5 see Settings", True), ("Failed", True), ("Converting...", True)}
        For Each r In rows
            Grid(main).Rows.Add(New Object() {r.Item2, "x.docx", 0, "1 KB", r.Item1, "x.docx", "4", False})
        Next
        Click(main, "Button4_Click")
        Assert.Equal(6, Grid(main).RowCount)
        Click(main, "Button2_Click")

        Assert.Equal({"Idle", "Failed", "Converting..."}, Grid(main).Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("Status").Value))
    End Sub
End Class
