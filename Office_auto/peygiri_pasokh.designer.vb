<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class peygiri_pasokh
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.RichTextBox_pasokh = New System.Windows.Forms.RichTextBox()
        Me.btn_sabt = New System.Windows.Forms.Button()
        Me.btn_peyvast = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.lbl_id = New System.Windows.Forms.Label()
        Me.lbl_peygiri_konande = New System.Windows.Forms.Label()
        Me.lbl_date_peygiri = New System.Windows.Forms.Label()
        Me.lbl_mohlat = New System.Windows.Forms.Label()
        Me.lbl_mozoo = New System.Windows.Forms.Label()
        Me.RichTextBox_matn = New System.Windows.Forms.RichTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(676, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "پیگیری کننده:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(331, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "تاریخ پیگیری:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(132, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 18)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "مهلت پاسخ:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(706, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 18)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "موضوع:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(6, 48)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(184, 30)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "مشاهده پیوست های پیگیری"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(694, 251)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 18)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "متن پاسخ:"
        '
        'RichTextBox_pasokh
        '
        Me.RichTextBox_pasokh.Location = New System.Drawing.Point(6, 272)
        Me.RichTextBox_pasokh.MaxLength = 550
        Me.RichTextBox_pasokh.Name = "RichTextBox_pasokh"
        Me.RichTextBox_pasokh.Size = New System.Drawing.Size(747, 166)
        Me.RichTextBox_pasokh.TabIndex = 6
        Me.RichTextBox_pasokh.Text = ""
        '
        'btn_sabt
        '
        Me.btn_sabt.Location = New System.Drawing.Point(653, 444)
        Me.btn_sabt.Name = "btn_sabt"
        Me.btn_sabt.Size = New System.Drawing.Size(95, 29)
        Me.btn_sabt.TabIndex = 7
        Me.btn_sabt.Text = "ثبت"
        Me.btn_sabt.UseVisualStyleBackColor = True
        '
        'btn_peyvast
        '
        Me.btn_peyvast.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_peyvast.Enabled = False
        Me.btn_peyvast.Location = New System.Drawing.Point(537, 444)
        Me.btn_peyvast.Name = "btn_peyvast"
        Me.btn_peyvast.Size = New System.Drawing.Size(110, 29)
        Me.btn_peyvast.TabIndex = 22
        Me.btn_peyvast.Text = "افزودن پیوست"
        Me.btn_peyvast.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'lbl_id
        '
        Me.lbl_id.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.lbl_id.Location = New System.Drawing.Point(7, 30)
        Me.lbl_id.Name = "lbl_id"
        Me.lbl_id.Size = New System.Drawing.Size(33, 17)
        Me.lbl_id.TabIndex = 23
        Me.lbl_id.Text = "000"
        '
        'lbl_peygiri_konande
        '
        Me.lbl_peygiri_konande.Location = New System.Drawing.Point(431, 6)
        Me.lbl_peygiri_konande.Name = "lbl_peygiri_konande"
        Me.lbl_peygiri_konande.Size = New System.Drawing.Size(241, 25)
        Me.lbl_peygiri_konande.TabIndex = 24
        '
        'lbl_date_peygiri
        '
        Me.lbl_date_peygiri.Location = New System.Drawing.Point(214, 6)
        Me.lbl_date_peygiri.Name = "lbl_date_peygiri"
        Me.lbl_date_peygiri.Size = New System.Drawing.Size(116, 25)
        Me.lbl_date_peygiri.TabIndex = 25
        '
        'lbl_mohlat
        '
        Me.lbl_mohlat.Location = New System.Drawing.Point(6, 6)
        Me.lbl_mohlat.Name = "lbl_mohlat"
        Me.lbl_mohlat.Size = New System.Drawing.Size(116, 25)
        Me.lbl_mohlat.TabIndex = 26
        '
        'lbl_mozoo
        '
        Me.lbl_mozoo.Location = New System.Drawing.Point(47, 31)
        Me.lbl_mozoo.Name = "lbl_mozoo"
        Me.lbl_mozoo.Size = New System.Drawing.Size(642, 17)
        Me.lbl_mozoo.TabIndex = 27
        '
        'RichTextBox_matn
        '
        Me.RichTextBox_matn.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.RichTextBox_matn.Location = New System.Drawing.Point(6, 84)
        Me.RichTextBox_matn.MaxLength = 550
        Me.RichTextBox_matn.Name = "RichTextBox_matn"
        Me.RichTextBox_matn.ReadOnly = True
        Me.RichTextBox_matn.Size = New System.Drawing.Size(747, 169)
        Me.RichTextBox_matn.TabIndex = 28
        Me.RichTextBox_matn.Text = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(682, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 18)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "متن پیگیری:"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(196, 48)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(96, 30)
        Me.Button4.TabIndex = 30
        Me.Button4.Text = "مشاهده نامه"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = New System.Drawing.Point(298, 49)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(70, 29)
        Me.Button2.TabIndex = 31
        Me.Button2.Text = "چاپ متن"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'peygiri_pasokh
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(758, 481)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.RichTextBox_matn)
        Me.Controls.Add(Me.lbl_mozoo)
        Me.Controls.Add(Me.lbl_mohlat)
        Me.Controls.Add(Me.lbl_date_peygiri)
        Me.Controls.Add(Me.lbl_peygiri_konande)
        Me.Controls.Add(Me.lbl_id)
        Me.Controls.Add(Me.btn_peyvast)
        Me.Controls.Add(Me.btn_sabt)
        Me.Controls.Add(Me.RichTextBox_pasokh)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximumSize = New System.Drawing.Size(774, 520)
        Me.MinimumSize = New System.Drawing.Size(774, 520)
        Me.Name = "peygiri_pasokh"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "پاسخ پیگیری"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents RichTextBox_pasokh As System.Windows.Forms.RichTextBox
    Friend WithEvents btn_sabt As System.Windows.Forms.Button
    Friend WithEvents btn_peyvast As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lbl_id As System.Windows.Forms.Label
    Friend WithEvents lbl_peygiri_konande As System.Windows.Forms.Label
    Friend WithEvents lbl_date_peygiri As System.Windows.Forms.Label
    Friend WithEvents lbl_mohlat As System.Windows.Forms.Label
    Friend WithEvents lbl_mozoo As System.Windows.Forms.Label
    Friend WithEvents RichTextBox_matn As System.Windows.Forms.RichTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
