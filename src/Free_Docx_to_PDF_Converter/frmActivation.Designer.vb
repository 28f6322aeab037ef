Namespace Free_Docx_to_PDF_Converter
Partial Class frmActivation
    Inherits System.Windows.Forms.Form

    Private WithEvents btnOK As System.Windows.Forms.Button
    Private WithEvents lblMessage As System.Windows.Forms.Label
    Private WithEvents btnRegister As System.Windows.Forms.Button
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents txtProductKey As System.Windows.Forms.TextBox
    Private WithEvents btnBuyNow As System.Windows.Forms.Button
    Private WithEvents lblLimit As System.Windows.Forms.Label

    Private Sub InitializeComponent()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.btnRegister = New System.Windows.Forms.Button()
        Me.label1 = New System.Windows.Forms.Label()
        Me.txtProductKey = New System.Windows.Forms.TextBox()
        Me.btnBuyNow = New System.Windows.Forms.Button()
        Me.lblLimit = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.LimeGreen
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.FlatAppearance.BorderColor = System.Drawing.Color.LimeGreen
        Me.btnOK.FlatAppearance.BorderSize = 0
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ForeColor = System.Drawing.Color.White
        Me.btnOK.Location = New System.Drawing.Point(404, 101)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(104, 33)
        Me.btnOK.TabIndex = 15
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = False
        Me.btnOK.Visible = False
        '
        'lblMessage
        '
        Me.lblMessage.BackColor = System.Drawing.Color.Gainsboro
        Me.lblMessage.Location = New System.Drawing.Point(19, 7)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(347, 44)
        Me.lblMessage.TabIndex = 14
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRegister
        '
        Me.btnRegister.BackColor = System.Drawing.Color.LimeGreen
        Me.btnRegister.FlatAppearance.BorderColor = System.Drawing.Color.LimeGreen
        Me.btnRegister.FlatAppearance.BorderSize = 0
        Me.btnRegister.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRegister.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRegister.ForeColor = System.Drawing.Color.White
        Me.btnRegister.Location = New System.Drawing.Point(404, 101)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(104, 33)
        Me.btnRegister.TabIndex = 13
        Me.btnRegister.Text = "&Activate"
        Me.btnRegister.UseVisualStyleBackColor = False
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(16, 69)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(84, 13)
        Me.label1.TabIndex = 12
        Me.label1.Text = "Activation code:"
        '
        'txtProductKey
        '
        Me.txtProductKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProductKey.Location = New System.Drawing.Point(130, 63)
        Me.txtProductKey.Name = "txtProductKey"
        Me.txtProductKey.Size = New System.Drawing.Size(378, 26)
        Me.txtProductKey.TabIndex = 11
        '
        'btnBuyNow
        '
        Me.btnBuyNow.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnBuyNow.FlatAppearance.BorderSize = 0
        Me.btnBuyNow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBuyNow.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuyNow.ForeColor = System.Drawing.Color.White
        Me.btnBuyNow.Location = New System.Drawing.Point(294, 101)
        Me.btnBuyNow.Name = "btnBuyNow"
        Me.btnBuyNow.Size = New System.Drawing.Size(104, 33)
        Me.btnBuyNow.TabIndex = 10
        Me.btnBuyNow.Text = "&Buy Now"
        Me.btnBuyNow.UseVisualStyleBackColor = False
        '
        'lblLimit
        '
        Me.lblLimit.BackColor = System.Drawing.Color.Gainsboro
        Me.lblLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLimit.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLimit.Location = New System.Drawing.Point(372, 7)
        Me.lblLimit.Name = "lblLimit"
        Me.lblLimit.Size = New System.Drawing.Size(136, 44)
        Me.lblLimit.TabIndex = 16
        Me.lblLimit.Text = "Filesize limit: 2MB" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pages limit: 5"
        Me.lblLimit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmActivation
        '
        Me.ClientSize = New System.Drawing.Size(531, 143)
        Me.Controls.Add(Me.lblLimit)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.txtProductKey)
        Me.Controls.Add(Me.btnBuyNow)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximumSize = New System.Drawing.Size(560, 442)
        Me.Name = "frmActivation"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Activate Word to PDF Pro"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
