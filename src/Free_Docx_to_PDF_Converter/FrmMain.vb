' Runs the main window of a document converter. Files listed in the grid dgvContent are converted
' in one of two ways: all checked Idle rows one after another on BackgroundWorker1 (queueWork), or
' a single row on its own thread when its button is clicked (parallelWork). Each conversion loads
' the file into a RichEditDocumentServer and either exports a PDF or saves another format, and
' pdftk can then write a password-protected copy. The license, loaded in the constructor and again
' after each activation dialog, sets isActivated, isFreeTrial and maxPages, which both conversion
' paths read to apply free-version limits. Row state lives in the grid cells (check in column 0,
' button glyph in column 6, Status text), which the stop logic and the remove buttons read back.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.IO
Imports System.Drawing.Imaging
Imports DevExpress.XtraRichEdit
Imports System.Text
Imports System.Diagnostics
Imports PdfiumViewer
Imports System.Net.Mail
Imports Activatar
Imports GoogleMeasurementProtocol
Imports System.Threading
Imports lum_sdk

Namespace Free_Docx_to_PDF_Converter
Public Class FrmMain
    ''' <summary>
    ''' Set by MouseDown on Panel1, lblCaption or statusColor and cleared by their MouseUp; while it
    ''' is set, each MouseMove handler moves the form with the cursor.
    ''' </summary>
    Dim drag As Boolean
    ''' <summary>
    ''' Cursor offset from the form's left edge at the moment of the press, so the form keeps the
    ''' same grip point under the cursor while dragged.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer
    ''' <summary>
    ''' Number of files picked in the last OpenFileDialog, used as the loop bound in
    ''' btnFileAdd_Click.
    ''' </summary>
    Dim nooffiles As Integer
    ''' <summary>
    ''' Result of the last startProcess call; it is a field rather than a local, so it is shared by
    ''' all calls.
    ''' </summary>
    Private success As Boolean
    ''' <summary>
    ''' Row indexes rebuilt on every initialInformation call: checked rows whose Status is Idle, in
    ''' grid order. killProcess maps a row to its entry in th through its position in this list.
    ''' </summary>
    Dim selectedfiles As List(Of Integer)
    ''' <summary>
    ''' th holds threads started by startParallel, or a queued run's thread. ts holds threads started
    ''' from a row's own button.
    ''' </summary>
    Dim th As New List(Of Threading.Thread)
    ''' <summary>
    ''' Reads and writes of ts are done under SyncLock ts, because parallelWork removes its own
    ''' thread from the list on a worker thread.
    ''' </summary>
    Dim ts As New List(Of Threading.Thread)
    Dim tsIndex As Integer = 0
    ''' <summary>
    ''' True writes each output next to its source file, False writes every output into
    ''' txtOutFolder.
    ''' </summary>
    Dim isSourceFolder As Boolean
    ''' <summary>
    ''' Undefined selects the PDF export path in both conversion methods; any other value is passed
    ''' to SaveDocument.
    ''' </summary>
    Dim docFormat As New DevExpress.XtraRichEdit.DocumentFormat
    Dim extnsion As String
    ''' <summary>
    ''' Text of cbFormats captured at start; queueWork compares it against exact item texts to
    ''' decide what to do after saving.
    ''' </summary>
    Dim outputOption As String = ""
    ''' <summary>
    ''' Collects one "name: count" line per document for the word-count report and is recreated at
    ''' the start of each queued run.
    ''' </summary>
    Dim wordCount As StringBuilder
    Dim wordCountTotal As Integer = 0
    ''' <summary>
    ''' Page limit for free use: Free and FreeTrial set it to 5, FullActivated sets it to 0.
    ''' </summary>
    Dim maxPages As Integer = 5
    ''' <summary>
    ''' Set only through statusActivated and statusNotActivated, which loadLicenseStatus calls.
    ''' </summary>
    Dim isActivated As Boolean = False
    Dim activatedFreeTrial As Boolean = False
    Dim updater As Thread
    ''' <summary>
    ''' Ends with a backslash, so the tool path below is a plain concatenation.
    ''' </summary>
    Dim appPath As String = Application.StartupPath & "\wordtopdf_core\"
    Dim pdftk As String = appPath & "pdftk.exe"
    ''' <summary>
    ''' PP turns on pdftk protection, and AP, ASR, ACC, AMA and AMC each add one "allow" permission
    ''' to the pdftk call. OFAC opens the output folder in Explorer after a conversion. These mirror
    ''' the check boxes; LoadSettings reads them from My.Settings and Button5 saves them.
    ''' </summary>
    Dim PP As Boolean = True
    Dim AP As Boolean = True
    Dim ASR As Boolean = True
    Dim ACC As Boolean = True
    Dim AMA As Boolean = True
    Dim AMC As Boolean = True
    Dim OFAC As Boolean = True
    Dim license As ProductLicense
    Private _licenseManager As ProductLicenseManager
    ''' <summary>
    ''' App_id and App_title are set in the constructor. RSAPublicKey builds every
    ''' ProductLicenseManager, and ID followed by Title forms the license id.
    ''' </summary>
    Dim startInfo = New AppInfo
    Dim close_application As Boolean = True
    ''' <summary>
    ''' Wired to the empty worker_* handlers in New and started once in FrmMain_Load.
    ''' </summary>
    Dim worker As New System.ComponentModel.BackgroundWorker
    Dim resetEvent As New AutoResetEvent(False)
    Dim showTrialPanel As Boolean = False
    Dim trialMessage As String = ""
    Dim Starting As Region
    Dim Form As frmActivation
    Dim isFreeTrial As Boolean = False
    ''' <summary>
    ''' Set by loadLicenseStatus and EnableFeatures.
    ''' </summary>
    Dim filesizeLimit As Boolean = True
    ''' <summary>
    ''' Output folder of the row most recently started, overwritten per row by either conversion
    ''' path; it is the folder Explorer opens when OFAC is on.
    ''' </summary>
    Dim sourceFolder As String = ""
    Dim showMessageFrm As Boolean = True
    Dim forced As Boolean = False
    ''' <summary>
    ''' 1 for Free, 2 for FreeTrial, 3 for FullActivated.
    ''' </summary>
    Dim appVersion As Integer = 0
    ''' <summary>
    ''' Set at the end of FrmMain_Shown; until then cbFormats_SelectedIndexChanged does not restrict
    ''' the format choice.
    ''' </summary>
    Dim apploaded As Boolean = False
    Dim loadDone As Boolean = False
    Public Property CornerRadius As CornerRadius

    ''' <summary>
    ''' Under Mono a new ShowInTaskbar makes the window again, and the controls in it would be made
    ''' twice, the old ones left blank on top. They are set aside while the window is made.
    ''' </summary>
    Public Shadows Property ShowInTaskbar As Boolean
        Get
            Return MyBase.ShowInTaskbar
        End Get
        Set(value As Boolean)
            If value = MyBase.ShowInTaskbar Then Return
            ' The controls are copied into an array before Clear, because Clear empties the
            ' collection that the array is read from; AddRange then puts back the same instances
            ' in the same order.
            Dim parts As Control() = Controls.Cast(Of Control)().ToArray()
            Controls.Clear()
            MyBase.ShowInTaskbar = value
            Controls.AddRange(parts)
        End Set
    End Property

    ''' <summary>
    ''' Wired to worker in New. The handler bodies are empty, so RunWorkerAsync in Load completes
    ''' without doing any work.
    ''' </summary>
    Private Sub worker_ProgressChanged(sender As Object, e As ProgressChangedEventArgs)

    End Sub

    Private Sub worker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)

    End Sub

    Private Sub worker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Environment.Exit ends the process at once, including conversion threads. Those threads
        ' are foreground threads and would otherwise keep the process alive. The tray icon is
        ' taken away first: under Mono, a shown icon makes Environment.Exit crash or hang.
        NotifyIcon1.Visible = False
        Environment.Exit(0)
    End Sub

    ''' <summary>
    ''' ShowInTaskbar is set first so the minimized window has a taskbar button to restore from,
    ''' even after a "/startup" launch turned it off.
    ''' </summary>
    Private Sub btnMinimize_Click(sender As Object, e As EventArgs) Handles btnMinimize.Click
        ShowInTaskbar = True
        WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Stores the cursor's offset from the form's top-left corner; the MouseMove handler subtracts
    ''' it so the form does not jump to the cursor.
    ''' </summary>
    Private Sub Panel1_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel1.MouseDown
        drag = True
        mousex = Cursor.Position.X - Left
        mousey = Cursor.Position.Y - Top
    End Sub

    Private Sub Panel1_MouseLeave(sender As Object, e As EventArgs) Handles Panel1.MouseLeave
    End Sub

    Private Sub Panel1_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel1.MouseMove
        If drag Then
            Top = Cursor.Position.Y - mousey
            Left = Cursor.Position.X - mousex
        End If
    End Sub

    ''' <summary>
    ''' Adds the picked files as rows; ShowMessage runs first and may open the activation dialog.
    ''' </summary>
    Private Sub btnFileAdd_Click(sender As Object, e As EventArgs) Handles btnFileAdd.Click
        ShowMessage()

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            nooffiles = OpenFileDialog1.FileNames.Count
            Dim docLength As Long
            Dim fPath As String
            For i As Integer = 0 To nooffiles - 1
                ' The limit is checked before each add. With an unlicensed status and an empty
                ' grid, the first file is added and the second stops the loop with the message;
                ' with a non-empty grid, nothing is added.
                If dgvContent.RowCount >= 1 And license.Status <> LicenseStatus.Licensed And license.Status <> LicenseStatus.Activated Then
                    MessageBox.Show("Please upgrade to convert more than one file at once.")
                    Exit For
                End If

                fPath = OpenFileDialog1.FileNames(i)
                ' Size is rounded up to whole KB: a file of 1,500 bytes gives 1.46, shown as "2
                ' KB".
                docLength = Math.Ceiling(New System.IO.FileInfo(fPath).Length / 1024)
                ' Row layout by cell: check, file name, progress, size text, Status "Idle", full
                ' path (read back as "FileAddress"), button glyph "4" and IsModified False.
                dgvContent.Rows.Add(New Object() {True, System.IO.Path.GetFileName(fPath), 0, docLength & " KB", "Idle", fPath, "4", False})
            Next
            ' Resets the tooltip of every row, not only the rows just added.
            For Each row As DataGridViewRow In dgvContent.Rows
                row.Cells(6).ToolTipText = "Start"
            Next row
        End If
    End Sub

    ''' <summary>
    ''' A click on column 6 starts or stops that row, and a click on any other cell toggles the
    ''' row's check. Header clicks have RowIndex -1 and do nothing.
    ''' </summary>
    Private Sub dgvContent_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvContent.CellClick

        Dim rowSelected As DataGridViewRow = dgvContent.CurrentRow

        If e.RowIndex > -1 Then
            If e.ColumnIndex = 6 Then
                ' Glyph "4" means the row can be started. initialInformation must succeed first;
                ' it returns False only for a custom output choice with no folder.
                If rowSelected.Cells(6).Value = "4" Then
                    If initialInformation() Then
                        rowSelected.Cells(0).Value = True
                        ' IsModified marks the row as started from its own button, so its thread
                        ' is in ts and a later Stop goes through killSingleProcess.
                        rowSelected.Cells("IsModified").Value = True
                        If startProcess(e.RowIndex) Then
                            rowSelected.Cells(6).Value = "<"
                            rowSelected.Cells(6).ToolTipText = "Stop"
                        End If
                    End If
                ElseIf rowSelected.Cells(6).Value = "<" And rowSelected.Cells("Status").Value <> "Idle" Then
                    If Not (rowSelected.Cells("IsModified").Value) Then
                        If killProcess(e.RowIndex) Then
                            rowSelected.Cells(6).Value = "4"
                            rowSelected.Cells(6).ToolTipText = "Start"
                            rowSelected.Cells("IsModified").Value = True
                        End If
                    Else
                        If killSingleProcess(e.RowIndex) Then
                            rowSelected.Cells(6).Value = "4"
                            rowSelected.Cells(6).ToolTipText = "Start"
                            rowSelected.Cells("IsModified").Value = True
                        End If
                    End If
                End If
            Else
                ' The check in column 0 decides whether initialInformation includes the row in the
                ' next queued run.
                rowSelected.Cells(0).Value = Not (rowSelected.Cells(0).Value)
            End If
        End If
        rowSelected = Nothing
    End Sub

    ''' <summary>
    ''' Starts parallelWork for one row and appends its thread, named after the row, to ts.
    ''' tsIndex counts the threads in ts, so ts(tsIndex - 1) is the newest thread.
    ''' </summary>
    Private Function startProcess(ByVal rIndex As Integer) As Boolean
        Try
            SyncLock ts
                ' The thread name holds the row index as text; killSingleProcess searches ts by
                ' this name.
                ts.Add(New System.Threading.Thread(New System.Threading.ParameterizedThreadStart(Sub(a) parallelWork(a))) With {.Name = CStr(rIndex)})
                ts(tsIndex).Start(rIndex)
                tsIndex += 1
            End SyncLock
            success = True
        Catch ex As Exception
            success = False
        End Try
        Return success
    End Function

    ''' <summary>
    ''' Aborts the newest thread in ts that was started for row rIndex, the row whose cells are
    ''' updated.
    ''' </summary>
    Private Function killSingleProcess(ByVal rIndex As Integer) As Boolean
        Dim rowSelected As DataGridViewRow = dgvContent.Rows(rIndex)
        Dim rowThread As Threading.Thread
        Try
            SyncLock ts
                ' FindLast returns Nothing when no thread carries the row's name. The IsAlive call
                ' then throws, and the Catch returns False, leaving the row's cells unchanged.
                rowThread = ts.FindLast(Function(t) t.Name = CStr(rIndex))
            End SyncLock
            If rowThread.IsAlive Then
                rowThread.Abort()
                ' These cells are written here as well as in parallelWork's Catch, so the row
                ' reads Stopped with zero progress once Stop succeeds.
                rowSelected.Cells("Status").Value = "Stopped"
                rowSelected.Cells("Progress").Value = 0
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' A row's position in selectedfiles is used as its index in th, which startParallel or a queued
    ''' run fills in list order. A row not in selectedfiles gives -1, the lookup throws, and False is
    ''' returned.
    ''' </summary>
    Private Function killProcess(ByVal rIndex As Integer) As Boolean
        ' IndexOf gives -1 for a row not in selectedfiles, so th(-1) throws and the Catch returns
        ' False.
        Dim selectedServer As Integer = selectedfiles.IndexOf(rIndex)
        Dim rowSelected As DataGridViewRow = dgvContent.Rows(rIndex)
        Try
            If th(selectedServer).IsAlive Then
                th(selectedServer).Abort()
                rowSelected.Cells("Status").Value = "Stopped"
                rowSelected.Cells("Progress").Value = 0
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Adds every .docx in the top level of the chosen folder; subfolders are not searched.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ShowMessage()

        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim docxFiles = Directory.GetFiles(FolderBrowserDialog1.SelectedPath, "*.docx")
            If docxFiles.Count > 0 Then
                Dim docLength As Long
                Dim fPath As String
                For i As Integer = 0 To docxFiles.Count - 1
                    fPath = docxFiles(i)
                    ' Size here is rounded to the nearest KB, not rounded up: 1,400 bytes gives
                    ' 1.37, shown as "1 KB".
                    docLength = Math.Round(New System.IO.FileInfo(fPath).Length / 1024)
                    ' Unlike btnFileAdd_Click, the limit ends the whole handler with Return, so no
                    ' later file in the folder is added either.
                    If dgvContent.RowCount >= 1 And license.Status <> LicenseStatus.Licensed And license.Status <> LicenseStatus.Activated Then
                        MessageBox.Show("Please upgrade to convert more than one file at once.")
                        Return
                    End If
                    dgvContent.Rows.Add(New Object() {True, System.IO.Path.GetFileName(fPath), 0, docLength & " KB", "Idle", fPath, "4", False})
                Next
            End If
        End If
    End Sub

    Private Function initialInformation() As Boolean
        ' Recreated on every call, including a single-row start from the grid button, so
        ' selectedfiles always reflects the latest call.
        selectedfiles = New List(Of Integer)

        ' Output to the source folder needs nothing else; a custom output needs txtOutFolder to be
        ' non-empty, or the call shows a message and returns False before touching any format
        ' field.
        If rbSourceFolder.Checked Then
            isSourceFolder = True
        Else
            If Not txtOutFolder.Text = "" Then
                isSourceFolder = False
            Else
                MsgBox("Please choose an output folder.", MsgBoxStyle.Exclamation, "No Output Folder Selected")
                Return False
            End If
        End If

        ' Defaults for every index not named below: the document is exported as PDF, and queueWork
        ' then acts on outputOption, for example to render images from that PDF.
        docFormat = DevExpress.XtraRichEdit.DocumentFormat.Undefined
        extnsion = ".pdf"
        outputOption = cbFormats.Text

        Select Case cbFormats.SelectedIndex
            Case 0
                docFormat = DevExpress.XtraRichEdit.DocumentFormat.Undefined
                extnsion = ".pdf"
            Case 3
                docFormat = DevExpress.XtraRichEdit.DocumentFormat.PlainText
                extnsion = ".txt"
            Case 4
                docFormat = DevExpress.XtraRichEdit.DocumentFormat.PlainText
                extnsion = ".txt"
        End Select

        For i As Integer = 0 To dgvContent.RowCount - 1
            ' Only rows that are both checked and still Idle are queued; Completed, Stopped or
            ' limit-message rows are skipped until they are removed and added again.
            If dgvContent.Rows(i).Cells(0).Value = True And dgvContent.Rows(i).Cells("Status").Value = "Idle" Then
                selectedfiles.Add(i)
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Starts the queued run for all selected rows.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        ' The activation dialog opens unless both isActivated and isFreeTrial are True; a
        ' confirmed dialog reloads the license and reapplies its status before the run starts.
        If isActivated = False Or (isFreeTrial = False) Then
            Dim dialog As frmActivation = New frmActivation(startInfo)
            Dim result = dialog.ShowDialog(Me)

            If result = DialogResult.OK Then
                Dim publicKey As String = startInfo.RSAPublicKey
                _licenseManager = New ProductLicenseManager(publicKey)
                Dim id = startInfo.ID.ToString() + startInfo.Title
                license = _licenseManager.LoadLicense(id)
                loadLicenseStatus()
            End If
        End If

        If PP = True Then
            ' With protection on, at least one password must be given and the two must differ;
            ' otherwise lblStatus shows the reason in red and nothing starts.
            If (txtOP.Text Is "") And (txtUP.Text Is "") Then
                Invoke(New MethodInvoker(Sub()
                                             lblStatus.Text = "Owner or User password are required to apply settings."
                                             lblStatus.ForeColor = Color.Red
                                         End Sub))
                Exit Sub
            ElseIf txtOP.Text = txtUP.Text Then
                Invoke(New MethodInvoker(Sub()
                                             lblStatus.Text = "Owner or User password cannot be same."
                                             lblStatus.ForeColor = Color.Red
                                         End Sub))
                Exit Sub
            Else
                lblStatus.Text = ""
                lblStatus.ForeColor = Color.Black
                If initialInformation() Then
                    ' The worker is started only when rows were selected and no run is in
                    ' progress; a second click during a run does nothing.
                    If selectedfiles.Count > 0 And Not BackgroundWorker1.IsBusy Then BackgroundWorker1.RunWorkerAsync()
                End If
            End If
        Else
            lblStatus.Text = ""
            lblStatus.ForeColor = Color.Black
            If initialInformation() Then
                If selectedfiles.Count > 0 And Not BackgroundWorker1.IsBusy Then BackgroundWorker1.RunWorkerAsync()
            End If
        End If

    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Word-count state is reset here, so the report shown at the end covers only this run.
        wordCount = New StringBuilder
        wordCountTotal = 0
        ' The queued rows are converted on this thread, so th holds it at each row's place for
        ' killProcess. A row's Stop aborts it there; aborted outside queueWork's own Catch, the run
        ' goes on with the rows still Idle.
        th.AddRange(Enumerable.Repeat(Thread.CurrentThread, selectedfiles.Count))
        Do
            Try
                queueWork(selectedfiles)
                Exit Do
            Catch ex As ThreadAbortException
                Thread.ResetAbort()
            End Try
        Loop
        ' Once th is cleared, killProcess finds no entry for these rows and returns False.
        th.Clear()
    End Sub

    Private Sub BackgroundWorker1_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        Try
            ' ProgressBar.Value throws for values outside the bar's range; such reports are
            ' dropped.
            ProgressBarAll.Value = e.ProgressPercentage
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Starts one thread per listed row, all at once, and records them in th in list order.
    ''' </summary>
    Private Sub startParallel(ByVal parallelFiles As List(Of Integer))
        th.Clear()
        Dim thIndex As Integer = 0
        Try
            For Each value In parallelFiles
                th.Add(New Threading.Thread(New Threading.ParameterizedThreadStart(Sub(a) parallelWork(a))))
                th(thIndex).Start(value)
                thIndex += 1
                ' Reports the share of threads started, not finished: for 3 rows this gives 33, 67
                ' and 100 after rounding to an Integer.
                BackgroundWorker1.ReportProgress(thIndex / parallelFiles.Count * 100)
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Converts the single row at grid index i on the calling thread, which is a row thread from
    ''' startProcess or startParallel.
    ''' </summary>
    Private Sub parallelWork(ByVal i As Integer)
        ' Sized to the row count and indexed by row index; the array is local, so each thread has
        ' its own, holding one server.
        Dim docServers(dgvContent.RowCount - 1) As RichEditDocumentServer
        Dim rowSelected As DataGridViewRow = dgvContent.Rows(i)
        rowSelected.Cells("Status").Value = "Converting..."

        rowSelected.Cells(6).Value = "<"
        rowSelected.Cells(6).ToolTipText = "Stop"

        rowSelected.Cells("Progress").Value = CInt(Int(20 * Rnd() & 1))
        ' sourceFolder is shared by all threads, so the folder opened at the end is whichever row
        ' wrote it last.
        sourceFolder = IIf(isSourceFolder, System.IO.Path.GetDirectoryName(rowSelected.Cells("FileAddress").Value), txtOutFolder.Text)

        ' Free-version checks run before the document is loaded, so a rejected row never creates a
        ' document server.
        If Not isActivated Or (isFreeTrial = False) Then
            Try
                ' PageCount returns -1 when the page count cannot be read; the page limit is then
                ' not applied on this path.
                Dim pagCount As Integer = PageCount(rowSelected.Cells("FileAddress").Value)

                ' FileSize is in MB with two decimals: 2,200,000 bytes gives 2.10, which is over 2
                ' and is rejected unless ChoiceState returns True.
                If Me.FileSize(rowSelected.Cells("FileAddress").Value) > 2 And Not BrightDataWrapper.BrightDataWrapper.ChoiceState() Then
                    rowSelected.Cells("Progress").Value = 0
                    rowSelected.Cells("Status").Value = "Max 2MB file size in Free Version"
                    Exit Sub
                ElseIf pagCount <> -1 Then
                    If pagCount > maxPages Then
                        rowSelected.Cells("Progress").Value = 0
                        rowSelected.Cells("Status").Value = "Max pages " & maxPages & " in Free Version"
                        Exit Sub
                    End If
                End If
            Catch
                rowSelected.Cells("Progress").Value = 0
                rowSelected.Cells("Status").Value = "Failed"
                Exit Sub
            End Try
        End If

        docServers(i) = New RichEditDocumentServer()
        Try
            docServers(i).LoadDocument(rowSelected.Cells("FileAddress").Value)
            Try
                rowSelected.Cells("Progress").Value = CInt(Int(50 * Rnd() & 21))
            Catch
            End Try
            rowSelected.Cells("Status").Value = "Saving..."
            PageCount(rowSelected.Cells("FileAddress").Value)

            If docFormat = DevExpress.XtraRichEdit.DocumentFormat.Undefined Then
                ' Writes folder\basename.pdf. File.Create replaces an existing file of that name.
                Using pdfStream As FileStream = File.Create(String.Format("{0}\{1}", IIf(isSourceFolder, System.IO.Path.GetDirectoryName(rowSelected.Cells("FileAddress").Value), txtOutFolder.Text), System.IO.Path.GetFileNameWithoutExtension(rowSelected.Cells("FileAddress").Value)) & extnsion)

                    docServers(i).ExportToPdf(pdfStream)
                End Using

                ' pdftk reads a temporary copy of the PDF and writes to a temporary file; the
                ' plain PDF stays in place beside the protected one.
                If PP = True Then
                    rowSelected.Cells("Status").Value = "Protecting"
                    Dim pdfName As String = IIf(isSourceFolder, System.IO.Path.GetDirectoryName(rowSelected.Cells("FileAddress").Value), txtOutFolder.Text) & "\" & System.IO.Path.GetFileNameWithoutExtension(rowSelected.Cells("FileAddress").Value) & extnsion

                    Dim tempPath As String = System.IO.Path.GetTempPath()
                    ' GetTempFileName creates an empty file and returns its full path.
                    ' Path.Combine returns a rooted second argument unchanged, so outputFile is
                    ' that same empty file.
                    Dim tempFileName As String = System.IO.Path.GetTempFileName()
                    Dim outputFile As String = Path.Combine(tempPath, tempFileName)

                    Dim origFile As String = Path.Combine(tempPath, tempFileName & ".original")
                    System.IO.File.Copy(pdfName, origFile)

                    ' Builds the pdftk command line: quoted input, the output keyword with a
                    ' quoted target, then optional owner_pw and user_pw. Double quotes inside a
                    ' password are escaped with a backslash.
                    Dim arg As String = String.Format(" ""{0}"" output ""{1}"" ", origFile, outputFile)

                    If txtOP.Text IsNot "" Then arg = arg & " owner_pw """ & txtOP.Text.Replace("""", "\""") & """ "
                    If txtUP.Text IsNot "" Then arg = arg & " user_pw """ & txtUP.Text.Replace("""", "\""") & """ "

                    ' Each enabled flag adds its own allow clause; a cleared flag leaves that
                    ' permission out.
                    If AP = True Then arg = arg & " allow Printing "
                    If ASR = True Then arg = arg & " allow ScreenReaders "
                    If ACC = True Then arg = arg & " allow CopyContents "
                    If AMA = True Then arg = arg & " allow ModifyAnnotations "
                    If AMC = True Then arg = arg & " allow ModifyContents "

                    Dim psi As New ProcessStartInfo(pdftk) With {
            .CreateNoWindow = True,
            .UseShellExecute = False,
            .RedirectStandardOutput = True,
            .RedirectStandardError = True,
            .Arguments = arg
        }

                    Dim pdftkproc As New Process() With {
            .StartInfo = psi
        }

                    pdftkproc.Start()
                    ' Blocks this row's thread until pdftk ends, so the copy and deletes below see
                    ' its finished output.
                    pdftkproc.WaitForExit()


                    If System.IO.File.Exists(outputFile) Then
                        ' The protected copy is named basename_protected with the same extension,
                        ' in the same folder as the PDF.
                        Dim savePath As String = IIf(isSourceFolder, System.IO.Path.GetDirectoryName(rowSelected.Cells("FileAddress").Value), txtOutFolder.Text) & "\" & System.IO.Path.GetFileNameWithoutExtension(rowSelected.Cells("FileAddress").Value) & "_protected" & extnsion
                        ' An earlier _protected file of the same name is replaced, as the PDF is.
                        System.IO.File.Copy(outputFile, savePath, True)
                    End If
                    ' Both temporary files are removed whether or not the protected copy was
                    ' written.
                    System.IO.File.Delete(origFile)
                    System.IO.File.Delete(outputFile)
                End If
            Else
                ' Non-PDF formats are written in a single SaveDocument call to folder\basename
                ' plus extnsion.
                docServers(i).SaveDocument(String.Format("{0}\{1}", IIf(isSourceFolder, System.IO.Path.GetDirectoryName(rowSelected.Cells("FileAddress").Value), txtOutFolder.Text), System.IO.Path.GetFileNameWithoutExtension(rowSelected.Cells("FileAddress").Value)) & extnsion, docFormat)

            End If
        Catch
            rowSelected.Cells("Progress").Value = 0
            rowSelected.Cells("Status").Value = "Stopped"
            Exit Sub
        End Try



        Try
            rowSelected.Cells("Progress").Value = CInt(Int(80 * Rnd() & 51))
        Catch
        End Try

        ' The server is disposed only on the success path; the early Exit Sub branches above
        ' return before reaching it.
        docServers(i).Dispose()

        rowSelected.Cells("Progress").Value = 100
        ' "a" with the tooltip Finished marks a completed row; Button4 and Button2 match the
        ' Status text "Completed!" exactly.
        rowSelected.Cells(6).Value = "a"
        rowSelected.Cells(6).ToolTipText = "Finished"
        rowSelected.Cells("Status").Value = "Completed!"

        rowSelected = Nothing

        If OFAC Then
            Process.Start("explorer", sourceFolder)
        End If

        ' ProgressBarAll belongs to the UI thread, so the reset goes through Invoke.
        Invoke(New MethodInvoker(Sub() ProgressBarAll.Value = 0))
        ' Takes this finished row's thread out of ts. The threads of rows still converting stay.
        SyncLock ts
            ts.Remove(Thread.CurrentThread)
            tsIndex -= 1
        End SyncLock

    End Sub

    ''' <summary>
    ''' Converts the queued rows one at a time on the BackgroundWorker1 thread, then applies the
    ''' per-format step for outputOption.
    ''' </summary>
    Private Sub queueWork(ByRef queuedfiles As List(Of Integer))
        If queuedfiles.Count > 0 Then

            ' Both arrays are indexed by position in the queue, not by grid row.
            Dim docServers(queuedfiles.Count - 1) As RichEditDocumentServer

            Dim selectedServers(queuedfiles.Count - 1) As Integer
            ' Copying the indexes into an array keeps this run's list fixed even if
            ' initialInformation replaces selectedfiles while the run is still going.
            queuedfiles.CopyTo(selectedServers)

            Dim rowSelected As DataGridViewRow

            For i As Integer = 0 To selectedServers.Count - 1
                rowSelected = dgvContent.Rows(selectedServers(i))
                ' A row that left Idle after being queued, for example one started from its own
                ' button, is skipped.
                If rowSelected.Cells("Status").Value = "Idle" Then
                    rowSelected.Cells("Status").Value = "Converting..."

                    rowSelected.Cells(6).Value = "<"
                    rowSelected.Cells(6).ToolTipText = "Stop"

                    rowSelected.Cells("Progress").Value = CInt(Int(20 * Rnd() & 1))
                    sourceFolder = IIf(isSourceFolder, System.IO.Path.GetDirectoryName(rowSelected.Cells("FileAddress").Value), txtOutFolder.Text)
                    docServers(i) = New RichEditDocumentServer()
                    Dim isPDF As Boolean = False

                    Try
                        ' Unlike parallelWork, the document is loaded before the free-version
                        ' checks; each rejection disposes the server before moving to the next
                        ' row.
                        docServers(i).LoadDocument(rowSelected.Cells("FileAddress").Value)

                        rowSelected.Cells("Progress").Value = CInt(Int(50 * Rnd() & 21))

                        If Not isActivated Or (isFreeTrial = False) Then
                            Try
                                Dim pagCount As Integer = PageCount(rowSelected.Cells("FileAddress").Value)

                                ' Same 2 MB rule as in parallelWork: 2,200,000 bytes is 2.10 MB
                                ' and is rejected unless ChoiceState returns True. The row's
                                ' Status is also shown in red while the row is selected.
                                If Me.FileSize(rowSelected.Cells("FileAddress").Value) > 2 And Not BrightDataWrapper.BrightDataWrapper.ChoiceState() Then
                                    rowSelected.Cells("Progress").Value = 0
                                    rowSelected.Cells("Status").Value = "Max 2MB file size in Free Version"
                                    rowSelected.Cells("Status").Style.SelectionForeColor = Color.Red
                                    docServers(i).Dispose()
                                    Continue For
                                ElseIf pagCount <> -1 Then
                                    If pagCount > maxPages Then
                                        rowSelected.Cells("Progress").Value = 0
                                        rowSelected.Cells("Status").Value = "Max pages " & maxPages & " in Free Version"
                                        rowSelected.Cells("Status").Style.SelectionForeColor = Color.Red
                                        docServers(i).Dispose()
                                        Continue For
                                    End If
                                Else
                                    ' A page count of -1 means the count could not be read; isPDF
                                    ' defers the page limit to the check on the exported PDF
                                    ' below.
                                    isPDF = True
                                End If

                                If pagCount <> -1 Then
                                    If pagCount < maxPages And Not BrightDataWrapper.BrightDataWrapper.ChoiceState() Then
                                        rowSelected.Cells("Progress").Value = 0
                                        rowSelected.Cells("Status").Value = "Max pages " & maxPages & " see Settings"
                                        rowSelected.Cells("Status").Style.SelectionForeColor = Color.Red
                                        docServers(i).Dispose()
                                        Continue For
                                    End If
                                End If
                            Catch
                                rowSelected.Cells("Progress").Value = 0
                                rowSelected.Cells("Status").Value = "Failed"
                                rowSelected.Cells("Status").Style.SelectionForeColor = Color.Red
                                docServers(i).Dispose()
                                Continue For
                            End Try
                        End If

                        rowSelected.Cells("Status").Value = "Saving..."

                        If docFormat = DevExpress.XtraRichEdit.DocumentFormat.Undefined Then
                            ' The output path is built from the same isSourceFolder and file-name
                            ' rule that documentSaved rebuilds below.
                            Using pdfStream As FileStream = File.Create(String.Format("{0}\{1}", IIf(isSourceFolder, System.IO.Path.GetDirectoryName(rowSelected.Cells("FileAddress").Value), txtOutFolder.Text), System.IO.Path.GetFileNameWithoutExtension(rowSelected.Cells("FileAddress").Value)) & extnsion)

                                docServers(i).ExportToPdf(pdfStream)
                            End Using

                            If PP = True Then
                                rowSelected.Cells("Status").Value = "Protecting"
                                Dim pdfName As String = IIf(isSourceFolder, System.IO.Path.GetDirectoryName(rowSelected.Cells("FileAddress").Value), txtOutFolder.Text) & "\" & System.IO.Path.GetFileNameWithoutExtension(rowSelected.Cells("FileAddress").Value) & extnsion

                                Dim tempPath As String = System.IO.Path.GetTempPath()
                                Dim tempFileName As String = System.IO.Path.GetTempFileName()
                                Dim outputFile As String = Path.Combine(tempPath, tempFileName)

                                Dim origFile As String = Path.Combine(tempPath, tempFileName & ".original")
                                ' Same temporary-file scheme as in parallelWork: outputFile is the
                                ' empty file made by GetTempFileName, and origFile is that name
                                ' plus ".original".
                                System.IO.File.Copy(pdfName, origFile)

                                Dim arg As String = String.Format(" ""{0}"" output ""{1}"" ", origFile, outputFile)

                                If txtOP.Text IsNot "" Then arg = arg & " owner_pw """ & txtOP.Text.Replace("""", "\""") & """ "
                                If txtUP.Text IsNot "" Then arg = arg & " user_pw """ & txtUP.Text.Replace("""", "\""") & """ "

                                If AP = True Then arg = arg & " allow Printing "
                                If ASR = True Then arg = arg & " allow ScreenReaders "
                                If ACC = True Then arg = arg & " allow CopyContents "
                                If AMA = True Then arg = arg & " allow ModifyAnnotations "
                                If AMC = True Then arg = arg & " allow ModifyContents "

                                Dim psi As New ProcessStartInfo(pdftk) With {
                        .CreateNoWindow = True,
                        .UseShellExecute = False,
                        .RedirectStandardOutput = True,
                        .RedirectStandardError = True,
                        .Arguments = arg
                    }

                                Dim pdftkproc As New Process() With {
                        .StartInfo = psi
                    }

                                pdftkproc.Start()
                                ' Waits for pdftk before checking for its output, which holds up
                                ' the rest of the queue for this row.
                                pdftkproc.WaitForExit()

                                If System.IO.File.Exists(outputFile) Then
                                    Dim savePath As String = IIf(isSourceFolder, System.IO.Path.GetDirectoryName(rowSelected.Cells("FileAddress").Value), txtOutFolder.Text) & "\" & System.IO.Path.GetFileNameWithoutExtension(rowSelected.Cells("FileAddress").Value) & "_protected" & extnsion
                                    System.IO.File.Copy(outputFile, savePath, True)
                                End If
                                System.IO.File.Delete(origFile)
                                System.IO.File.Delete(outputFile)
                            End If
                        Else
                            docServers(i).SaveDocument(String.Format("{0}\{1}", IIf(isSourceFolder, System.IO.Path.GetDirectoryName(rowSelected.Cells("FileAddress").Value), txtOutFolder.Text), System.IO.Path.GetFileNameWithoutExtension(rowSelected.Cells("FileAddress").Value)) & extnsion, docFormat)
                        End If

                    Catch ex As ThreadAbortException
                        ' The row's Stop (killProcess) aborted this thread: that row stops, and the
                        ' queue goes on with the next.
                        Thread.ResetAbort()
                        docServers(i).Dispose()
                        Continue For
                    Catch
                        rowSelected.Cells("Progress").Value = 0
                        rowSelected.Cells("Status").Value = "Stopped"
                        docServers(i).Dispose()
                        Exit Sub
                    End Try

                    rowSelected.Cells("Progress").Value = CInt(Int(80 * Rnd() & 51))

                    ' Path of the file just written, used by the cases below; for the PDF and
                    ' image options it is the exported PDF.
                    Dim documentSaved As String = IIf(isSourceFolder, System.IO.Path.GetDirectoryName(rowSelected.Cells("FileAddress").Value), txtOutFolder.Text) & "\" & System.IO.Path.GetFileNameWithoutExtension(rowSelected.Cells("FileAddress").Value) & extnsion

                    ' These strings must equal the cbFormats item texts exactly, since
                    ' outputOption holds the combo's text.
                    Select Case outputOption
                        Case "Portable Document Format(*.pdf)"
                            Try
                                ' The page limit runs here only when the count was unknown before
                                ' conversion. An over-limit PDF is deleted, and errors in this
                                ' step are ignored.
                                If isPDF Then
                                    Dim pdfView As PdfViewer = New PdfViewer()
                                    If pdfView.Document IsNot Nothing Then
                                        pdfView.Document.Dispose()
                                    End If
                                    pdfView.Document = PdfDocument.Load(documentSaved)
                                    If pdfView.Document.PageCount > maxPages Then
                                        rowSelected.Cells("Progress").Value = 0
                                        rowSelected.Cells("Status").Value = "Max pages " & maxPages & " see Settings"
                                        rowSelected.Cells("Status").Style.SelectionForeColor = Color.Red

                                        pdfView.Dispose()

                                        If pdfView.Document IsNot Nothing Then
                                            pdfView.Document.Dispose()
                                        End If
                                        System.IO.File.Delete(documentSaved)
                                        docServers(i).Dispose()
                                        Continue For
                                    End If
                                    pdfView.Document.Dispose()
                                    pdfView.Dispose()
                                End If
                            Catch ex As Exception

                            End Try

                        ' Renders each page of the exported PDF into a folder named after the
                        ' document. For report.docx in C:\out, this gives C:\out\report\Page
                        ' 0.png, Page 1.png and so on, numbered from 0; the PDF itself is kept.
                        Case "Image PNG Format (*.png)"
                            Try
                                Dim subPath As String = System.IO.Path.GetDirectoryName(documentSaved)
                                subPath = System.IO.Path.Combine(subPath, System.IO.Path.GetFileNameWithoutExtension(documentSaved))
                                Directory.CreateDirectory(subPath)
                                rowSelected.Cells("Status").Value = "Saving Images"
                                Dim pdfView As PdfViewer = New PdfViewer()
                                If pdfView.Document IsNot Nothing Then
                                    pdfView.Document.Dispose()
                                End If
                                pdfView.Document = PdfDocument.Load(documentSaved)
                                For pageNum As Integer = 0 To pdfView.Document.PageCount - 1
                                    ' The image is as many pixels wide and high as PageSizes gives
                                    ' for the page: a page of 595 by 842 gives a 595 by 842 image.
                                    ' Using disposes each bitmap after it is saved.
                                    Using pageImage = pdfView.Document.Render(pageNum, CInt(pdfView.Document.PageSizes(pageNum).Width), CInt(pdfView.Document.PageSizes(pageNum).Height), 96, 96, False)
                                        Dim imgLocation As String = System.IO.Path.Combine(subPath, "Page " & pageNum & ".png")
                                        pageImage.Save(imgLocation, ImageFormat.Png)
                                    End Using
                                Next
                                pdfView.Document.Dispose()
                                pdfView.Dispose()
                            Catch ex As Exception

                            End Try

                        ' Same as the PNG case, but pages are saved as JPEG with a .jpg name.
                        Case "Image JPEG Format (*.jpg)"
                            Try
                                Dim subPath As String = System.IO.Path.GetDirectoryName(documentSaved)
                                subPath = System.IO.Path.Combine(subPath, System.IO.Path.GetFileNameWithoutExtension(documentSaved))
                                Directory.CreateDirectory(subPath)
                                rowSelected.Cells("Status").Value = "Saving Images"
                                Dim pdfView As PdfViewer = New PdfViewer()
                                If pdfView.Document IsNot Nothing Then
                                    pdfView.Document.Dispose()
                                End If
                                pdfView.Document = PdfDocument.Load(documentSaved)

                                For pageNum As Integer = 0 To pdfView.Document.PageCount - 1
                                    Using pageImage = pdfView.Document.Render(pageNum, CInt(pdfView.Document.PageSizes(pageNum).Width), CInt(pdfView.Document.PageSizes(pageNum).Height), 96, 96, False)
                                        Dim imgLocation As String = System.IO.Path.Combine(subPath, "Page " & pageNum & ".jpg")
                                        pageImage.Save(imgLocation, ImageFormat.Jpeg)
                                    End Using
                                Next
                                pdfView.Document.Dispose()
                                pdfView.Dispose()
                            Catch ex As Exception

                            End Try

                        Case "Text File Format (*.txt)"
                            ' Saves folder\basename.txt as plain text; when the format already
                            ' produced a .txt above, this writes the same file again.
                            docServers(i).SaveDocument(String.Format("{0}\{1}", IIf(isSourceFolder, System.IO.Path.GetDirectoryName(rowSelected.Cells("FileAddress").Value), txtOutFolder.Text), System.IO.Path.GetFileNameWithoutExtension(rowSelected.Cells("FileAddress").Value)) & ".txt", DevExpress.XtraRichEdit.DocumentFormat.PlainText)

                        Case "Count Words in All Documents"
                            Try
                                Dim textPath As String = String.Format("{0}\{1}", IIf(isSourceFolder, System.IO.Path.GetDirectoryName(rowSelected.Cells("FileAddress").Value), txtOutFolder.Text), System.IO.Path.GetFileNameWithoutExtension(rowSelected.Cells("FileAddress").Value)) & ".txt"
                                ' Writes the plain-text copy next to the other output, then reads
                                ' it back to count words.
                                docServers(i).SaveDocument(textPath, DevExpress.XtraRichEdit.DocumentFormat.PlainText)

                                Dim line As String
                                Dim docText As String = ""
                                Using reader As StreamReader = New StreamReader(textPath)
                                    While reader.EndOfStream = False
                                        line = reader.ReadLine()
                                        ' Lines are joined with a space, so the last word of one
                                        ' line and the first of the next stay two words. For
                                        ' example, "one two" followed by "three" gives "one two
                                        ' three", counted as 3.
                                        docText += If(docText = "", line, " " & line)
                                    End While

                                    ' Splits on single spaces, so every space adds one entry: two
                                    ' spaces in a row add an empty one, and an empty document
                                    ' gives a count of 1.
                                    Dim wordsCount As Integer = docText.Split(Chr(32)).Length
                                    ' Each document adds one "basename: count" line, and its count
                                    ' is added to wordCountTotal for the closing total line.
                                    wordCount.AppendLine($"{System.IO.Path.GetFileNameWithoutExtension(textPath)}: {wordsCount}")
                                    wordCountTotal += wordsCount
                                End Using
                            Catch ex As Exception

                            End Try
                    End Select

                    ' The text and word-count cases above still save through the server.
                    docServers(i).Dispose()

                    rowSelected.Cells("Progress").Value = 100
                    rowSelected.Cells(6).Value = "a"
                    rowSelected.Cells(6).ToolTipText = "Finished"
                    rowSelected.Cells("Status").Value = "Completed!"

                    ' Reports progress by queue position: with 4 rows this gives 25, 50, 75 and
                    ' 100. Rows skipped with Continue For report nothing, so the bar can jump.
                    BackgroundWorker1.ReportProgress(CInt((i + 1) / selectedServers.Count * 100))
                End If
                rowSelected = Nothing
            Next

            ' Explorer opens once per run, on the folder of the last row started.
            If OFAC Then
                Process.Start("explorer", sourceFolder)
            End If

            ' The total line is added last, and frmStats is created through Invoke so the window
            ' belongs to the UI thread rather than the worker.
            If outputOption = "Count Words in All Documents" Then
                wordCount.AppendLine($"Total Words: {wordCountTotal}")
                Invoke(New MethodInvoker(Sub()
                                             Dim statWindow As New frmStats(wordCount.ToString)
                                             statWindow.Show()
                                         End Sub))
            End If
        End If

        Invoke(New MethodInvoker(Sub() ProgressBarAll.Value = 0))
    End Sub

    ''' <summary>
    ''' The license is loaded here, after InitializeComponent, so license is set and the status
    ''' controls are filled before any handler reads license.Status.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        worker.WorkerReportsProgress = False
        ' worker only ever gets the empty handlers above; progress reporting is off and
        ' cancellation is allowed.
        worker.WorkerSupportsCancellation = True

        AddHandler worker.DoWork, AddressOf worker_DoWork
        AddHandler worker.ProgressChanged, AddressOf worker_ProgressChanged

        AddHandler worker.RunWorkerCompleted, AddressOf worker_RunWorkerCompleted
        ' These AppInfo values are set before RSAPublicKey, ID and Title are read below.
        startInfo.App_id = 9
        startInfo.App_title = "Word to PDF Pro"
        Dim publicKey As String = startInfo.RSAPublicKey
        _licenseManager = New ProductLicenseManager(publicKey)
        Dim id = startInfo.ID.ToString() + startInfo.Title
        license = _licenseManager.LoadLicense(id)
        loadLicenseStatus()
    End Sub

    Private Sub FrmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Mono makes the window again, and raises Load again, when ShowInTaskbar changes: the start
        ' runs once.
        If loadDone Then Return
        loadDone = True

        ' UpdateSettings is True in freshly created settings; Upgrade copies the previous
        ' version's values, and the flag is then saved as False so this runs once.
        If My.Settings.UpdateSettings Then
            My.Settings.Upgrade()
            My.Settings.UpdateSettings = False
            My.Settings.Save()

            ' The choice stored by ShowMessage is restored through BrightDataWrapper.Resume.
            If My.Settings.luminatiAccepted Then
                Console.WriteLine("Log: Resumed")
                BrightDataWrapper.BrightDataWrapper.Resume()
            End If
        End If

        ' A client id is created on first run and saved, so Track reports the same id on later
        ' starts.
        If My.Settings.clientGuid = Guid.Empty Then
            My.Settings.clientGuid = Guid.NewGuid()
            My.Settings.Save()
        End If

        ' Track is configured before the first Action call below.
        Track.factory = New GoogleAnalyticsRequestFactory("UA-XXXXXXXXX-X", False, Nothing)
        Track.clientGuid = My.Settings.clientGuid
        Track.host = "https://www.calrino.com"

        Track.Action("App Started")

        worker.RunWorkerAsync()

        ' Set before apploaded is True, so the format restriction in
        ' cbFormats_SelectedIndexChanged does not fire here.
        cbFormats.SelectedIndex = 0
        NotifyIcon1.Visible = True
        NotifyIcon1.Text = "Free Word to PDF Converter"
        OFAC = My.Settings.OFAC
        chkOFAC.Checked = OFAC
        ' Fills the status controls again now that the form is loading; LoadSettings then sets the
        ' option fields and check boxes from My.Settings.
        loadLicenseStatus()
        LoadSettings()

        Dim CommandLineArgs() As String = Environment.GetCommandLineArgs()
        Dim intX As Integer = 0
        ' Only an argument exactly equal to "/startup" (case-sensitive) starts the window
        ' minimized and off the taskbar.
        For intX = 0 To CommandLineArgs.GetUpperBound(0)
            System.Console.WriteLine(CommandLineArgs(intX) & vbCrLf)
            If String.Equals(CommandLineArgs(intX), "/startup") Then
                ' Applied once the window is shown: under Mono a new ShowInTaskbar inside Load
                ' hangs or leaves a second window, and the start's activation would restore a
                ' window minimized here.
                BeginInvoke(Sub()
                                ShowInTaskbar = False
                                WindowState = FormWindowState.Minimized
                            End Sub)
            End If
        Next

        Dim time As DateTime = My.Settings.lastUpdateDate
        ' Whole days since the last check: 3 days gives 3 and a check runs, while 2 days and 23
        ' hours gives 2 and no check runs.
        Dim daysSinceUpdate As Integer = (DateTime.Now() - time).Days
        Console.WriteLine(daysSinceUpdate)

        If daysSinceUpdate > 2 Then
            updater = New Thread(AddressOf chekupdate)
            ' A background thread, so it does not keep the process alive on exit.
            updater.IsBackground = True
            updater.Start()
            Track.Action("Update Check")
        End If

        If Not isActivated Or isFreeTrial = False Then
            Track.Action("Word to PDF Converter 15.0")
        Else
            Track.Action("Word to PDF Converter Pro15.0")
        End If
    End Sub

    Public Sub chekupdate()

        Try
            ' The date is saved before updater.exe starts, so a failed launch still postpones the
            ' next automatic check. This thread and ShowMessage save the same file, one at a time.
            SyncLock My.Settings
                My.Settings.lastUpdateDate = DateTime.Now()
                My.Settings.Save()
            End SyncLock

            Dim pathToExe As String = Path.Combine(Application.StartupPath, "updater.exe")
            ' Starts updater.exe from the application folder with the three quoted switches; any
            ' failure to start it is written to the console.
            Process.Start(pathToExe, """/silentall"" ""-nofreqcheck"" ""-nogui""")

        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Sets each Checked from its field. Each change raises the matching CheckedChanged handler,
    ''' which writes the same value back to the field.
    ''' </summary>
    Public Function LoadSettings()
        AP = My.Settings.AP
        PP = My.Settings.PP
        ASR = My.Settings.ASR
        ACC = My.Settings.ACC
        AMA = My.Settings.AMA
        AMC = My.Settings.AMC
        OFAC = My.Settings.OFAC

        chkPP.Checked = PP
        chkAP.Checked = AP
        chkASR.Checked = ASR
        chkACC.Checked = ACC
        chkAMA.Checked = AMA
        chkAMC.Checked = AMC
        chkOFAC.Checked = OFAC
    End Function

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        ' The custom-output radio button is selected even if the dialog is cancelled.
        rbCustom.Checked = True
        If FolderBrowserDialog2.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtOutFolder.Text = FolderBrowserDialog2.SelectedPath
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If BackgroundWorker1.IsBusy = False Then
            ' Walks from the last row up so RemoveAt never shifts a row not yet visited: removing
            ' row 2 of rows 0 to 3 leaves rows 0 and 1 unchanged.
            For j As Integer = dgvContent.Rows.Count - 1 To 0 Step -1
                If dgvContent.Rows(j).Cells("Status").FormattedValue = "Completed!" Then
                    dgvContent.Rows.RemoveAt(j)
                End If
            Next
            ProgressBarAll.Value = 0
        Else
            ' While a queued run is busy the grid is left as is and only a tray balloon is shown.
            NotifyIcon1.ShowBalloonTip(100)
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If BackgroundWorker1.IsBusy = False Then
            For j As Integer = dgvContent.Rows.Count - 1 To 0 Step -1
                With dgvContent.Rows(j)
                    ' Removes checked rows that are Completed, Idle, Stopped or show a "Max "
                    ' limit message; rows still converting or marked Failed stay.
                    If .Cells(0).FormattedValue And (.Cells("Status").FormattedValue = "Completed!" Or .Cells("Status").FormattedValue = "Idle" Or .Cells("Status").FormattedValue = "Stopped" Or .Cells("Status").FormattedValue.ToString.Contains("Max ")) Then
                        dgvContent.Rows.RemoveAt(j)
                    End If
                End With
            Next
            ProgressBarAll.Value = 0
        Else
            NotifyIcon1.ShowBalloonTip(100)
        End If
    End Sub

    ''' <summary>
    ''' Opens the product website in the default browser; any error from Process.Start is shown in a
    ''' message box.
    ''' </summary>
    Private Sub lblWebsite_Click(sender As Object, e As EventArgs) Handles lblWebsite.Click
        Try
            Process.Start("https://word-to-pdf.calrino.com")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        My.Forms.Help.ShowDialog()
    End Sub

    Private Sub Panel1_MouseUp(sender As Object, e As MouseEventArgs) Handles Panel1.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' The check-box handlers only mirror the box into its field; nothing is saved until
    ''' Button5_Click.
    ''' </summary>
    Private Sub chkAP_CheckedChanged(sender As Object, e As EventArgs) Handles chkAP.CheckedChanged
        If chkAP.Checked = True Then
            AP = True
        End If
        If chkAP.Checked = False Then
            AP = False
        End If
    End Sub

    Private Sub chkASR_CheckedChanged(sender As Object, e As EventArgs) Handles chkASR.CheckedChanged
        If chkASR.Checked = True Then
            ASR = True
        End If
        If chkASR.Checked = False Then
            ASR = False
        End If
    End Sub

    Private Sub chkACC_CheckedChanged(sender As Object, e As EventArgs) Handles chkACC.CheckedChanged
        If chkACC.Checked = True Then
            ACC = True
        End If
        If chkACC.Checked = False Then
            ACC = False
        End If
    End Sub

    Private Sub chkAMA_CheckedChanged(sender As Object, e As EventArgs) Handles chkAMA.CheckedChanged
        If chkAMA.Checked = True Then
            AMA = True
        End If
        If chkAMA.Checked = False Then
            AMA = False
        End If
    End Sub

    Private Sub chkAMC_CheckedChanged(sender As Object, e As EventArgs) Handles chkAMC.CheckedChanged
        If chkAMC.Checked = True Then
            AMC = True
        End If
        If chkAMC.Checked = False Then
            AMC = False
        End If
    End Sub

    Private Sub chkOFAC_CheckedChanged(sender As Object, e As EventArgs) Handles chkOFAC.CheckedChanged
        If chkOFAC.Checked = True Then
            OFAC = True
        End If
        If chkOFAC.Checked = False Then
            OFAC = False
        End If
    End Sub

    Private Sub chkPP_CheckedChanged(sender As Object, e As EventArgs) Handles chkPP.CheckedChanged
        If chkPP.Checked = True Then
            PP = True
        End If
        If chkPP.Checked = False Then
            PP = False
        End If
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Persists the current option fields, which LoadSettings reads back on the next start.
        My.Settings.PP = PP
        My.Settings.AMC = AMC
        My.Settings.OFAC = OFAC
        My.Settings.AMA = AMA
        My.Settings.ACC = ACC
        My.Settings.ASR = ASR
        My.Settings.AP = AP
        My.Settings.Save()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        ' Has no Handles clause; it opens the purchase page with App_id appended to the query.
        Process.Start("http://telnomex.com/Buy.aspx?id=" & startInfo.App_id)
    End Sub

    ''' <summary>
    ''' Maps license.Status to the status text, status colour, pro panels and limits. Other
    ''' Activated combinations, such as TrialDays 30 with 10 days left, match neither branch and
    ''' leave the previous state.
    ''' </summary>
    Private Sub loadLicenseStatus()
        Select Case license.Status
            Case LicenseStatus.Licensed
                statusActivated("Licensed")
                statusColor.BackColor = Color.Honeydew
                FullActivated()
                proDisabled.Visible = False
                proEnabled.Visible = True
                filesizeLimit = False
            Case LicenseStatus.Activated
                ' A 365-day activation with days left counts as full use; 14 or fewer trial days
                ' with days left counts as the free trial and sets isFreeTrial.
                If (license.TrialDays = 365) And (license.TrialDaysLeft > 0) Then
                    FullActivated()
                    statusActivated(String.Format("Activated ({0} days left)", license.TrialDaysLeft))
                    statusColor.BackColor = Color.Honeydew
                    proDisabled.Visible = False
                    proEnabled.Visible = True
                    filesizeLimit = False
                ElseIf ((license.TrialDays <= 14) And (license.TrialDaysLeft > 0)) Then
                    statusActivated(String.Format("Trial ({0} days left)", license.TrialDaysLeft))
                    statusColor.BackColor = Color.Honeydew
                    FreeTrial()
                    activatedFreeTrial = True
                    proDisabled.Visible = True
                    proEnabled.Visible = False
                    isFreeTrial = True
                End If
            Case LicenseStatus.Expired
                statusNotActivated("Expired - Click to Activate now")
                statusColor.BackColor = Color.MistyRose
                proDisabled.Visible = True
                proEnabled.Visible = False
                Free()
            Case LicenseStatus.LicenseError
                statusNotActivated("License Error - Click to Activate now")
                statusColor.BackColor = Color.MistyRose
                proDisabled.Visible = True
                proEnabled.Visible = False
                Free()
            Case LicenseStatus.InvalidLicense
                statusNotActivated("Invalid License - Click to Activate now")
                statusColor.BackColor = Color.MistyRose
                proDisabled.Visible = True
                proEnabled.Visible = False
                Free()
            Case Else
                statusNotActivated("Not Activated - Click to Activate now")
                statusColor.BackColor = Color.MistyRose
                proDisabled.Visible = True
                proEnabled.Visible = False
                Free()
        End Select
    End Sub

    Private Sub statusActivated(ByVal statusText As String)
        isActivated = True
        btnActivationStatus.Text = statusText
    End Sub

    Private Sub statusNotActivated(ByVal statusText As String)
        isActivated = False
        btnActivationStatus.Text = statusText
    End Sub

    Private Sub btnActivationStatus_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles btnActivationStatus.LinkClicked

        Dim frm As New frmActivation(startInfo)
        Dim result = frm.ShowDialog(Me)

        If result = DialogResult.OK Then
            Dim publicKey As String = startInfo.RSAPublicKey
            _licenseManager = New ProductLicenseManager(publicKey)
            Dim id = startInfo.ID.ToString() + startInfo.Title
            license = _licenseManager.LoadLicense(id)
            loadLicenseStatus()
        End If
    End Sub

    ''' <summary>
    ''' Clearing chkPP raises chkPP_CheckedChanged, which sets PP to False, so protection is off for
    ''' the free status.
    ''' </summary>
    Private Sub Free()
        chkPP.Checked = False
        maxPages = 5
        appVersion = 1
    End Sub

    ''' <summary>
    ''' Same as Free apart from appVersion; protection is turned off here too.
    ''' </summary>
    Private Sub FreeTrial()
        chkPP.Checked = False
        maxPages = 5
        appVersion = 2
    End Sub

    ''' <summary>
    ''' Enables chkPP but does not check it, so PP keeps whatever value the box has.
    ''' </summary>
    Private Sub FullActivated()
        chkPP.Enabled = True
        maxPages = 0
        appVersion = 3
    End Sub

    ''' <summary>
    ''' Returns the page count stored in the .docx extended properties, which is the value the
    ''' authoring program saved, not one computed here. It returns -1 on any failure: a missing
    ''' file, a non-docx file or no Pages property.
    ''' </summary>
    Private Function PageCount(ByVal FileName As String) As Integer
        Dim pages As Integer = -1
        Dim copyPath As String = ""
        Try
            ' The copy gets the temp name with ".tmp" replaced: C:\Temp\tmp1A2B.tmp becomes
            ' C:\Temp\tmp1A2B_WTP. The Finally below derives the original name back from this.
            copyPath = System.IO.Path.Combine(System.IO.Path.GetTempPath(), System.IO.Path.GetTempFileName().Replace(".tmp", "_WTP"))
            File.Copy(FileName, copyPath)
            If File.Exists(copyPath) Then
                Using wordDocument As DocumentFormat.OpenXml.Packaging.WordprocessingDocument = DocumentFormat.OpenXml.Packaging.WordprocessingDocument.Open(copyPath, False)
                    pages = Convert.ToInt32(wordDocument.ExtendedFilePropertiesPart.Properties.Pages.InnerText)
                    ' Returning inside Using still disposes the document and runs Finally, so the
                    ' temporary files are deleted on success as well.
                    Return pages
                End Using
            End If
        Catch ex As Exception

        Finally
            ' Both temp files go: the copy and the empty .tmp file.
            If copyPath <> "" Then
                File.Delete(copyPath)
                File.Delete(copyPath.Replace("_WTP", ".tmp"))
            End If
        End Try

        Return pages
    End Function

    ''' <summary>
    ''' Size in MB rounded to two decimals, or -1 when the file does not exist; 1,048,576 bytes
    ''' gives exactly 1.
    ''' </summary>
    Private Function FileSize(ByVal FileName As String) As Decimal
        Dim fileSizeInMB As Decimal
        fileSizeInMB = -1
        If File.Exists(FileName) Then
            Dim fileSizeInBytes As ULong = My.Computer.FileSystem.GetFileInfo(FileName).Length
            fileSizeInMB = Math.Round(fileSizeInBytes / 1024 ^ 2, 2)
        End If
        Return fileSizeInMB
    End Function

    Private Sub ShowWordToPDFConverterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowWordToPDFConverterToolStripMenuItem.Click
        WindowState = FormWindowState.Normal
        ' Restores the window and its taskbar button from the tray menu.
        ShowInTaskbar = True
    End Sub

    Private Sub CheckForUpdatesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CheckForUpdatesToolStripMenuItem.Click
        ' A manual check starts at once, whatever lastUpdateDate holds.
        updater = New Thread(AddressOf chekupdate)
        updater.IsBackground = True
        updater.Start()
    End Sub

    ''' <summary>
    ''' Restores the window state only; ShowInTaskbar stays as it was.
    ''' </summary>
    Private Sub NotifyIcon1_DoubleClick(sender As Object, e As EventArgs) Handles NotifyIcon1.DoubleClick
        WindowState = FormWindowState.Normal

    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        ' Ends the process as btnClose does. (Application.Exit, whose FormClosing ends it, hangs
        ' under Mono.) The tray icon is taken away first, as in btnClose_Click.
        NotifyIcon1.Visible = False
        Environment.Exit(0)
    End Sub

    ''' <summary>
    ''' The caption label shares drag, mousex and mousey with Panel1, so a drag can start on either
    ''' control.
    ''' </summary>
    Private Sub lblCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles lblCaption.MouseDown
        drag = True
        mousex = Cursor.Position.X - Left
        mousey = Cursor.Position.Y - Top
    End Sub

    Private Sub lblCaption_MouseLeave(sender As Object, e As EventArgs) Handles lblCaption.MouseLeave
    End Sub

    Private Sub lblCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles lblCaption.MouseMove
        If drag Then
            Top = Cursor.Position.Y - mousey
            Left = Cursor.Position.X - mousex
        End If
    End Sub

    Private Sub lblCaption_MouseUp(sender As Object, e As MouseEventArgs) Handles lblCaption.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' statusColor also drags the form, using the same fields.
    ''' </summary>
    Private Sub statusColor_MouseDown(sender As Object, e As MouseEventArgs) Handles statusColor.MouseDown
        drag = True
        mousex = Cursor.Position.X - Left
        mousey = Cursor.Position.Y - Top
    End Sub

    Private Sub statusColor_MouseMove(sender As Object, e As MouseEventArgs) Handles statusColor.MouseMove
        If drag Then
            Top = Cursor.Position.Y - mousey
            Left = Cursor.Position.X - mousex
        End If
    End Sub

    Private Sub statusColor_MouseUp(sender As Object, e As MouseEventArgs) Handles statusColor.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Each locked feature box is unchecked and the activation dialog opens instead; here the box
    ''' is cleared before the dialog, in the handlers below after it.
    ''' </summary>
    Private Sub CheckBox1_Click(sender As Object, e As EventArgs) Handles CheckBox1.Click
        CheckBox1.Checked = False
        NotActivated()
    End Sub

    Private Sub CheckBox6_Click(sender As Object, e As EventArgs) Handles CheckBox6.Click
        NotActivated()
        CheckBox6.Checked = False
    End Sub

    Private Sub CheckBox3_Click(sender As Object, e As EventArgs) Handles CheckBox3.Click
        NotActivated()
        CheckBox3.Checked = False
    End Sub

    Private Sub CheckBox5_Click(sender As Object, e As EventArgs) Handles CheckBox5.Click
        NotActivated()
        CheckBox5.Checked = False
    End Sub

    Private Sub CheckBox2_Click(sender As Object, e As EventArgs) Handles CheckBox2.Click
        NotActivated()
        CheckBox2.Checked = False
    End Sub

    Private Sub CheckBox4_Click(sender As Object, e As EventArgs) Handles CheckBox4.Click
        NotActivated()
        CheckBox4.Checked = False
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        NotActivated()
    End Sub

    ''' <summary>
    ''' Opens the activation dialog, and on OK reloads the license and reapplies its status. It
    ''' always returns 0.
    ''' </summary>
    Function NotActivated()
        Dim frm As New frmActivation(startInfo)
        Dim result = frm.ShowDialog(Me)

        If result = DialogResult.OK Then
            Dim publicKey As String = startInfo.RSAPublicKey
            _licenseManager = New ProductLicenseManager(publicKey)
            Dim id = startInfo.ID.ToString() + startInfo.Title
            license = _licenseManager.LoadLicense(id)
            loadLicenseStatus()
        End If
        Return 0
    End Function

    Private Sub Label10_Click(sender As Object, e As EventArgs)
        ' Has no Handles clause; it opens frmInstallChromeExtension as a non-modal window.
        Dim chromeextension = New frmInstallChromeExtension
        chromeextension.Show()
    End Sub

    Sub ShowMessage()
        ' The prompt applies to a status that is neither Activated nor Licensed, or whenever
        ' isFreeTrial is False. The activation dialog opens only when BrightDataWrapper.Init
        ' returns 2.
        If (license.Status <> LicenseStatus.Activated And license.Status <> LicenseStatus.Licensed) Or (isFreeTrial = False) Then
            If BrightDataWrapper.BrightDataWrapper.Init() = 2 Then
                Dim dialog As frmActivation = New frmActivation(startInfo)
                Dim result = dialog.ShowDialog(Me)

                If result = DialogResult.OK Then
                    Dim publicKey As String = startInfo.RSAPublicKey
                    _licenseManager = New ProductLicenseManager(publicKey)
                    Dim id = startInfo.ID.ToString() + startInfo.Title
                    license = _licenseManager.LoadLicense(id)
                    loadLicenseStatus()
                End If
            End If
        End If

        ' Stores the current ChoiceState so FrmMain_Load can call Resume after an upgrade. The
        ' lock is shared with chekupdate, which saves the same settings from its own thread.
        SyncLock My.Settings
            My.Settings.luminatiAccepted = BrightDataWrapper.BrightDataWrapper.ChoiceState()
            My.Settings.Save()
        End SyncLock
    End Sub

    ''' <summary>
    ''' Writes one diagnostic line per unmet condition to the console and RichTextBox1.
    ''' filesizeLimit is changed only for a status that is neither Licensed nor Activated and not a
    ''' free trial.
    ''' </summary>
    Sub EnableFeatures()
        If license.Status <> LicenseStatus.Licensed Then
            Console.WriteLine("Not Licensed")
            RichTextBox1.Text = RichTextBox1.Text & "Not Licensed" & Environment.NewLine
        End If
        If license.Status <> LicenseStatus.Licensed Then
            Console.WriteLine("Not TrialVersion")
            RichTextBox1.Text = RichTextBox1.Text & "Not TrialVersion" & Environment.NewLine
        End If
        If Not isFreeTrial Then
            Console.WriteLine("Not isFreeTrial")
            RichTextBox1.Text = RichTextBox1.Text & "Not isFreeTrial" & Environment.NewLine
        End If
        If Not BrightDataWrapper.BrightDataWrapper.ChoiceState() Then
            Console.WriteLine("Not Peer")
            RichTextBox1.Text = RichTextBox1.Text & "Not Peer" & Environment.NewLine
        End If
        If license.Status <> LicenseStatus.Licensed And license.Status <> LicenseStatus.Activated Then
            If Not isFreeTrial Then
                If Not BrightDataWrapper.BrightDataWrapper.ChoiceState() Then
                    filesizeLimit = True
                Else
                    filesizeLimit = False
                End If
            End If
        End If
    End Sub

    Private Sub FrmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' The tray icon is hidden before the process ends, as in btnClose_Click; End stops the
        ' program at this point.
        NotifyIcon1.Visible = False
        End
        Environment.Exit(0)
    End Sub

    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click
        ' The settings window is opened non-modal, so the main window stays usable.
        Dim settingsWindow = New frmSettings
        settingsWindow.Show()
    End Sub

    Private Sub FrmMain_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' All BrightDataWrapper properties are set before Start; ShowMessage then calls Init, and
        ' apploaded is set only after that.
        BrightDataWrapper.BrightDataWrapper.App_Name = "Free Word to PDF Converter"
        BrightDataWrapper.BrightDataWrapper.Benefit = "Unlimited File Size"
        BrightDataWrapper.BrightDataWrapper.Tos_link = "https://word-to-pdf.calrino.com/tos"
        BrightDataWrapper.BrightDataWrapper.Logo_link = "https://www.calrino.com/assets/img/word-to-pdf-64x64.png"
        BrightDataWrapper.BrightDataWrapper.Service = "win_calrino.com"
        BrightDataWrapper.BrightDataWrapper.Message = "Hey we noticed you're still using our completely free version. That's fine but you can Upgrade to unlock Pro Features or just accept Bright Data Offer to remove this Warning and File Size Limit."

        BrightDataWrapper.BrightDataWrapper.Peer_TXT = "I_AGREE"
        BrightDataWrapper.BrightDataWrapper.Not_Peer_TXT = "ADS"

        BrightDataWrapper.BrightDataWrapper.Type = 2

        BrightDataWrapper.BrightDataWrapper.Start()
        ShowMessage()
        apploaded = True
    End Sub

    Private Sub cbFormats_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbFormats.SelectedIndexChanged
        ' Once loaded, any format other than the first is reset to index 0 for a status that is
        ' neither Licensed nor Activated. The reset raises this handler again with index 0, which
        ' does nothing.
        If apploaded And cbFormats.SelectedIndex > 0 Then
            If license.Status <> LicenseStatus.Licensed And license.Status <> LicenseStatus.Activated Then
                cbFormats.SelectedIndex = 0
                MessageBox.Show("Please upgrade and use this feature.")
            End If
        End If
    End Sub

    Private Sub SettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SettingsToolStripMenuItem.Click
        ' Same non-modal settings window as Label11_Click.
        Dim settingsWindow = New frmSettings
        settingsWindow.Show()
    End Sub
End Class
End Namespace
