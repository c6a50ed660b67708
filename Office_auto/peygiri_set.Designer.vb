<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class peygiri_set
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_name_moshakhasat = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_peygir_shavande_name = New System.Windows.Forms.Label()
        Me.lbl_peygir_shavande_id = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PersianDateTimePicker1 = New FreeControls.PersianDateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(420, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "موضوع نامه:"
        '
        'lbl_name_moshakhasat
        '
        Me.lbl_name_moshakhasat.Font = New System.Drawing.Font("IRANSans", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_name_moshakhasat.Location = New System.Drawing.Point(12, 10)
        Me.lbl_name_moshakhasat.Name = "lbl_name_moshakhasat"
        Me.lbl_name_moshakhasat.Size = New System.Drawing.Size(400, 22)
        Me.lbl_name_moshakhasat.TabIndex = 1
        Me.lbl_name_moshakhasat.Text = "---"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(420, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 18)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "پیگیری شونده:"
        '
        'lbl_peygir_shavande_name
        '
        Me.lbl_peygir_shavande_name.Font = New System.Drawing.Font("IRANSans", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_peygir_shavande_name.Location = New System.Drawing.Point(150, 44)
        Me.lbl_peygir_shavande_name.Name = "lbl_peygir_shavande_name"
        Me.lbl_peygir_shavande_name.Size = New System.Drawing.Size(262, 22)
        Me.lbl_peygir_shavande_name.TabIndex = 3
        Me.lbl_peygir_shavande_name.Text = "---"
        '
        'lbl_peygir_shavande_id
        '
        Me.lbl_peygir_shavande_id.AutoSize = True
        Me.lbl_peygir_shavande_id.ForeColor = System.Drawing.Color.Silver
        Me.lbl_peygir_shavande_id.Location = New System.Drawing.Point(12, 80)
        Me.lbl_peygir_shavande_id.Name = "lbl_peygir_shavande_id"
        Me.lbl_peygir_shavande_id.Size = New System.Drawing.Size(28, 18)
        Me.lbl_peygir_shavande_id.TabIndex = 4
        Me.lbl_peygir_shavande_id.Text = "000"
        '
        'Button1
        '
        Me.Button1.BackgroundImage = Global.Office_auto.My.Resources.Resources.btn_1
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(12, 40)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(130, 31)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "انتخاب پیگیری شونده"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(420, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 18)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "مهلت پیگیری:"
        '
        'PersianDateTimePicker1
        '
        Me.PersianDateTimePicker1.BackColor = System.Drawing.Color.White
        Me.PersianDateTimePicker1.Font = New System.Drawing.Font("IRANSans", 9.0!)
        Me.PersianDateTimePicker1.Location = New System.Drawing.Point(261, 77)
        Me.PersianDateTimePicker1.Name = "PersianDateTimePicker1"
        Me.PersianDateTimePicker1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PersianDateTimePicker1.ShowTime = False
        Me.PersianDateTimePicker1.Size = New System.Drawing.Size(151, 25)
        Me.PersianDateTimePicker1.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(420, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 18)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "توضیحات پیگیری:"
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Font = New System.Drawing.Font("IRANSans", 9.0!)
        Me.RichTextBox1.Location = New System.Drawing.Point(12, 112)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(400, 150)
        Me.RichTextBox1.TabIndex = 9
        Me.RichTextBox1.Text = ""
        '
        'Button2
        '
        Me.Button2.BackgroundImage = Global.Office_auto.My.Resources.Resources.btn_1
        Me.Button2.Enabled = False
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(12, 270)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(130, 31)
        Me.Button2.TabIndex = 10
        Me.Button2.Text = "ثبت پیگیری"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'peygiri_set
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(524, 312)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.PersianDateTimePicker1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lbl_peygir_shavande_id)
        Me.Controls.Add(Me.lbl_peygir_shavande_name)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl_name_moshakhasat)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("IRANSans", 8.0!)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "peygiri_set"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ارسال بصورت پیگیری"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_name_moshakhasat As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_peygir_shavande_name As System.Windows.Forms.Label
    Friend WithEvents lbl_peygir_shavande_id As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PersianDateTimePicker1 As FreeControls.PersianDateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
