' Stand-in for PdfiumViewer, the PDF viewer control (not served by NuGet). Page count, page sizes
' and rendering are handed to Docnet.Core and its bundled pdfium.
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Runtime.InteropServices
Imports Docnet.Core
Imports Docnet.Core.Models

Namespace PdfiumViewer

    ''' <summary>
    ''' This is a plain class in this stub, where PdfiumViewer's PdfViewer is a WinForms UserControl
    ''' that draws the document.
    ''' </summary>
    Public Class PdfViewer
        Implements IDisposable

        Public Property Document As PdfDocument

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class PdfDocument
        Implements IDisposable

        Private ReadOnly bytes As Byte()
        Private ReadOnly sizes As New List(Of SizeF)

        Private Sub New(ByVal bytes As Byte())
            Me.bytes = bytes
            Using reader = DocLib.Instance.GetDocReader(bytes, New PageDimensions(1.0))
                For page As Integer = 0 To reader.GetPageCount() - 1
                    Using pageReader = reader.GetPageReader(page)
                        sizes.Add(New SizeF(pageReader.GetPageWidth(), pageReader.GetPageHeight()))
                    End Using
                Next
            End Using
        End Sub

        Public Shared Function Load(ByVal path As String) As PdfDocument
            Return New PdfDocument(File.ReadAllBytes(path))
        End Function

        Public ReadOnly Property PageCount As Integer
            Get
                Return sizes.Count
            End Get
        End Property

        ''' <summary>Page sizes in points (1/72 inch).</summary>
        Public ReadOnly Property PageSizes As IList(Of SizeF)
            Get
                Return sizes
            End Get
        End Property

        ''' <summary>
        ''' Renders the page on white, scaled to width by height pixels.
        ''' </summary>
        Public Function Render(ByVal page As Integer, ByVal width As Integer, ByVal height As Integer, ByVal dpiX As Single, ByVal dpiY As Single, ByVal forPrinting As Boolean) As Image
            ' dpiX, dpiY and forPrinting are ignored here, unlike PdfiumViewer, which hands them
            ' to pdfium.
            Dim result As New Bitmap(width, height, PixelFormat.Format24bppRgb)
            Using reader = DocLib.Instance.GetDocReader(bytes, New PageDimensions(width / sizes(page).Width))
                Using pageReader = reader.GetPageReader(page)
                    Dim w As Integer = pageReader.GetPageWidth()
                    Dim h As Integer = pageReader.GetPageHeight()
                    Using rendered As New Bitmap(w, h, PixelFormat.Format32bppArgb)
                        Dim data As BitmapData = rendered.LockBits(New Rectangle(0, 0, w, h), ImageLockMode.WriteOnly, PixelFormat.Format32bppArgb)
                        Marshal.Copy(pageReader.GetImage(RenderFlags.RenderAnnotations), 0, data.Scan0, w * h * 4)
                        rendered.UnlockBits(data)
                        Using g As Graphics = Graphics.FromImage(result)
                            g.Clear(Color.White)
                            g.DrawImage(rendered, 0, 0, width, height)
                        End Using
                    End Using
                End Using
            End Using
            Return result
        End Function

        ''' <summary>
        ''' The body is empty because no native document is held here, whereas PdfiumViewer's
        ''' Dispose closes one.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
