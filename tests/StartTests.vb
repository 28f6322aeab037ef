Imports System.IO
Imports System.Text.RegularExpressions
Imports Free_Docx_to_PDF_Converter.Free_Docx_to_PDF_Converter

''' <summary>The start, its update check and page views, /startup, the tray's Show and Exit, and the close button.</summary>
Public Class StartTests
    ' The program's start makes FrmMain; with no licence the status link asks for activation.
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

    ''' <summary>What the program has written so far, read as StartProgram's readers append to it.</summary>
    Private Shared Function Written(ByVal output As Text.StringBuilder) As String
        SyncLock output
            Return output.ToString()
        End SyncLock
    End Function

    ''' <summary>Runs the program until its output holds every one of the texts, then ends it.</summary>
    Private Shared Function RunUntil(ByVal dataHome As String, ByVal ParamArray texts As String()) As String
        Dim output As New Text.StringBuilder
        Using program As Process = StartProgram(dataHome, output)
            Try
                WaitFor(Function() texts.All(Function(t) Written(output).Contains(t)), 60)
                Pump(2000)
            Finally
                If Not program.HasExited Then program.Kill()
                program.WaitForExit()
            End Try
        End Using
        Return output.ToString()
    End Function

    ' The first start stores a client GUID, checks for updates (updater.exe with its
    ' three arguments) and sends each page view once, with that GUID; a start soon after checks
    ' nothing.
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
        Assert.Single(Regex.Matches(second, "dp=app-started").Cast(Of Match)())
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

    ''' <summary>
    ''' Opens the tray icon's menu, the icon docked last in trayer's panel, and clicks its item of
    ''' that number (0 Show, 3 Exit, of four).
    ''' </summary>
    Private Shared Sub TrayMenu(ByVal item As Integer)
        Dim icon As Match = Nothing
        WaitFor(Function()
                    Dim panel As String = Run("xdotool", "search --classname ^panel$").Trim()
                    icon = Regex.Matches(Run("xwininfo", "-children -id " & panel), "\s0x(\w+) .*?\s(\d\d+)x(\d+)\+-?\d+\+-?\d+\s+\+(\d+)\+(\d+)").Cast(Of Match)().OrderBy(Function(m) Convert.ToInt64(m.Groups(1).Value, 16)).LastOrDefault()
                    Return icon IsNot Nothing
                End Function, 30)
        Dim before As String() = Visible()
        Run("xdotool", String.Format("mousemove {0} {1} click 3", CInt(icon.Groups(4).Value) + CInt(icon.Groups(2).Value) \ 2, CInt(icon.Groups(5).Value) + CInt(icon.Groups(3).Value) \ 2))
        WaitFor(Function() Visible().Except(before).Any(), 10)
        ' The menu: the tallest of the windows that opened (a tooltip may open too).
        Dim at As Match = Visible().Except(before).Select(AddressOf Geometry).OrderBy(Function(m) CInt(m.Groups(4).Value)).Last()
        Run("xdotool", String.Format("mousemove {0} {1} click 1", CInt(at.Groups(1).Value) + CInt(at.Groups(3).Value) \ 3, CInt(at.Groups(2).Value) + CInt(at.Groups(4).Value) * (2 * item + 1) \ 8))
    End Sub

    ''' <summary>A window's place and size: groups 1 to 4 hold X, Y, WIDTH and HEIGHT.</summary>
    Private Shared Function Geometry(ByVal window As String) As Match
        Return Regex.Match(Run("xdotool", "getwindowgeometry --shell " & window), "X=(\d+)\s+Y=(\d+)\s+WIDTH=(\d+)\s+HEIGHT=(\d+)")
    End Function

    ''' <summary>The top-level windows shown now.</summary>
    Private Shared Function Visible() As String()
        Return Run("xdotool", "search --onlyvisible --maxdepth 1 --classname """"").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ' /startup starts the window minimized and out of the taskbar, and the start
    ' completes; the tray's Show brings it back, normal, in the taskbar, its controls made once.
    <Fact>
    Public Sub StartupArgumentStartsMinimizedAndTrayShowRestores()
        Dim output As New Text.StringBuilder
        Using program As Process = StartProgram(NewFolder(), output, "/startup")
            Try
                Dim state As String = Run("xprop", "-id " & MainWindow("Iconic") & " _NET_WM_STATE")
                Assert.Contains("_NET_WM_STATE_HIDDEN", state)
                Assert.Contains("_NET_WM_STATE_SKIP_TASKBAR", state)
                WaitFor(Function() Written(output).Contains("dt=Word%20to%20PDF%20Converter%2015.0"), 30)

                TrayMenu(0)
                MainWindow("Normal")
                Pump(2000)
                Dim window As String = MainWindow("Normal")
                Assert.DoesNotContain("_NET_WM_STATE_SKIP_TASKBAR", Run("xprop", "-id " & window & " _NET_WM_STATE"))
                Assert.Single(Regex.Matches(Run("xwininfo", "-tree -id " & window), """Output Format :"""))
            Finally
                program.Kill()
                program.WaitForExit()
            End Try
        End Using
    End Sub

    ''' <summary>Starts the program, ends it with close, and checks that it ends at once with 0.</summary>
    Private Shared Sub EndsAtOnce(ByVal close As Action(Of String))
        Using program As Process = StartProgram(NewFolder(), New Text.StringBuilder)
            Try
                Dim window As String = MainWindow("Normal")
                Pump(2000)
                close(window)
                Assert.True(program.WaitForExit(10000))
                Assert.Equal(0, program.ExitCode)
            Finally
                If Not program.HasExited Then program.Kill()
            End Try
        End Using
    End Sub

    ' The close button ends the program while its tray icon is shown.
    <Fact>
    Public Sub CloseButtonEndsTheProgram()
        ' The button's place in the designer (1021, 12; 23 by 21) in a 1060 wide window, scaled.
        EndsAtOnce(Sub(window)
                       Dim width As Integer = CInt(Geometry(window).Groups(3).Value)
                       Run("xdotool", String.Format("mousemove --window {0} {1} {2} click 1", window, width * 2065 \ 2120, width * 45 \ 2120))
                   End Sub)
    End Sub

    ' The tray's Exit ends the program.
    <Fact>
    Public Sub TrayExitEndsTheProgram()
        EndsAtOnce(Sub(window) TrayMenu(3))
    End Sub
End Class
