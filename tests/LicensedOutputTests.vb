Imports System.IO
Imports Docnet.Core
Imports Docnet.Core.Models
Imports Free_Docx_to_PDF_Converter.Free_Docx_to_PDF_Converter

''' <summary>
''' Licensed outputs behind the licence check: the format is chosen before the Shown handler sets
''' apploaded, and the Protect PDF option and passwords are set in the window; the activation
''' dialog that Convert Selected opens is closed as a user closes it.
''' </summary>
Public Class LicensedOutputTests
    Implements IDisposable

    ReadOnly dialogs As New Dialogs()
    ReadOnly folder As String = NewFolder()
    Dim main As FrmMain

    Public Sub Dispose() Implements IDisposable.Dispose
        dialogs.Dispose()
        main?.Dispose()
    End Sub

    Private Sub Start(ByVal format As Integer)
        main = StartMain(Sub(m) Ctl(Of ComboBox)(m, "cbFormats").SelectedIndex = format)
    End Sub

    Private Function Document(ByVal name As String, ParamArray paragraphs As String()) As String
        Return MakeDocx(Path.Combine(folder, name), paragraphs)
    End Function

    ' Page images in a folder NAME beside NAME.pdf, one per page at the page's size.
    <Theory>
    <InlineData(1, "png")>
    <InlineData(2, "jpg")>
    Public Sub PageImages(ByVal format As Integer, ByVal extension As String)
        Start(format)
        AddFiles(main, dialogs, Document("pages.docx", "First page", vbFormFeed & "Second page", vbFormFeed & "Third page"))
        ConvertSelected(main)

        Dim images As String() = Directory.GetFiles(Path.Combine(folder, "pages")).OrderBy(Function(f) f).ToArray()
        Assert.Equal({"Page 0." & extension, "Page 1." & extension, "Page 2." & extension}, images.Select(Function(f) Path.GetFileName(f)))
        Using reader = DocLib.Instance.GetDocReader(Path.Combine(folder, "pages.pdf"), New PageDimensions(1.0))
            For page As Integer = 0 To 2
                Using image As New Bitmap(images(page)), pageReader = reader.GetPageReader(page)
                    Assert.Equal(New Size(pageReader.GetPageWidth(), pageReader.GetPageHeight()), image.Size)
                    Dim dark As Integer = 0
                    For x As Integer = 0 To image.Width - 1 Step 2
                        For y As Integer = 0 To image.Height - 1 Step 2
                            If image.GetPixel(x, y).GetBrightness() < 0.5 Then dark += 1
                        Next
                    Next
                    Assert.InRange(dark, 10, image.Width * image.Height \ 8)
                End Using
            Next
        End Using
    End Sub

    ' Text: NAME.txt holds the document's text.
    <Fact>
    Public Sub TextFile()
        Start(3)
        AddFiles(main, dialogs, Document("notes.docx", "Buy milk", "Call the bank"))
        ConvertSelected(main)

        Assert.Equal({"Buy milk", "Call the bank"}, File.ReadAllLines(Path.Combine(folder, "notes.txt")).Where(Function(l) l <> ""))
        Assert.Equal("Completed!", Cell(main, 0, "Status"))
    End Sub

    ' Word count: NAME.txt per document and frmStats listing each count and the total, counted
    ' as queueWork counts (lines joined with a space, split on single spaces).
    <Fact>
    Public Sub WordCount()
        Start(4)
        AddFiles(main, dialogs, Document("one.docx", "alpha beta gamma"))
        Dim second As String = Document("two.docx", "one two", "three")
        AddRows(main, second)
        ConvertSelected(main)

        Dim stats As Form = Nothing
        WaitFor(Function()
                    stats = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Name = "frmStats")
                    Return stats IsNot Nothing
                End Function, 10)
        Assert.Equal({"one: 3", "two: 3", "Total Words: 6"}, Ctl(Of TextBox)(stats, "txtStats").Lines.Where(Function(l) l <> ""))
        Assert.True(File.Exists(Path.Combine(folder, "two.txt")))
        stats.Dispose()
    End Sub

    Private Sub Protect(ByVal owner As String, ByVal user As String)
        Start(0)
        ' The test host's start folder is not the program's: pdftk.exe is the copy beside the tests.
        SetField(main, "pdftk", Path.Combine(ProgramFolder, "wordtopdf_core", "pdftk.exe"))
        SetField(main, "PP", True)
        Ctl(Of TextBox)(main, "txtOP").Text = owner
        Ctl(Of TextBox)(main, "txtUP").Text = user
        Ctl(Of CheckBox)(main, "chkAP").Checked = True
        Ctl(Of CheckBox)(main, "chkACC").Checked = False
        AddFiles(main, dialogs, Document("secret.docx", "Top secret"))
        ConvertSelected(main)
    End Sub

    ' Owner and user passwords give NAME_protected.pdf, made by pdftk, which asks for the user
    ' password; a double quote in a password reaches pdftk intact. Protecting it again into the same
    ' folder replaces it, and the queue goes on.
    <Fact>
    Public Sub ProtectedPdf()
        Protect("owner-pw", "us""er")

        Dim protectedPdf As String = Path.Combine(folder, "secret_protected.pdf")
        Assert.Throws(Of Docnet.Core.Exceptions.DocnetLoadDocumentException)(Sub() DocLib.Instance.GetDocReader(protectedPdf, New PageDimensions(1.0)).Dispose())
        Using reader = DocLib.Instance.GetDocReader(protectedPdf, "us""er", New PageDimensions(1.0))
            Assert.Contains("Top secret", reader.GetPageReader(0).GetText())
        End Using
        Assert.True(File.Exists(Path.Combine(folder, "secret.pdf")))

        AddRows(main, Path.Combine(folder, "secret.docx"), Document("other.docx", "Other"))
        ConvertSelected(main)
        Assert.Equal({"Completed!", "Completed!"}, {Cell(main, 1, "Status"), Cell(main, 2, "Status")})
    End Sub

    ' The password rules stop Convert Selected with a message and convert nothing.
    <Theory>
    <InlineData("", "", "Owner or User password are required to apply settings.")>
    <InlineData("same", "same", "Owner or User password cannot be same.")>
    Public Sub PasswordRules(ByVal owner As String, ByVal user As String, ByVal message As String)
        Protect(owner, user)

        Assert.Equal(message, Ctl(Of Label)(main, "lblStatus").Text)
        Assert.Equal("Idle", Cell(main, 0, "Status"))
    End Sub

    ' The output format decides the extension and the document format in initialInformation.
    <Theory>
    <InlineData(0, ".pdf", False)>
    <InlineData(1, ".pdf", False)>
    <InlineData(2, ".pdf", False)>
    <InlineData(3, ".txt", True)>
    <InlineData(4, ".txt", True)>
    Public Sub FormatChoosesExtension(ByVal format As Integer, ByVal extension As String, ByVal plainText As Boolean)
        Start(format)
        Run(main, "initialInformation")

        Assert.Equal(extension, Field(main, "extnsion"))
        Assert.Equal(plainText, Field(main, "docFormat").Equals(DevExpress.XtraRichEdit.DocumentFormat.PlainText))
    End Sub
End Class
