Imports System.IO
Imports System.IO.Compression
Imports System.Reflection
Imports Free_Docx_to_PDF_Converter.Free_Docx_to_PDF_Converter

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the real forms: their private fields and handlers through reflection, and the dialogs
''' they open through a timer that runs while the dialog's own loop pumps messages.
''' </summary>
Public Module Ui
    Public Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    Sub New()
        ' The program's settings in this run start new, in a folder of the run's own.
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", NewFolder())
    End Sub

    ''' <summary>A field, or a WithEvents control (a property in VB), of the form.</summary>
    Public Function Field(ByVal target As Object, ByVal name As String) As Object
        Dim p As PropertyInfo = target.GetType().GetProperty(name, Flags)
        If p IsNot Nothing Then Return p.GetValue(target)
        Return target.GetType().GetField(name, Flags).GetValue(target)
    End Function

    Public Sub SetField(ByVal target As Object, ByVal name As String, ByVal value As Object)
        target.GetType().GetField(name, Flags).SetValue(target, value)
    End Sub

    Public Function Ctl(Of T)(ByVal target As Object, ByVal name As String) As T
        Return CType(Field(target, name), T)
    End Function

    Public Function Run(ByVal target As Object, ByVal name As String, ParamArray args As Object()) As Object
        Return target.GetType().GetMethod(name, Flags).Invoke(target, args)
    End Function

    ''' <summary>Calls a control's event handler as a click on it does.</summary>
    Public Sub Click(ByVal form As Object, ByVal handler As String)
        Run(form, handler, form, EventArgs.Empty)
    End Sub

    ''' <summary>The main window as the program's start makes it: My.MyApplication.OnCreateMainForm.</summary>
    Public Function StartMain(Optional ByVal beforeShown As Action(Of FrmMain) = Nothing) As FrmMain
        ' The first start's upgrade and update check are tried out of process (StartTests); here the
        ' settings are upgraded and the last check is recent.
        Settings()("UpdateSettings") = False
        Settings()("lastUpdateDate") = Date.Now
        Dim appType As Type = GetType(FrmMain).Assembly.GetType("Free_Docx_to_PDF_Converter.My.MyApplication")
        Dim app As Object = Activator.CreateInstance(appType, True)
        Run(app, "OnCreateMainForm")
        Dim main As FrmMain = CType(appType.GetProperty("MainForm", Flags).GetValue(app), FrmMain)
        If beforeShown IsNot Nothing Then AddHandler main.Load, Sub() beforeShown(main)
        main.Show()
        Pump(300)
        Return main
    End Function

    Public Sub Pump(ByVal milliseconds As Integer)
        Dim until As Date = Date.Now.AddMilliseconds(milliseconds)
        Do While Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Pumps messages until the condition holds; fails after the timeout.</summary>
    Public Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 120)
        Dim until As Date = Date.Now.AddSeconds(seconds)
        Do Until condition()
            If Date.Now > until Then Throw New TimeoutException()
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    Public Function Texts(ByVal parent As Control) As IEnumerable(Of String)
        Dim all As New List(Of String)
        For Each c As Control In parent.Controls
            all.Add(c.Text)
            all.AddRange(Texts(c))
        Next
        Return all
    End Function

    Public Function FindControl(Of T As Control)(ByVal parent As Control, ByVal text As String) As T
        For Each c As Control In parent.Controls
            If TypeOf c Is T AndAlso c.Text.Replace("&", "") = text Then Return CType(c, T)
            Dim inner As T = FindControl(Of T)(c, text)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    Public Function Grid(ByVal main As FrmMain) As DataGridView
        Return Ctl(Of DataGridView)(main, "dgvContent")
    End Function

    Public Function Cell(ByVal main As FrmMain, ByVal row As Integer, ByVal column As String) As Object
        Return Grid(main).Rows(row).Cells(column).Value
    End Function

    ''' <summary>
    ''' Marked, idle rows for the documents, as Add Files makes them, past the free edition's one.
    ''' </summary>
    Public Sub AddRows(ByVal main As FrmMain, ParamArray sources As String())
        For Each source In sources
            Grid(main).Rows.Add(New Object() {True, Path.GetFileName(source), 0, "1 KB", "Idle", source, "4", False})
        Next
    End Sub

    ''' <summary>Add Files, choosing the paths in its file dialog.</summary>
    Public Sub AddFiles(ByVal main As FrmMain, ByVal dialogs As Dialogs, ParamArray paths As String())
        dialogs.Files = paths
        Click(main, "btnFileAdd_Click")
    End Sub

    ''' <summary>Convert Selected, then waits until BackgroundWorker1 has finished.</summary>
    Public Sub ConvertSelected(ByVal main As FrmMain)
        Click(main, "Button3_Click")
        Dim worker As ComponentModel.BackgroundWorker = Ctl(Of ComponentModel.BackgroundWorker)(main, "BackgroundWorker1")
        WaitFor(Function() Not worker.IsBusy)
        Pump(200)
    End Sub

    ''' <summary>
    ''' Puts a program of that name first on PATH; it writes its name and arguments to the file
    ''' whose path is returned.
    ''' </summary>
    Public Function RecordCalls(ByVal program As String) As String
        Dim bin As String = NewFolder()
        Dim script As String = Path.Combine(bin, program)
        Directory.CreateDirectory(Path.GetDirectoryName(script))
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo ""$0 $*"" >> " & bin & "/calls" & vbLf)
        Process.Start("chmod", "+x """ & script & """").WaitForExit()
        Environment.SetEnvironmentVariable("PATH", bin & ":" & Environment.GetEnvironmentVariable("PATH"))
        Return Path.Combine(bin, "calls")
    End Function

    ''' <summary>The program's folder: the build output beside the tests.</summary>
    Public ReadOnly Property ProgramFolder As String = Path.GetDirectoryName(GetType(Ui).Assembly.Location)

    ''' <summary>
    ''' Starts the program itself, as the README's start command does, with its settings under
    ''' dataHome; its console output is collected in output.
    ''' </summary>
    Public Function StartProgram(ByVal dataHome As String, ByVal output As Text.StringBuilder, ParamArray args As String()) As Process
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(ProgramFolder, "FreeDocxtoPDFConverter.exe") & """ " & String.Join(" ", args)) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        psi.EnvironmentVariables("XDG_DATA_HOME") = dataHome
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Dim program As Process = Process.Start(psi)
        Dim collect As DataReceivedEventHandler = Sub(sender, e)
                                                      SyncLock output
                                                          output.AppendLine(e.Data)
                                                      End SyncLock
                                                  End Sub
        AddHandler program.OutputDataReceived, collect
        AddHandler program.ErrorDataReceived, collect
        program.BeginOutputReadLine()
        program.BeginErrorReadLine()
        Return program
    End Function

    ''' <summary>The program's My.Settings.</summary>
    Public Function Settings() As Configuration.ApplicationSettingsBase
        Return CType(GetType(FrmMain).Assembly.GetType("Free_Docx_to_PDF_Converter.My.MySettings").GetProperty("Default").GetValue(Nothing), Configuration.ApplicationSettingsBase)
    End Function

    ''' <summary>A new empty folder for a test's files.</summary>
    Public Function NewFolder() As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "wtp_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(path)
        Return path
    End Function

    ''' <summary>
    ''' Writes a minimal .docx: one paragraph per entry of paragraphs, a page break before each
    ''' entry that starts with a form feed, and docProps/app.xml with Pages only when pages is given.
    ''' </summary>
    Public Function MakeDocx(ByVal path As String, ByVal paragraphs As String(), Optional ByVal pages As Integer = -1, Optional ByVal padding As Integer = 0) As String
        Using zip As ZipArchive = ZipFile.Open(path, ZipArchiveMode.Create)
            Dim props As String = If(pages >= 0, "<Override PartName=""/docProps/app.xml"" ContentType=""application/vnd.openxmlformats-officedocument.extended-properties+xml""/>", "")
            Dim rels As String = If(pages >= 0, "<Relationship Id=""rId2"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/extended-properties"" Target=""docProps/app.xml""/>", "")
            Write(zip, "[Content_Types].xml", "<?xml version=""1.0"" encoding=""UTF-8""?><Types xmlns=""http://schemas.openxmlformats.org/package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/><Default Extension=""bin"" ContentType=""application/octet-stream""/><Override PartName=""/word/document.xml"" ContentType=""application/vnd.openxmlformats-officedocument.wordprocessingml.document.main+xml""/>" & props & "</Types>")
            Write(zip, "_rels/.rels", "<?xml version=""1.0"" encoding=""UTF-8""?><Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/officeDocument"" Target=""word/document.xml""/>" & rels & "</Relationships>")
            Dim body As New Text.StringBuilder
            For Each p As String In paragraphs
                If p.StartsWith(vbFormFeed) Then body.Append("<w:p><w:r><w:br w:type=""page""/></w:r></w:p>")
                body.Append("<w:p><w:r><w:t xml:space=""preserve"">" & Security.SecurityElement.Escape(p.TrimStart(CChar(vbFormFeed))) & "</w:t></w:r></w:p>")
            Next
            Write(zip, "word/document.xml", "<?xml version=""1.0"" encoding=""UTF-8""?><w:document xmlns:w=""http://schemas.openxmlformats.org/wordprocessingml/2006/main""><w:body>" & body.ToString() & "</w:body></w:document>")
            If pages >= 0 Then Write(zip, "docProps/app.xml", "<?xml version=""1.0"" encoding=""UTF-8""?><Properties xmlns=""http://schemas.openxmlformats.org/officeDocument/2006/extended-properties""><Pages>" & pages & "</Pages></Properties>")
            If padding > 0 Then
                Dim noise(padding - 1) As Byte
                Dim random As New Random(1)
                random.NextBytes(noise)
                Using entry As Stream = zip.CreateEntry("word/media/padding.bin", CompressionLevel.NoCompression).Open()
                    entry.Write(noise, 0, noise.Length)
                End Using
            End If
        End Using
        Return path
    End Function

    Private Sub Write(ByVal zip As ZipArchive, ByVal name As String, ByVal text As String)
        Using writer As New StreamWriter(zip.CreateEntry(name).Open())
            writer.Write(text)
        End Using
    End Sub
End Module

''' <summary>
''' Answers the dialogs that the program opens, as a user would: a message box is read and closed,
''' the activation dialog is noted and closed, a file dialog takes Files and a folder dialog takes
''' the folder set on it beforehand. A timer does it while the dialog's own loop pumps messages.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Seen As New List(Of String)
    Public Files As String()
    ''' <summary>Runs in the activation dialog before it is closed.</summary>
    Public OnActivation As Action(Of Form)
    Private WithEvents Timer As New Timer With {.Interval = 100}

    Public Sub New()
        Timer.Start()
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs) Handles Timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Visible Then Continue For
            Select Case f.GetType().Name
                Case "MessageBoxForm"
                    Seen.Add(CStr(f.GetType().GetField("msgbox_text", Flags).GetValue(f)))
                    f.Close()
                Case "frmActivation"
                    Seen.Add(f.Name)
                    OnActivation?.Invoke(f)
                    f.Close()
                Case "Help"
                    Seen.AddRange(Texts(f))
                    f.Close()
                Case "DialogForm"
                    If f.Text = "Open" Then
                        f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = String.Join(" ", Files.Select(Function(p) """" & p & """"))
                    End If
                    FindControl(Of Button)(f, If(f.Text = "Open", "Open", "OK")).PerformClick()
            End Select
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Timer.Dispose()
    End Sub
End Class
