Namespace Free_Docx_to_PDF_Converter
''' <summary>
''' Shows the word counts that queueWork collects: one "NAME: N" line per document and the total.
''' </summary>
Public Class frmStats

    Public Sub New(ByVal stats As String)
        ' This call is required by the designer.
        InitializeComponent()

        txtStats.Text = stats
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
End Namespace
