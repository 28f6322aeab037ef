Imports System.IO
Imports Microsoft.Win32
Imports Free_Docx_to_PDF_Converter.Free_Docx_to_PDF_Converter

''' <summary>Help, Settings, the tray menu, Our Website and the window itself.</summary>
Public Class WindowTests
    Implements IDisposable

    ReadOnly dialogs As New Dialogs()
    ReadOnly main As FrmMain = StartMain()

    Public Sub Dispose() Implements IDisposable.Dispose
        dialogs.Dispose()
        main.Dispose()
    End Sub

    ' The Help button shows how to use the program.
    <Fact>
    Public Sub HelpTellsHowToUseTheProgram()
        Click(main, "btnHelp_Click")
        Dim help As String = String.Join(" ", dialogs.Seen)
        For Each part As String In {"Add Files", "Add Folder", "Browse...", "Output Format", "Convert Selected", "Protect PDF", "activation code"}
            Assert.Contains(part, help)
        Next
    End Sub

    ' The Settings label and the tray's Settings open frmSettings; saving "Start with Windows"
    ' sets or removes the Run entry with /startup.
    <Fact>
    Public Sub SettingsWindowSetsTheRunEntry()
        For Each opener In {("Label11_Click", True), ("SettingsToolStripMenuItem_Click", False)}
            Click(main, opener.Item1)
            Pump(200)
            Dim settingsWindow As Form = Application.OpenForms.Cast(Of Form)().First(Function(f) f.Name = "frmSettings")
            Ctl(Of CheckBox)(settingsWindow, "chkAutoStart").Checked = opener.Item2
            Click(settingsWindow, "btnSave_Click")

            Dim entry As Object = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run").GetValue("Free Word to PDF Converter")
            Assert.Equal(If(opener.Item2, """" & Application.ExecutablePath & """ /startup", Nothing), entry)
            Assert.Equal(opener.Item2, Settings()("autoStart"))
        Next
    End Sub

    ' The tray's Show brings the window back; Check for updates saves the date of the check.
    <Fact>
    Public Sub TrayMenuShowsAndChecksForUpdates()
        Pump(500)
        main.WindowState = FormWindowState.Minimized
        main.ShowInTaskbar = False
        ' Under Mono a new taskbar setting makes the window again and runs Load again.
        Pump(500)
        Click(main, "ShowWordToPDFConverterToolStripMenuItem_Click")
        Assert.Equal(FormWindowState.Normal, main.WindowState)
        Assert.True(main.ShowInTaskbar)

        Settings()("lastUpdateDate") = New Date(2020, 1, 1)
        Click(main, "CheckForUpdatesToolStripMenuItem_Click")
        WaitFor(Function() Not CType(Field(main, "updater"), Threading.Thread).IsAlive, 10)
        Assert.InRange(CDate(Settings()("lastUpdateDate")), Date.Now.AddMinutes(-1), Date.Now)
    End Sub

    ' Our Website opens the program's web site.
    <Fact>
    Public Sub OurWebsiteOpensTheSite()
        Dim calls As String = RecordCalls("https:/word-to-pdf.calrino.com")
        Click(main, "lblWebsite_Click")
        WaitFor(Function() File.Exists(calls), 10)
    End Sub

    ' The title strip drags the window; Minimize minimizes it and keeps its taskbar entry.
    <Fact>
    Public Sub TitleStripDragsAndMinimizeMinimizes()
        Dim panel As Panel = Ctl(Of Panel)(main, "Panel1")
        Dim mouse As New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)
        main.Location = New Point(100, 100)
        Cursor.Position = New Point(300, 200)
        Run(main, "Panel1_MouseDown", panel, mouse)
        Cursor.Position = New Point(340, 260)
        Run(main, "Panel1_MouseMove", panel, mouse)
        Run(main, "Panel1_MouseUp", panel, mouse)
        Cursor.Position = New Point(500, 500)
        Run(main, "Panel1_MouseMove", panel, mouse)
        Assert.Equal(New Point(140, 160), main.Location)

        Pump(500)
        main.ShowInTaskbar = False
        Pump(500)
        Click(main, "btnMinimize_Click")
        WaitFor(Function() main.WindowState = FormWindowState.Minimized, 5)
        Assert.True(main.ShowInTaskbar)
    End Sub
End Class
