<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class email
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_id = New System.Windows.Forms.Label()
        Me.lbl_moshakhasat_id = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.lbl_girande = New System.Windows.Forms.Label()
        Me.LBL_GIRANDE_NO = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txt_port = New System.Windows.Forms.TextBox()
        Me.txt_pass = New System.Windows.Forms.TextBox()
        Me.txt_mail = New System.Windows.Forms.TextBox()
        Me.txt_smtp = New System.Windows.Forms.TextBox()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("IRANSans", 8.0!)
        Me.Label2.ForeColor = System.Drawing.Color.PaleTurquoise
        Me.Label2.Location = New System.Drawing.Point(121, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 18)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "نسخه تست"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(666, 342)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 18)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "گزارش ارسال:"
        '
        'lbl_id
        '
        Me.lbl_id.AutoSize = True
        Me.lbl_id.Location = New System.Drawing.Point(711, 82)
        Me.lbl_id.Name = "lbl_id"
        Me.lbl_id.Size = New System.Drawing.Size(35, 18)
        Me.lbl_id.TabIndex = 21
        Me.lbl_id.Text = "lbl_id"
        Me.lbl_id.Visible = False
        '
        'lbl_moshakhasat_id
        '
        Me.lbl_moshakhasat_id.AutoSize = True
        Me.lbl_moshakhasat_id.Location = New System.Drawing.Point(633, 82)
        Me.lbl_moshakhasat_id.Name = "lbl_moshakhasat_id"
        Me.lbl_moshakhasat_id.Size = New System.Drawing.Size(41, 18)
        Me.lbl_moshakhasat_id.TabIndex = 20
        Me.lbl_moshakhasat_id.Text = "Label1"
        Me.lbl_moshakhasat_id.Visible = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1})
        Me.DataGridView1.GridColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(182, Byte), Integer))
        Me.DataGridView1.Location = New System.Drawing.Point(6, 103)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowTemplate.Height = 35
        Me.DataGridView1.Size = New System.Drawing.Size(744, 219)
        Me.DataGridView1.TabIndex = 19
        '
        'Column1
        '
        Me.Column1.FillWeight = 60.0!
        Me.Column1.HeaderText = "انتخاب"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 60
        '
        'lbl_girande
        '
        Me.lbl_girande.Location = New System.Drawing.Point(141, 40)
        Me.lbl_girande.Name = "lbl_girande"
        Me.lbl_girande.Size = New System.Drawing.Size(523, 25)
        Me.lbl_girande.TabIndex = 18
        Me.lbl_girande.Text = "-"
        Me.lbl_girande.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_GIRANDE_NO
        '
        Me.LBL_GIRANDE_NO.Location = New System.Drawing.Point(141, 15)
        Me.LBL_GIRANDE_NO.Name = "LBL_GIRANDE_NO"
        Me.LBL_GIRANDE_NO.Size = New System.Drawing.Size(523, 25)
        Me.LBL_GIRANDE_NO.TabIndex = 17
        Me.LBL_GIRANDE_NO.Text = "-"
        Me.LBL_GIRANDE_NO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(670, 13)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(80, 33)
        Me.Button3.TabIndex = 16
        Me.Button3.Text = "گیرنده"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(6, 366)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(747, 94)
        Me.RichTextBox1.TabIndex = 14
        Me.RichTextBox1.Text = ""
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Emails_Folder_icon
        Me.PictureBox1.Location = New System.Drawing.Point(9, 1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(106, 101)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 15
        Me.PictureBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.BackgroundImage = My.Resources.Resources.btn_1
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(10, 323)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(165, 34)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "ارسال موارد انتخاب شده"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txt_port
        '
        Me.txt_port.Font = New System.Drawing.Font("IRANSans", 9.0!)
        Me.txt_port.Location = New System.Drawing.Point(141, 137)
        Me.txt_port.Name = "txt_port"
        Me.txt_port.Size = New System.Drawing.Size(185, 27)
        Me.txt_port.TabIndex = 27
        Me.txt_port.Text = "587"
        Me.txt_port.Visible = False
        '
        'txt_pass
        '
        Me.txt_pass.Font = New System.Drawing.Font("IRANSans", 9.0!)
        Me.txt_pass.Location = New System.Drawing.Point(141, 71)
        Me.txt_pass.Name = "txt_pass"
        Me.txt_pass.Size = New System.Drawing.Size(185, 27)
        Me.txt_pass.TabIndex = 25
        Me.txt_pass.Visible = False
        '
        'txt_mail
        '
        Me.txt_mail.Font = New System.Drawing.Font("IRANSans", 9.0!)
        Me.txt_mail.Location = New System.Drawing.Point(141, 38)
        Me.txt_mail.Name = "txt_mail"
        Me.txt_mail.Size = New System.Drawing.Size(185, 27)
        Me.txt_mail.TabIndex = 24
        Me.txt_mail.Visible = False
        '
        'txt_smtp
        '
        Me.txt_smtp.Font = New System.Drawing.Font("IRANSans", 9.0!)
        Me.txt_smtp.Location = New System.Drawing.Point(141, 104)
        Me.txt_smtp.Name = "txt_smtp"
        Me.txt_smtp.Size = New System.Drawing.Size(185, 27)
        Me.txt_smtp.TabIndex = 26
        Me.txt_smtp.Visible = False
        '
        'email
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(755, 461)
        Me.Controls.Add(Me.txt_port)
        Me.Controls.Add(Me.txt_pass)
        Me.Controls.Add(Me.txt_mail)
        Me.Controls.Add(Me.txt_smtp)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_id)
        Me.Controls.Add(Me.lbl_moshakhasat_id)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.lbl_girande)
        Me.Controls.Add(Me.LBL_GIRANDE_NO)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.Button1)
        Me.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximumSize = New System.Drawing.Size(771, 500)
        Me.MinimumSize = New System.Drawing.Size(771, 500)
        Me.Name = "email"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "ارسال نامه با  ایمیل"
        Me.TopMost = True
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_id As System.Windows.Forms.Label
    Friend WithEvents lbl_moshakhasat_id As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents lbl_girande As System.Windows.Forms.Label
    Friend WithEvents LBL_GIRANDE_NO As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txt_port As System.Windows.Forms.TextBox
    Friend WithEvents txt_pass As System.Windows.Forms.TextBox
    Friend WithEvents txt_mail As System.Windows.Forms.TextBox
    Friend WithEvents txt_smtp As System.Windows.Forms.TextBox
End Class
