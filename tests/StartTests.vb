Imports System.IO
Imports System.Text.RegularExpressions
Imports Free_Docx_to_PDF_Converter.Free_Docx_to_PDF_Converter

''' <summary>J1, J17's start-up update check, J19's /startup and close, J20.</summary>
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

    ''' <summary>Runs the program until its output holds every one of the texts, then ends it.</summary>
    Private Shared Function RunUntil(ByVal dataHome As String, ByVal ParamArray texts As String()) As String
        Dim output As New Text.StringBuilder
        Using program As Process = StartProgram(dataHome, output)
            Try
                WaitFor(Function() texts.All(Function(t) output.ToString().Contains(t)), 60)
                Pump(2000)
            Finally
                If Not program.HasExited Then program.Kill()
                program.WaitForExit()
            End Try
        End Using
        Return output.ToString()
    End Function

    ' J1, J17, J20: the first start stores a client GUID, checks for updates (updater.exe with its
    ' three arguments) and sends its page views with that GUID; a start soon after checks nothing.
    <Fact>
    Public Sub FirstStartChecksForUpdatesAndTracksPageViews()
        Dim dataHome As String = NewFolder()
        Dim edition As String = "dt=Word%20to%20PDF%20Converter%2015.0"
        Dim first As String = RunUntil(dataHome, "updater.exe: no update found", edition, "dp=update-check", "dp=app-started")
        Dim config As String = File.ReadAllText(Directory.GetFiles(dataHome, "user.config", SearchOption.AllDirectories).Single())
        Dim guid As String = Regex.Match(config, "name=""clientGuid""[^<]*<value>([^<]+)").Groups(1).Value

        Assert.Contains("updater.exe: /silentall -nofreqcheck -nogui", first)
        Assert.All(first.Split(CChar(vbLf)).Where(Function(l) l.Contains("google-analytics")), Sub(hit) Assert.EndsWith("&cid=" & guid, hit.Trim()))
        Dim second As String = RunUntil(dataHome, edition)
        Assert.DoesNotContain("update-check", second)
        Assert.DoesNotContain("updater.exe", second)
        Assert.Contains("dp=app-started&dt=App%20Started&cid=" & guid, second)
    End Sub

    Private Shared Function Run(ByVal program As String, ByVal arguments As String) As String
        Dim psi As New ProcessStartInfo(program, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p As Process = Process.Start(psi)
            Dim output As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return output
        End Using
    End Function

    Private Shared Function Windows() As String()
        Return Run("xdotool", "search --name ""^Word to PDF Converter$""").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>The program's main window, once the window manager shows it in the given state.</summary>
    Private Shared Function MainWindow(ByVal state As String) As String
        Dim window As String = Nothing
        WaitFor(Function()
                    window = Windows().FirstOrDefault(Function(w) Run("xprop", "-id " & w & " WM_STATE").Contains("window state: " & state))
                    Return window IsNot Nothing
                End Function, 30)
        Return window
    End Function

    ' J19: /startup starts the window minimized and out of the taskbar.
    <Fact>
    Public Sub StartupArgumentStartsMinimized()
        Using program As Process = StartProgram(NewFolder(), New Text.StringBuilder, "/startup")
            Try
                Dim state As String = Run("xprop", "-id " & MainWindow("Iconic") & " _NET_WM_STATE")
                Assert.Contains("_NET_WM_STATE_HIDDEN", state)
                Assert.Contains("_NET_WM_STATE_SKIP_TASKBAR", state)
            Finally
                program.Kill()
                program.WaitForExit()
            End Try
        End Using
    End Sub
End Class
