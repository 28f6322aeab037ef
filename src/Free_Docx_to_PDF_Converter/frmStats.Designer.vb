Namespace Free_Docx_to_PDF_Converter
Partial Class frmStats
    Inherits System.Windows.Forms.Form

    Private WithEvents txtStats As System.Windows.Forms.TextBox
    Private WithEvents btnClose As System.Windows.Forms.Button

    Private Sub InitializeComponent()
        Me.txtStats = New System.Windows.Forms.TextBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtStats
        '
        Me.txtStats.Location = New System.Drawing.Point(12, 12)
        Me.txtStats.Multiline = True
        Me.txtStats.Name = "txtStats"
        Me.txtStats.ReadOnly = True
        Me.txtStats.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtStats.Size = New System.Drawing.Size(360, 200)
        Me.txtStats.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(272, 222)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 28)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "&Close"
        '
        'frmStats
        '
        Me.ClientSize = New System.Drawing.Size(384, 262)
        Me.Controls.Add(Me.txtStats)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmStats"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Word Count"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
