' Stand-in for DevExpress.XtraRichEdit, the document engine (not served by NuGet). It hands the
' work to LibreOffice Writer (soffice --headless), each call with a profile folder of its own.
Imports System.Diagnostics
Imports System.IO
Imports System.IO.Compression

Namespace DevExpress.XtraRichEdit

    Public Structure DocumentFormat
        Private ReadOnly value As Integer

        Private Sub New(ByVal value As Integer)
            Me.value = value
        End Sub

        Public Shared ReadOnly Undefined As New DocumentFormat(0)
        Public Shared ReadOnly PlainText As New DocumentFormat(1)

        Public Shared Operator =(ByVal a As DocumentFormat, ByVal b As DocumentFormat) As Boolean
            Return a.value = b.value
        End Operator

        Public Shared Operator <>(ByVal a As DocumentFormat, ByVal b As DocumentFormat) As Boolean
            Return a.value <> b.value
        End Operator
    End Structure

    ''' <summary>
    ''' Holds only the loaded document's path. After Dispose it can export and save nothing.
    ''' </summary>
    Public Class RichEditDocumentServer
        Implements IDisposable

        Private documentPath As String
        Private disposed As Boolean

        ''' <summary>
        ''' A missing file, a .docx that is not a Word package or a .doc that is not a compound
        ''' file throws.
        ''' </summary>
        Public Sub LoadDocument(ByVal path As String)
            Using stream As FileStream = File.OpenRead(path)
                Dim head(7) As Byte
                stream.Read(head, 0, 8)
                ' Only .doc is checked as a compound file, and every other extension is opened as
                ' a zip package, so an .rtf, .txt or .html file that DevExpress's LoadDocument
                ' would read is refused here.
                If path.EndsWith(".doc", StringComparison.OrdinalIgnoreCase) Then
                    If BitConverter.ToUInt64(head, 0) <> &HE11AB1A1E011CFD0UL Then Throw New InvalidDataException("Not a Word document: " & path)
                Else
                    stream.Position = 0
                    Using package As New ZipArchive(stream, ZipArchiveMode.Read)
                        If package.GetEntry("word/document.xml") Is Nothing Then Throw New InvalidDataException("Not a Word document: " & path)
                    End Using
                End If
            End Using
            documentPath = path
        End Sub

        Public Sub ExportToPdf(ByVal stream As Stream)
            Dim bytes As Byte() = Convert("pdf", "pdf")
            stream.Write(bytes, 0, bytes.Length)
        End Sub

        Public Sub SaveDocument(ByVal path As String, ByVal format As DocumentFormat)
            ' Any format but PlainText writes a PDF in this stub, whereas DevExpress saves in the
            ' format asked for, for example a .docx for OpenXml.
            If format = DocumentFormat.PlainText Then
                File.WriteAllBytes(path, Convert("txt:Text (encoded):UTF8", "txt"))
            Else
                File.WriteAllBytes(path, Convert("pdf", "pdf"))
            End If
        End Sub

        Private Function Convert(ByVal filter As String, ByVal extension As String) As Byte()
            If disposed Then Throw New ObjectDisposedException(NameOf(RichEditDocumentServer))
            If documentPath Is Nothing Then Throw New InvalidOperationException("No document is loaded.")
            Dim work As String = Path.Combine(Path.GetTempPath(), "richedit_" & Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(work)
            Try
                Dim psi As New ProcessStartInfo("soffice") With {
                    .UseShellExecute = False,
                    .RedirectStandardOutput = True,
                    .RedirectStandardError = True,
                    .Arguments = String.Format("""-env:UserInstallation=file://{0}/profile"" --headless --convert-to ""{1}"" --outdir ""{0}"" ""{2}""", work, filter, documentPath)
                }
                Using soffice As Process = Process.Start(psi)
                    soffice.StandardOutput.ReadToEnd()
                    soffice.StandardError.ReadToEnd()
                    soffice.WaitForExit()
                End Using
                Dim output As String = Path.Combine(work, Path.GetFileNameWithoutExtension(documentPath) & "." & extension)
                If Not File.Exists(output) Then Throw New IOException("LibreOffice could not convert " & documentPath)
                Return File.ReadAllBytes(output)
            Finally
                Directory.Delete(work, True)
            End Try
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            disposed = True
        End Sub
    End Class

End Namespace
