<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class payam_view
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
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lbl_id = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.lbl_moshakhasat_id = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_ferestande_id = New System.Windows.Forms.Label()
        Me.lbl_ferestande = New System.Windows.Forms.Label()
        Me.lbl_mozoo = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(2, 62)
        Me.RichTextBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(678, 300)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(1, 369)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(69, 30)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "حذف پیام"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lbl_id
        '
        Me.lbl_id.AutoSize = True
        Me.lbl_id.ForeColor = System.Drawing.Color.White
        Me.lbl_id.Location = New System.Drawing.Point(507, 375)
        Me.lbl_id.Name = "lbl_id"
        Me.lbl_id.Size = New System.Drawing.Size(26, 18)
        Me.lbl_id.TabIndex = 2
        Me.lbl_id.Text = "000"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(86, 369)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(132, 30)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "مشاهده پیوست ها"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'lbl_moshakhasat_id
        '
        Me.lbl_moshakhasat_id.AutoSize = True
        Me.lbl_moshakhasat_id.ForeColor = System.Drawing.Color.White
        Me.lbl_moshakhasat_id.Location = New System.Drawing.Point(2, 40)
        Me.lbl_moshakhasat_id.Name = "lbl_moshakhasat_id"
        Me.lbl_moshakhasat_id.Size = New System.Drawing.Size(26, 18)
        Me.lbl_moshakhasat_id.TabIndex = 4
        Me.lbl_moshakhasat_id.Text = "000"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(460, 369)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(127, 30)
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "برچسب گذاری"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(587, 369)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(93, 30)
        Me.Button4.TabIndex = 6
        Me.Button4.Text = "بایگانی پیام"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(220, 369)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(127, 30)
        Me.Button5.TabIndex = 7
        Me.Button5.Text = "ذخیره در فایل"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(348, 369)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(111, 30)
        Me.Button6.TabIndex = 8
        Me.Button6.Text = "ارسال به سایر"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(630, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 18)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "فرستنده:"
        '
        'lbl_ferestande_id
        '
        Me.lbl_ferestande_id.Location = New System.Drawing.Point(587, 9)
        Me.lbl_ferestande_id.Name = "lbl_ferestande_id"
        Me.lbl_ferestande_id.Size = New System.Drawing.Size(37, 18)
        Me.lbl_ferestande_id.TabIndex = 10
        Me.lbl_ferestande_id.Text = "0"
        '
        'lbl_ferestande
        '
        Me.lbl_ferestande.Location = New System.Drawing.Point(12, 9)
        Me.lbl_ferestande.Name = "lbl_ferestande"
        Me.lbl_ferestande.Size = New System.Drawing.Size(569, 18)
        Me.lbl_ferestande.TabIndex = 11
        Me.lbl_ferestande.Text = "0"
        '
        'lbl_mozoo
        '
        Me.lbl_mozoo.Location = New System.Drawing.Point(86, 36)
        Me.lbl_mozoo.Name = "lbl_mozoo"
        Me.lbl_mozoo.Size = New System.Drawing.Size(539, 18)
        Me.lbl_mozoo.TabIndex = 13
        Me.lbl_mozoo.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(631, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 18)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "موضوع:"
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button7.BackgroundImage = My.Resources.Resources.btn_1
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Location = New System.Drawing.Point(2, 28)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(87, 31)
        Me.Button7.TabIndex = 14
        Me.Button7.Text = "پاسخ به پیام"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'payam_view
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(684, 405)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.lbl_mozoo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl_ferestande)
        Me.Controls.Add(Me.lbl_ferestande_id)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.lbl_moshakhasat_id)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.lbl_id)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximumSize = New System.Drawing.Size(700, 444)
        Me.MinimumSize = New System.Drawing.Size(700, 444)
        Me.Name = "payam_view"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "مشاهده پیام"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lbl_id As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents lbl_moshakhasat_id As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ferestande_id As System.Windows.Forms.Label
    Friend WithEvents lbl_ferestande As System.Windows.Forms.Label
    Friend WithEvents lbl_mozoo As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
End Class
