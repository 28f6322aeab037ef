Namespace Free_Docx_to_PDF_Converter
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.FolderBrowserDialog2 = New System.Windows.Forms.FolderBrowserDialog()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.ProgressBarAll = New System.Windows.Forms.ProgressBar()
        Me.ProgressColumn1 = New ProgressColumn()
        Me.ProgressColumn2 = New ProgressColumn()
        Me.ProgressColumn3 = New ProgressColumn()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ShowWordToPDFConverterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckForUpdatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.proDisabled = New System.Windows.Forms.Panel()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.radioParallel = New System.Windows.Forms.RadioButton()
        Me.proEnabled = New System.Windows.Forms.Panel()
        Me.txtUP = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.txtOP = New System.Windows.Forms.TextBox()
        Me.chkPP = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkAP = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkACC = New System.Windows.Forms.CheckBox()
        Me.chkAMA = New System.Windows.Forms.CheckBox()
        Me.chkAMC = New System.Windows.Forms.CheckBox()
        Me.chkASR = New System.Windows.Forms.CheckBox()
        Me.chkOFAC = New System.Windows.Forms.CheckBox()
        Me.dgvContent = New System.Windows.Forms.DataGridView()
        Me.Check = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.FileName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Progress = New ProgressColumn()
        Me.DocumentSize = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FileAddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cancel = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.IsModified = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.txtOutFolder = New System.Windows.Forms.TextBox()
        Me.rbCustom = New System.Windows.Forms.RadioButton()
        Me.rbSourceFolder = New System.Windows.Forms.RadioButton()
        Me.cbFormats = New System.Windows.Forms.ComboBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.lblWebsite = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnFileAdd = New System.Windows.Forms.Button()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.statusColor = New System.Windows.Forms.Panel()
        Me.btnActivationStatus = New System.Windows.Forms.LinkLabel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnMinimize = New System.Windows.Forms.Button()
        Me.lblCaption = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.proDisabled.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.proEnabled.SuspendLayout()
        CType(Me.dgvContent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.statusColor.SuspendLayout()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Docx (*.docx)|*.docx|Doc(*.doc)|*.doc"
        Me.OpenFileDialog1.Multiselect = True
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.ShowNewFolderButton = False
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'ProgressBarAll
        '
        Me.ProgressBarAll.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.ProgressBarAll.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBarAll.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.ProgressBarAll.Location = New System.Drawing.Point(0, 710)
        Me.ProgressBarAll.Margin = New System.Windows.Forms.Padding(4)
        Me.ProgressBarAll.Name = "ProgressBarAll"
        Me.ProgressBarAll.Size = New System.Drawing.Size(1060, 12)
        Me.ProgressBarAll.TabIndex = 3
        '
        'ProgressColumn1
        '
        Me.ProgressColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ProgressColumn1.HeaderText = "Progress"
        Me.ProgressColumn1.MinimumWidth = 6
        Me.ProgressColumn1.Name = "ProgressColumn1"
        Me.ProgressColumn1.ReadOnly = True
        Me.ProgressColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ProgressColumn1.Width = 125
        '
        'ProgressColumn2
        '
        Me.ProgressColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ProgressColumn2.HeaderText = "Progress"
        Me.ProgressColumn2.MinimumWidth = 6
        Me.ProgressColumn2.Name = "ProgressColumn2"
        Me.ProgressColumn2.ReadOnly = True
        Me.ProgressColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ProgressColumn2.Width = 125
        '
        'ProgressColumn3
        '
        Me.ProgressColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ProgressColumn3.HeaderText = "Progress"
        Me.ProgressColumn3.MinimumWidth = 6
        Me.ProgressColumn3.Name = "ProgressColumn3"
        Me.ProgressColumn3.ReadOnly = True
        Me.ProgressColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ProgressColumn3.Width = 125
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon1.BalloonTipText = "Please wait for the current process to complete."
        Me.NotifyIcon1.BalloonTipTitle = "Please Wait"
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Word to PDF Converter"
        Me.NotifyIcon1.Visible = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowWordToPDFConverterToolStripMenuItem, Me.CheckForUpdatesToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(202, 108)
        '
        'ShowWordToPDFConverterToolStripMenuItem
        '
        Me.ShowWordToPDFConverterToolStripMenuItem.Image = My.Resources.Resources.icon__3__6
        Me.ShowWordToPDFConverterToolStripMenuItem.Name = "ShowWordToPDFConverterToolStripMenuItem"
        Me.ShowWordToPDFConverterToolStripMenuItem.Size = New System.Drawing.Size(201, 26)
        Me.ShowWordToPDFConverterToolStripMenuItem.Text = "Show"
        '
        'CheckForUpdatesToolStripMenuItem
        '
        Me.CheckForUpdatesToolStripMenuItem.Name = "CheckForUpdatesToolStripMenuItem"
        Me.CheckForUpdatesToolStripMenuItem.Size = New System.Drawing.Size(201, 26)
        Me.CheckForUpdatesToolStripMenuItem.Text = "Check for updates"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(201, 26)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(201, 26)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.AliceBlue
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Controls.Add(Me.RichTextBox1)
        Me.Panel3.Controls.Add(Me.proDisabled)
        Me.Panel3.Controls.Add(Me.proEnabled)
        Me.Panel3.Controls.Add(Me.chkOFAC)
        Me.Panel3.Controls.Add(Me.dgvContent)
        Me.Panel3.Controls.Add(Me.btnBrowse)
        Me.Panel3.Controls.Add(Me.txtOutFolder)
        Me.Panel3.Controls.Add(Me.rbCustom)
        Me.Panel3.Controls.Add(Me.rbSourceFolder)
        Me.Panel3.Controls.Add(Me.cbFormats)
        Me.Panel3.Controls.Add(Me.label3)
        Me.Panel3.Controls.Add(Me.label2)
        Me.Panel3.Controls.Add(Me.GroupBox2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 131)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(13, 12, 13, 12)
        Me.Panel3.Size = New System.Drawing.Size(1060, 579)
        Me.Panel3.TabIndex = 2
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(882, 222)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(139, 85)
        Me.RichTextBox1.TabIndex = 54
        Me.RichTextBox1.Text = ""
        Me.RichTextBox1.Visible = False
        '
        'proDisabled
        '
        Me.proDisabled.Controls.Add(Me.TextBox2)
        Me.proDisabled.Controls.Add(Me.CheckBox1)
        Me.proDisabled.Controls.Add(Me.TextBox1)
        Me.proDisabled.Controls.Add(Me.Label7)
        Me.proDisabled.Controls.Add(Me.Label9)
        Me.proDisabled.Controls.Add(Me.CheckBox2)
        Me.proDisabled.Controls.Add(Me.Label8)
        Me.proDisabled.Controls.Add(Me.CheckBox3)
        Me.proDisabled.Controls.Add(Me.CheckBox6)
        Me.proDisabled.Controls.Add(Me.CheckBox4)
        Me.proDisabled.Controls.Add(Me.CheckBox5)
        Me.proDisabled.Controls.Add(Me.GroupBox1)
        Me.proDisabled.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.proDisabled.Location = New System.Drawing.Point(631, 342)
        Me.proDisabled.Margin = New System.Windows.Forms.Padding(4)
        Me.proDisabled.Name = "proDisabled"
        Me.proDisabled.Size = New System.Drawing.Size(416, 229)
        Me.proDisabled.TabIndex = 51
        Me.proDisabled.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.ForeColor = System.Drawing.Color.Black
        Me.TextBox2.Location = New System.Drawing.Point(159, 45)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox2.Size = New System.Drawing.Size(171, 22)
        Me.TextBox2.TabIndex = 40
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.Black
        Me.CheckBox1.Location = New System.Drawing.Point(31, 20)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(117, 21)
        Me.CheckBox1.TabIndex = 49
        Me.CheckBox1.Text = "Protect PDF"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(159, 72)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox1.Size = New System.Drawing.Size(171, 22)
        Me.TextBox1.TabIndex = 39
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(28, 111)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(180, 17)
        Me.Label7.TabIndex = 48
        Me.Label7.Text = "More protection options"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(28, 45)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(103, 17)
        Me.Label9.TabIndex = 41
        Me.Label9.Text = "User Password"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.ForeColor = System.Drawing.Color.Black
        Me.CheckBox2.Location = New System.Drawing.Point(216, 168)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(186, 21)
        Me.CheckBox2.TabIndex = 47
        Me.CheckBox2.Text = "Allow Modify Annotations"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(28, 75)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(114, 17)
        Me.Label8.TabIndex = 42
        Me.Label8.Text = "Owner Password"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.ForeColor = System.Drawing.Color.Black
        Me.CheckBox3.Location = New System.Drawing.Point(216, 140)
        Me.CheckBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(162, 21)
        Me.CheckBox3.TabIndex = 46
        Me.CheckBox3.Text = "Allow Screen Reader"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.ForeColor = System.Drawing.Color.Black
        Me.CheckBox6.Location = New System.Drawing.Point(32, 136)
        Me.CheckBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(114, 21)
        Me.CheckBox6.TabIndex = 43
        Me.CheckBox6.Text = "Allow Printing"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.ForeColor = System.Drawing.Color.Black
        Me.CheckBox4.Location = New System.Drawing.Point(32, 193)
        Me.CheckBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(160, 21)
        Me.CheckBox4.TabIndex = 45
        Me.CheckBox4.Text = "Allow Modify Content"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.ForeColor = System.Drawing.Color.Black
        Me.CheckBox5.Location = New System.Drawing.Point(32, 165)
        Me.CheckBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(158, 21)
        Me.CheckBox5.TabIndex = 44
        Me.CheckBox5.Text = "Allow Copy Contents"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button6)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Panel4)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(409, 226)
        Me.GroupBox1.TabIndex = 51
        Me.GroupBox1.TabStop = False
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.ForeColor = System.Drawing.Color.Black
        Me.Button6.Location = New System.Drawing.Point(313, 195)
        Me.Button6.Margin = New System.Windows.Forms.Padding(4)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(81, 26)
        Me.Button6.TabIndex = 50
        Me.Button6.Text = "Save"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label1.Location = New System.Drawing.Point(32, -3)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 18)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Processing :"
        Me.Label1.Visible = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.Controls.Add(Me.RadioButton2)
        Me.Panel4.Controls.Add(Me.radioParallel)
        Me.Panel4.Location = New System.Drawing.Point(175, -6)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(241, 31)
        Me.Panel4.TabIndex = 23
        Me.Panel4.Visible = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Location = New System.Drawing.Point(16, 4)
        Me.RadioButton2.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(72, 21)
        Me.RadioButton2.TabIndex = 17
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Queue"
        Me.RadioButton2.UseVisualStyleBackColor = False
        '
        'radioParallel
        '
        Me.radioParallel.AutoSize = True
        Me.radioParallel.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.radioParallel.Location = New System.Drawing.Point(132, 4)
        Me.radioParallel.Margin = New System.Windows.Forms.Padding(4)
        Me.radioParallel.Name = "radioParallel"
        Me.radioParallel.Size = New System.Drawing.Size(76, 21)
        Me.radioParallel.TabIndex = 16
        Me.radioParallel.Text = "Parallel"
        Me.radioParallel.UseVisualStyleBackColor = False
        '
        'proEnabled
        '
        Me.proEnabled.Controls.Add(Me.txtUP)
        Me.proEnabled.Controls.Add(Me.Button5)
        Me.proEnabled.Controls.Add(Me.txtOP)
        Me.proEnabled.Controls.Add(Me.chkPP)
        Me.proEnabled.Controls.Add(Me.Label4)
        Me.proEnabled.Controls.Add(Me.Label5)
        Me.proEnabled.Controls.Add(Me.chkAP)
        Me.proEnabled.Controls.Add(Me.Label6)
        Me.proEnabled.Controls.Add(Me.chkACC)
        Me.proEnabled.Controls.Add(Me.chkAMA)
        Me.proEnabled.Controls.Add(Me.chkAMC)
        Me.proEnabled.Controls.Add(Me.chkASR)
        Me.proEnabled.Location = New System.Drawing.Point(631, 342)
        Me.proEnabled.Margin = New System.Windows.Forms.Padding(4)
        Me.proEnabled.Name = "proEnabled"
        Me.proEnabled.Size = New System.Drawing.Size(416, 229)
        Me.proEnabled.TabIndex = 52
        Me.proEnabled.Visible = False
        '
        'txtUP
        '
        Me.txtUP.Location = New System.Drawing.Point(192, 47)
        Me.txtUP.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUP.Name = "txtUP"
        Me.txtUP.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtUP.Size = New System.Drawing.Size(171, 22)
        Me.txtUP.TabIndex = 24
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button5.Location = New System.Drawing.Point(323, 196)
        Me.Button5.Margin = New System.Windows.Forms.Padding(4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(81, 26)
        Me.Button5.TabIndex = 37
        Me.Button5.Text = "Save"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'txtOP
        '
        Me.txtOP.Location = New System.Drawing.Point(192, 76)
        Me.txtOP.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOP.Name = "txtOP"
        Me.txtOP.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtOP.Size = New System.Drawing.Size(171, 22)
        Me.txtOP.TabIndex = 24
        '
        'chkPP
        '
        Me.chkPP.AutoSize = True
        Me.chkPP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPP.Location = New System.Drawing.Point(65, 21)
        Me.chkPP.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPP.Name = "chkPP"
        Me.chkPP.Size = New System.Drawing.Size(117, 21)
        Me.chkPP.TabIndex = 36
        Me.chkPP.Text = "Protect PDF"
        Me.chkPP.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(61, 50)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(103, 17)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "User Password"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(61, 80)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(114, 17)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "Owner Password"
        '
        'chkAP
        '
        Me.chkAP.AutoSize = True
        Me.chkAP.Checked = True
        Me.chkAP.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAP.Location = New System.Drawing.Point(31, 142)
        Me.chkAP.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAP.Name = "chkAP"
        Me.chkAP.Size = New System.Drawing.Size(114, 21)
        Me.chkAP.TabIndex = 27
        Me.chkAP.Text = "Allow Printing"
        Me.chkAP.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(27, 111)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(180, 17)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "More protection options"
        '
        'chkACC
        '
        Me.chkACC.AutoSize = True
        Me.chkACC.Checked = True
        Me.chkACC.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkACC.Location = New System.Drawing.Point(31, 170)
        Me.chkACC.Margin = New System.Windows.Forms.Padding(4)
        Me.chkACC.Name = "chkACC"
        Me.chkACC.Size = New System.Drawing.Size(158, 21)
        Me.chkACC.TabIndex = 28
        Me.chkACC.Text = "Allow Copy Contents"
        Me.chkACC.UseVisualStyleBackColor = True
        '
        'chkAMA
        '
        Me.chkAMA.AutoSize = True
        Me.chkAMA.Checked = True
        Me.chkAMA.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAMA.Location = New System.Drawing.Point(215, 167)
        Me.chkAMA.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAMA.Name = "chkAMA"
        Me.chkAMA.Size = New System.Drawing.Size(186, 21)
        Me.chkAMA.TabIndex = 31
        Me.chkAMA.Text = "Allow Modify Annotations"
        Me.chkAMA.UseVisualStyleBackColor = True
        '
        'chkAMC
        '
        Me.chkAMC.AutoSize = True
        Me.chkAMC.Checked = True
        Me.chkAMC.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAMC.Location = New System.Drawing.Point(31, 198)
        Me.chkAMC.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAMC.Name = "chkAMC"
        Me.chkAMC.Size = New System.Drawing.Size(160, 21)
        Me.chkAMC.TabIndex = 29
        Me.chkAMC.Text = "Allow Modify Content"
        Me.chkAMC.UseVisualStyleBackColor = True
        '
        'chkASR
        '
        Me.chkASR.AutoSize = True
        Me.chkASR.Checked = True
        Me.chkASR.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkASR.Location = New System.Drawing.Point(215, 139)
        Me.chkASR.Margin = New System.Windows.Forms.Padding(4)
        Me.chkASR.Name = "chkASR"
        Me.chkASR.Size = New System.Drawing.Size(162, 21)
        Me.chkASR.TabIndex = 30
        Me.chkASR.Text = "Allow Screen Reader"
        Me.chkASR.UseVisualStyleBackColor = True
        '
        'chkOFAC
        '
        Me.chkOFAC.AutoSize = True
        Me.chkOFAC.Checked = True
        Me.chkOFAC.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOFAC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOFAC.Location = New System.Drawing.Point(181, 460)
        Me.chkOFAC.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOFAC.Name = "chkOFAC"
        Me.chkOFAC.Size = New System.Drawing.Size(210, 21)
        Me.chkOFAC.TabIndex = 35
        Me.chkOFAC.Text = "Open folder after completion"
        Me.chkOFAC.UseVisualStyleBackColor = True
        '
        'dgvContent
        '
        Me.dgvContent.AllowDrop = True
        Me.dgvContent.AllowUserToAddRows = False
        Me.dgvContent.AllowUserToResizeColumns = False
        Me.dgvContent.AllowUserToResizeRows = False
        Me.dgvContent.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvContent.BackgroundColor = System.Drawing.Color.White
        Me.dgvContent.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvContent.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvContent.ColumnHeadersHeight = 20
        Me.dgvContent.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvContent.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Check, Me.FileName, Me.Progress, Me.DocumentSize, Me.Status, Me.FileAddress, Me.Cancel, Me.IsModified})
        Me.dgvContent.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.ControlDarkDark
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvContent.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgvContent.GridColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dgvContent.Location = New System.Drawing.Point(15, 9)
        Me.dgvContent.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvContent.MultiSelect = False
        Me.dgvContent.Name = "dgvContent"
        Me.dgvContent.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlDarkDark
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvContent.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvContent.RowHeadersVisible = False
        Me.dgvContent.RowHeadersWidth = 51
        Me.dgvContent.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvContent.RowTemplate.Height = 30
        Me.dgvContent.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvContent.ShowEditingIcon = False
        Me.dgvContent.ShowRowErrors = False
        Me.dgvContent.Size = New System.Drawing.Size(1032, 326)
        Me.dgvContent.TabIndex = 20
        '
        'Check
        '
        Me.Check.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Check.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Check.HeaderText = "Mark"
        Me.Check.MinimumWidth = 6
        Me.Check.Name = "Check"
        Me.Check.Width = 40
        '
        'FileName
        '
        Me.FileName.HeaderText = "File Name"
        Me.FileName.MinimumWidth = 6
        Me.FileName.Name = "FileName"
        Me.FileName.ReadOnly = True
        Me.FileName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FileName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Progress
        '
        Me.Progress.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Progress.HeaderText = "Progress"
        Me.Progress.MinimumWidth = 6
        Me.Progress.Name = "Progress"
        Me.Progress.ReadOnly = True
        Me.Progress.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Progress.Width = 125
        '
        'DocumentSize
        '
        Me.DocumentSize.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DocumentSize.DefaultCellStyle = DataGridViewCellStyle5
        Me.DocumentSize.HeaderText = "Size"
        Me.DocumentSize.MinimumWidth = 6
        Me.DocumentSize.Name = "DocumentSize"
        Me.DocumentSize.ReadOnly = True
        Me.DocumentSize.Width = 125
        '
        'Status
        '
        Me.Status.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Status.DefaultCellStyle = DataGridViewCellStyle6
        Me.Status.HeaderText = "Status"
        Me.Status.MinimumWidth = 6
        Me.Status.Name = "Status"
        Me.Status.ReadOnly = True
        Me.Status.Width = 80
        '
        'FileAddress
        '
        Me.FileAddress.HeaderText = "FileAddress"
        Me.FileAddress.MinimumWidth = 6
        Me.FileAddress.Name = "FileAddress"
        Me.FileAddress.ReadOnly = True
        Me.FileAddress.Visible = False
        '
        'Cancel
        '
        Me.Cancel.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Webdings", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Tomato
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.DarkRed
        Me.Cancel.DefaultCellStyle = DataGridViewCellStyle8
        Me.Cancel.HeaderText = ""
        Me.Cancel.MinimumWidth = 6
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cancel.Text = ""
        Me.Cancel.Width = 30
        '
        'IsModified
        '
        Me.IsModified.HeaderText = "IsModified"
        Me.IsModified.MinimumWidth = 6
        Me.IsModified.Name = "IsModified"
        Me.IsModified.ReadOnly = True
        Me.IsModified.Visible = False
        '
        'btnBrowse
        '
        Me.btnBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse.Location = New System.Drawing.Point(534, 426)
        Me.btnBrowse.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(81, 28)
        Me.btnBrowse.TabIndex = 17
        Me.btnBrowse.Text = "Browse..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'txtOutFolder
        '
        Me.txtOutFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOutFolder.Enabled = False
        Me.txtOutFolder.Location = New System.Drawing.Point(285, 428)
        Me.txtOutFolder.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOutFolder.Name = "txtOutFolder"
        Me.txtOutFolder.Size = New System.Drawing.Size(240, 22)
        Me.txtOutFolder.TabIndex = 16
        '
        'rbCustom
        '
        Me.rbCustom.AutoSize = True
        Me.rbCustom.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.rbCustom.Location = New System.Drawing.Point(181, 428)
        Me.rbCustom.Margin = New System.Windows.Forms.Padding(4)
        Me.rbCustom.Name = "rbCustom"
        Me.rbCustom.Size = New System.Drawing.Size(102, 21)
        Me.rbCustom.TabIndex = 15
        Me.rbCustom.Text = "Customize :"
        Me.rbCustom.UseVisualStyleBackColor = False
        '
        'rbSourceFolder
        '
        Me.rbSourceFolder.AutoSize = True
        Me.rbSourceFolder.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.rbSourceFolder.Checked = True
        Me.rbSourceFolder.Location = New System.Drawing.Point(181, 400)
        Me.rbSourceFolder.Margin = New System.Windows.Forms.Padding(4)
        Me.rbSourceFolder.Name = "rbSourceFolder"
        Me.rbSourceFolder.Size = New System.Drawing.Size(243, 21)
        Me.rbSourceFolder.TabIndex = 14
        Me.rbSourceFolder.TabStop = True
        Me.rbSourceFolder.Text = "Save target file(s) in source folder"
        Me.rbSourceFolder.UseVisualStyleBackColor = False
        '
        'cbFormats
        '
        Me.cbFormats.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbFormats.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFormats.FormattingEnabled = True
        Me.cbFormats.Items.AddRange(New Object() {"Portable Document Format(*.pdf)", "Image PNG Format (*.png)", "Image JPEG Format (*.jpg)", "Text File Format (*.txt)", "Count Words in All Documents"})
        Me.cbFormats.Location = New System.Drawing.Point(181, 366)
        Me.cbFormats.Margin = New System.Windows.Forms.Padding(4)
        Me.cbFormats.Name = "cbFormats"
        Me.cbFormats.Size = New System.Drawing.Size(433, 24)
        Me.cbFormats.TabIndex = 13
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.BackColor = System.Drawing.Color.Transparent
        Me.label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.label3.Location = New System.Drawing.Point(22, 400)
        Me.label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(121, 18)
        Me.label3.TabIndex = 12
        Me.label3.Text = "Output Folder :"
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.BackColor = System.Drawing.Color.Transparent
        Me.label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.label2.Location = New System.Drawing.Point(22, 366)
        Me.label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(127, 18)
        Me.label2.TabIndex = 11
        Me.label2.Text = "Output Format :"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblStatus)
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Location = New System.Drawing.Point(15, 342)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(609, 226)
        Me.GroupBox2.TabIndex = 53
        Me.GroupBox2.TabStop = False
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(8, 164)
        Me.lblStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(340, 52)
        Me.lblStatus.TabIndex = 34
        Me.lblStatus.Text = "Ready"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.BackgroundImage = CType(resources.GetObject("Button3.BackgroundImage"), System.Drawing.Image)
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(381, 161)
        Me.Button3.Margin = New System.Windows.Forms.Padding(4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(218, 55)
        Me.Button3.TabIndex = 21
        Me.Button3.UseVisualStyleBackColor = False
        '
        'lblWebsite
        '
        Me.lblWebsite.BackColor = System.Drawing.Color.Transparent
        Me.lblWebsite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblWebsite.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblWebsite.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lblWebsite.ForeColor = System.Drawing.Color.Navy
        Me.lblWebsite.Location = New System.Drawing.Point(540, 0)
        Me.lblWebsite.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.lblWebsite.Size = New System.Drawing.Size(128, 47)
        Me.lblWebsite.TabIndex = 18
        Me.lblWebsite.Tag = ""
        Me.lblWebsite.Text = "Our Website"
        Me.lblWebsite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = My.Resources.Resources.background_top2
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.btnFileAdd)
        Me.Panel2.Controls.Add(Me.btnHelp)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 49)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1060, 82)
        Me.Panel2.TabIndex = 1
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(603, 16)
        Me.Button4.Margin = New System.Windows.Forms.Padding(4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(187, 49)
        Me.Button4.TabIndex = 9
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button2.BackgroundImage = My.Resources.Resources.btn_removeselected
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(408, 16)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(187, 49)
        Me.Button2.TabIndex = 8
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button1.BackgroundImage = My.Resources.Resources.add_folder
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(213, 16)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(187, 49)
        Me.Button1.TabIndex = 7
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btnFileAdd
        '
        Me.btnFileAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnFileAdd.BackgroundImage = My.Resources.Resources.add_files
        Me.btnFileAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnFileAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFileAdd.FlatAppearance.BorderSize = 0
        Me.btnFileAdd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnFileAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.btnFileAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFileAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFileAdd.Location = New System.Drawing.Point(19, 16)
        Me.btnFileAdd.Margin = New System.Windows.Forms.Padding(4)
        Me.btnFileAdd.Name = "btnFileAdd"
        Me.btnFileAdd.Size = New System.Drawing.Size(187, 49)
        Me.btnFileAdd.TabIndex = 6
        Me.btnFileAdd.UseVisualStyleBackColor = False
        '
        'btnHelp
        '
        Me.btnHelp.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp.BackgroundImage = My.Resources.Resources.help
        Me.btnHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp.FlatAppearance.BorderSize = 0
        Me.btnHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelp.Location = New System.Drawing.Point(915, 21)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(123, 41)
        Me.btnHelp.TabIndex = 5
        Me.btnHelp.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.AllowDrop = True
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImage = My.Resources.Resources.background_top
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.statusColor)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnMinimize)
        Me.Panel1.Controls.Add(Me.lblCaption)
        Me.Panel1.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1060, 49)
        Me.Panel1.TabIndex = 0
        '
        'statusColor
        '
        Me.statusColor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.statusColor.Controls.Add(Me.btnActivationStatus)
        Me.statusColor.Controls.Add(Me.Label11)
        Me.statusColor.Controls.Add(Me.lblWebsite)
        Me.statusColor.Location = New System.Drawing.Point(306, 2)
        Me.statusColor.Margin = New System.Windows.Forms.Padding(4)
        Me.statusColor.Name = "statusColor"
        Me.statusColor.Size = New System.Drawing.Size(668, 47)
        Me.statusColor.TabIndex = 6
        '
        'btnActivationStatus
        '
        Me.btnActivationStatus.BackColor = System.Drawing.Color.Transparent
        Me.btnActivationStatus.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnActivationStatus.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.btnActivationStatus.LinkColor = System.Drawing.Color.Black
        Me.btnActivationStatus.Location = New System.Drawing.Point(0, 0)
        Me.btnActivationStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.btnActivationStatus.Name = "btnActivationStatus"
        Me.btnActivationStatus.Padding = New System.Windows.Forms.Padding(0)
        Me.btnActivationStatus.Size = New System.Drawing.Size(287, 47)
        Me.btnActivationStatus.TabIndex = 60
        Me.btnActivationStatus.TabStop = True
        Me.btnActivationStatus.Text = "Trial - Activate"
        Me.btnActivationStatus.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(435, 0)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(105, 47)
        Me.Label11.TabIndex = 18
        Me.Label11.Tag = ""
        Me.Label11.Text = "Settings"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.BackgroundImage = My.Resources.Resources.btn_close
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Location = New System.Drawing.Point(1021, 12)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(23, 21)
        Me.btnClose.TabIndex = 5
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnMinimize
        '
        Me.btnMinimize.BackColor = System.Drawing.Color.Transparent
        Me.btnMinimize.BackgroundImage = My.Resources.Resources.btn_mimize
        Me.btnMinimize.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnMinimize.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMinimize.FlatAppearance.BorderSize = 0
        Me.btnMinimize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinimize.Location = New System.Drawing.Point(991, 12)
        Me.btnMinimize.Margin = New System.Windows.Forms.Padding(4)
        Me.btnMinimize.Name = "btnMinimize"
        Me.btnMinimize.Size = New System.Drawing.Size(23, 21)
        Me.btnMinimize.TabIndex = 4
        Me.btnMinimize.UseVisualStyleBackColor = False
        '
        'lblCaption
        '
        Me.lblCaption.AutoSize = True
        Me.lblCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lblCaption.Location = New System.Drawing.Point(16, 15)
        Me.lblCaption.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(250, 20)
        Me.lblCaption.TabIndex = 3
        Me.lblCaption.Text = "Free Word to PDF Converter"
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1060, 722)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.ProgressBarAll)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Word to PDF Converter"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.proDisabled.ResumeLayout(False)
        Me.proDisabled.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.proEnabled.ResumeLayout(False)
        Me.proEnabled.PerformLayout()
        CType(Me.dgvContent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.statusColor.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Private WithEvents lblWebsite As Label
    Private WithEvents btnBrowse As Button
    Private WithEvents txtOutFolder As TextBox
    Private WithEvents rbCustom As RadioButton
    Private WithEvents rbSourceFolder As RadioButton
    Private WithEvents cbFormats As ComboBox
    Private WithEvents label3 As Label
    Private WithEvents label2 As Label
    Private WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents btnMinimize As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents dgvContent As System.Windows.Forms.DataGridView
    Friend WithEvents btnFileAdd As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Private WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Private WithEvents radioParallel As System.Windows.Forms.RadioButton
    Private WithEvents Label1 As Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents FolderBrowserDialog2 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ProgressBarAll As System.Windows.Forms.ProgressBar
    Friend WithEvents Check As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents FileName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Progress As ProgressColumn
    Friend WithEvents DocumentSize As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FileAddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cancel As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents IsModified As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ProgressColumn1 As ProgressColumn
    Friend WithEvents ProgressColumn2 As ProgressColumn
    Friend WithEvents ProgressColumn3 As ProgressColumn
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents Label6 As Label
    Friend WithEvents chkAMA As CheckBox
    Friend WithEvents chkASR As CheckBox
    Friend WithEvents chkAMC As CheckBox
    Friend WithEvents chkACC As CheckBox
    Friend WithEvents chkAP As CheckBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txtOP As TextBox
    Friend WithEvents txtUP As TextBox
    Friend WithEvents lblStatus As Label
    Friend WithEvents chkOFAC As CheckBox
    Friend WithEvents chkPP As CheckBox
    Private WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents statusColor As System.Windows.Forms.Panel
    Private WithEvents btnActivationStatus As LinkLabel
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents ShowWordToPDFConverterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CheckForUpdatesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents proDisabled As Panel
    Private WithEvents Button6 As Button
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents Label8 As Label
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents CheckBox6 As CheckBox
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents CheckBox5 As CheckBox
    Friend WithEvents proEnabled As Panel
    Private WithEvents Label11 As Label
    Friend WithEvents SettingsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents RichTextBox1 As RichTextBox
End Class
End Namespace
