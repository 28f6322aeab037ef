Namespace Free_Docx_to_PDF_Converter
''' <summary>
''' Tells how to use the program. FrmMain opens it with My.Forms.Help.ShowDialog.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Help
    Inherits System.Windows.Forms.Form

    Private WithEvents lblHelp As System.Windows.Forms.Label
    Private WithEvents btnOK As System.Windows.Forms.Button

    Private Sub InitializeComponent()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblHelp
        '
        Me.lblHelp.Location = New System.Drawing.Point(12, 12)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(536, 230)
        Me.lblHelp.TabIndex = 0
        Me.lblHelp.Text = "1. Add Files adds Word documents (.docx, .doc); Add Folder adds each .docx in a folder. The free version converts one file at a time." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "2. Output Folder: save the files in each source folder, or choose Customize : and Browse... to a folder." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "3. Output Format: PDF is free. Page images (PNG, JPEG), text and word count need an upgrade." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "4. Mark the files and click Convert Selected, or click a row's start button to convert that row alone and click it again to stop. The free version takes files up to 2MB and 5 pages." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "5. Protect PDF: check it, give an owner or a user password (not the same), choose what to allow and click Save. NAME_protected.pdf is written beside NAME.pdf." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "6. Activation: click the status link at the top, enter your 35-character activation code and click Activate, or click Buy Now to get one."
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(448, 252)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(100, 28)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "&OK"
        '
        'Help
        '
        Me.AcceptButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(560, 292)
        Me.Controls.Add(Me.lblHelp)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Help"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "How to use Free Word to PDF Converter"
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
