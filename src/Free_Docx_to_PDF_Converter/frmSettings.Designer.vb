Namespace Free_Docx_to_PDF_Converter
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    Private WithEvents chkAutoStart As System.Windows.Forms.CheckBox
    Private WithEvents btnSave As System.Windows.Forms.Button

    Private Sub InitializeComponent()
        Me.chkAutoStart = New System.Windows.Forms.CheckBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'chkAutoStart
        '
        Me.chkAutoStart.AutoSize = True
        Me.chkAutoStart.Location = New System.Drawing.Point(16, 16)
        Me.chkAutoStart.Name = "chkAutoStart"
        Me.chkAutoStart.TabIndex = 0
        Me.chkAutoStart.Text = "Start with Windows"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(172, 52)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 28)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "&Save"
        '
        'frmSettings
        '
        Me.AcceptButton = Me.btnSave
        Me.ClientSize = New System.Drawing.Size(284, 92)
        Me.Controls.Add(Me.chkAutoStart)
        Me.Controls.Add(Me.btnSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
