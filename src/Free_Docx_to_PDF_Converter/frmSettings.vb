Namespace Free_Docx_to_PDF_Converter
''' <summary>
''' Edits My.Settings.autoStart. Save stores it and sets or removes the current user's Run entry,
''' which starts the program with "/startup".
''' </summary>
Public Class frmSettings
    Const runKey As String = "Software\Microsoft\Windows\CurrentVersion\Run"
    Const runName As String = "Free Word to PDF Converter"

    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        chkAutoStart.Checked = My.Settings.autoStart
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        My.Settings.autoStart = chkAutoStart.Checked
        My.Settings.Save()

        Using run = My.Computer.Registry.CurrentUser.CreateSubKey(runKey)
            If chkAutoStart.Checked Then
                run.SetValue(runName, """" & Application.ExecutablePath & """ /startup")
            Else
                run.DeleteValue(runName, False)
            End If
        End Using
        Close()
    End Sub
End Class
End Namespace
