Imports Free_Docx_to_PDF_Converter.Free_Docx_to_PDF_Converter

Public Class StartTests
    ' J1: the program's start makes FrmMain; with no licence the status link asks for activation.
    <Fact>
    Public Sub StartShowsTheMainWindowNotActivated()
        Dim main As FrmMain = StartMain()
        Try
            Assert.Equal("Free Word to PDF Converter", Ctl(Of Label)(main, "lblCaption").Text)
            Assert.Equal("Not Activated - Click to Activate now", Ctl(Of LinkLabel)(main, "btnActivationStatus").Text)
            Assert.Equal(Color.MistyRose, Ctl(Of Panel)(main, "statusColor").BackColor)
            Assert.Equal("Portable Document Format(*.pdf)", Ctl(Of ComboBox)(main, "cbFormats").Text)
            Assert.True(Ctl(Of NotifyIcon)(main, "NotifyIcon1").Visible)
        Finally
            main.Dispose()
        End Try
    End Sub
End Class
