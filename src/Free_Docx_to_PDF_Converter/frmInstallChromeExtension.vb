Namespace Free_Docx_to_PDF_Converter
''' <summary>
''' Named only by FrmMain.Label10_Click, which nothing wires; it holds nothing.
''' </summary>
Public Class frmInstallChromeExtension
    Inherits System.Windows.Forms.Form
End Class
End Namespace
