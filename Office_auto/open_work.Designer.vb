<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class open_work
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
        Me.lbl_name_name = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_shomare_dabirkhane = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl_tarikh_dabirkhane = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbl_ferestande = New System.Windows.Forms.Label()
        Me.lbl_ferestande_onvan = New System.Windows.Forms.Label()
        Me.lbl_id = New System.Windows.Forms.Label()
        Me.lbl_moshakhasat_id = New System.Windows.Forms.Label()
        Me.lbl_vaziyat = New System.Windows.Forms.Label()
        Me.btn_view = New System.Windows.Forms.Button()
        Me.btn_peyvast = New System.Windows.Forms.Button()
        Me.btn_erja = New System.Windows.Forms.Button()
        Me.btn_link = New System.Windows.Forms.Button()
        Me.btn_baygani = New System.Windows.Forms.Button()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.btn_edit = New System.Windows.Forms.Button()
        Me.btn_peygiri = New System.Windows.Forms.Button()
        Me.btn_eghdamat = New System.Windows.Forms.Button()
        Me.btn_erjaat = New System.Windows.Forms.Button()
        Me.btn_mortabet = New System.Windows.Forms.Button()
        Me.btn_email = New System.Windows.Forms.Button()
        Me.btn_fax = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(630, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "موضوع:"
        '
        'lbl_name_name
        '
        Me.lbl_name_name.Location = New System.Drawing.Point(12, 9)
        Me.lbl_name_name.Name = "lbl_name_name"
        Me.lbl_name_name.Size = New System.Drawing.Size(612, 18)
        Me.lbl_name_name.TabIndex = 1
        Me.lbl_name_name.Text = "0"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(595, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 18)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "شماره دبیرخانه:"
        '
        'lbl_shomare_dabirkhane
        '
        Me.lbl_shomare_dabirkhane.Location = New System.Drawing.Point(440, 36)
        Me.lbl_shomare_dabirkhane.Name = "lbl_shomare_dabirkhane"
        Me.lbl_shomare_dabirkhane.Size = New System.Drawing.Size(150, 18)
        Me.lbl_shomare_dabirkhane.TabIndex = 3
        Me.lbl_shomare_dabirkhane.Text = "0"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(350, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 18)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "تاریخ دبیرخانه:"
        '
        'lbl_tarikh_dabirkhane
        '
        Me.lbl_tarikh_dabirkhane.Location = New System.Drawing.Point(200, 36)
        Me.lbl_tarikh_dabirkhane.Name = "lbl_tarikh_dabirkhane"
        Me.lbl_tarikh_dabirkhane.Size = New System.Drawing.Size(145, 18)
        Me.lbl_tarikh_dabirkhane.TabIndex = 5
        Me.lbl_tarikh_dabirkhane.Text = "0"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(630, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 18)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "فرستنده:"
        '
        'lbl_ferestande
        '
        Me.lbl_ferestande.Location = New System.Drawing.Point(340, 63)
        Me.lbl_ferestande.Name = "lbl_ferestande"
        Me.lbl_ferestande.Size = New System.Drawing.Size(285, 18)
        Me.lbl_ferestande.TabIndex = 7
        Me.lbl_ferestande.Text = "0"
        '
        'lbl_ferestande_onvan
        '
        Me.lbl_ferestande_onvan.Location = New System.Drawing.Point(12, 63)
        Me.lbl_ferestande_onvan.Name = "lbl_ferestande_onvan"
        Me.lbl_ferestande_onvan.Size = New System.Drawing.Size(320, 18)
        Me.lbl_ferestande_onvan.TabIndex = 8
        Me.lbl_ferestande_onvan.Text = "0"
        '
        'lbl_id
        '
        Me.lbl_id.ForeColor = System.Drawing.Color.White
        Me.lbl_id.Location = New System.Drawing.Point(12, 90)
        Me.lbl_id.Name = "lbl_id"
        Me.lbl_id.Size = New System.Drawing.Size(40, 18)
        Me.lbl_id.TabIndex = 9
        Me.lbl_id.Text = "000"
        '
        'lbl_moshakhasat_id
        '
        Me.lbl_moshakhasat_id.ForeColor = System.Drawing.Color.White
        Me.lbl_moshakhasat_id.Location = New System.Drawing.Point(60, 90)
        Me.lbl_moshakhasat_id.Name = "lbl_moshakhasat_id"
        Me.lbl_moshakhasat_id.Size = New System.Drawing.Size(40, 18)
        Me.lbl_moshakhasat_id.TabIndex = 10
        Me.lbl_moshakhasat_id.Text = "000"
        '
        'lbl_vaziyat
        '
        Me.lbl_vaziyat.ForeColor = System.Drawing.Color.White
        Me.lbl_vaziyat.Location = New System.Drawing.Point(108, 90)
        Me.lbl_vaziyat.Name = "lbl_vaziyat"
        Me.lbl_vaziyat.Size = New System.Drawing.Size(40, 18)
        Me.lbl_vaziyat.TabIndex = 11
        Me.lbl_vaziyat.Text = "00"
        '
        'btn_view
        '
        Me.btn_view.Enabled = False
        Me.btn_view.Location = New System.Drawing.Point(587, 115)
        Me.btn_view.Name = "btn_view"
        Me.btn_view.Size = New System.Drawing.Size(93, 30)
        Me.btn_view.TabIndex = 12
        Me.btn_view.Text = "مشاهده نامه"
        Me.btn_view.UseVisualStyleBackColor = True
        '
        'btn_peyvast
        '
        Me.btn_peyvast.Enabled = False
        Me.btn_peyvast.Location = New System.Drawing.Point(490, 115)
        Me.btn_peyvast.Name = "btn_peyvast"
        Me.btn_peyvast.Size = New System.Drawing.Size(93, 30)
        Me.btn_peyvast.TabIndex = 13
        Me.btn_peyvast.Text = "پیوست ها"
        Me.btn_peyvast.UseVisualStyleBackColor = True
        '
        'btn_erja
        '
        Me.btn_erja.Enabled = False
        Me.btn_erja.Location = New System.Drawing.Point(393, 115)
        Me.btn_erja.Name = "btn_erja"
        Me.btn_erja.Size = New System.Drawing.Size(93, 30)
        Me.btn_erja.TabIndex = 14
        Me.btn_erja.Text = "ارجاع نامه"
        Me.btn_erja.UseVisualStyleBackColor = True
        '
        'btn_link
        '
        Me.btn_link.Enabled = False
        Me.btn_link.Location = New System.Drawing.Point(296, 115)
        Me.btn_link.Name = "btn_link"
        Me.btn_link.Size = New System.Drawing.Size(93, 30)
        Me.btn_link.TabIndex = 15
        Me.btn_link.Text = "برچسب گذاری"
        Me.btn_link.UseVisualStyleBackColor = True
        '
        'btn_baygani
        '
        Me.btn_baygani.Enabled = False
        Me.btn_baygani.Location = New System.Drawing.Point(199, 115)
        Me.btn_baygani.Name = "btn_baygani"
        Me.btn_baygani.Size = New System.Drawing.Size(93, 30)
        Me.btn_baygani.TabIndex = 16
        Me.btn_baygani.Text = "بایگانی نامه"
        Me.btn_baygani.UseVisualStyleBackColor = True
        '
        'btn_save
        '
        Me.btn_save.Enabled = False
        Me.btn_save.Location = New System.Drawing.Point(102, 115)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(93, 30)
        Me.btn_save.TabIndex = 17
        Me.btn_save.Text = "ذخیره در فایل"
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'btn_edit
        '
        Me.btn_edit.Enabled = False
        Me.btn_edit.Location = New System.Drawing.Point(5, 115)
        Me.btn_edit.Name = "btn_edit"
        Me.btn_edit.Size = New System.Drawing.Size(93, 30)
        Me.btn_edit.TabIndex = 18
        Me.btn_edit.Text = "ویرایش نامه"
        Me.btn_edit.UseVisualStyleBackColor = True
        '
        'btn_peygiri
        '
        Me.btn_peygiri.Location = New System.Drawing.Point(587, 150)
        Me.btn_peygiri.Name = "btn_peygiri"
        Me.btn_peygiri.Size = New System.Drawing.Size(93, 30)
        Me.btn_peygiri.TabIndex = 19
        Me.btn_peygiri.Text = "پیگیری نامه"
        Me.btn_peygiri.UseVisualStyleBackColor = True
        '
        'btn_eghdamat
        '
        Me.btn_eghdamat.Location = New System.Drawing.Point(490, 150)
        Me.btn_eghdamat.Name = "btn_eghdamat"
        Me.btn_eghdamat.Size = New System.Drawing.Size(93, 30)
        Me.btn_eghdamat.TabIndex = 20
        Me.btn_eghdamat.Text = "اقدامات"
        Me.btn_eghdamat.UseVisualStyleBackColor = True
        '
        'btn_erjaat
        '
        Me.btn_erjaat.Location = New System.Drawing.Point(393, 150)
        Me.btn_erjaat.Name = "btn_erjaat"
        Me.btn_erjaat.Size = New System.Drawing.Size(93, 30)
        Me.btn_erjaat.TabIndex = 21
        Me.btn_erjaat.Text = "گردش کار"
        Me.btn_erjaat.UseVisualStyleBackColor = True
        '
        'btn_mortabet
        '
        Me.btn_mortabet.Location = New System.Drawing.Point(296, 150)
        Me.btn_mortabet.Name = "btn_mortabet"
        Me.btn_mortabet.Size = New System.Drawing.Size(93, 30)
        Me.btn_mortabet.TabIndex = 22
        Me.btn_mortabet.Text = "نامه های مرتبط"
        Me.btn_mortabet.UseVisualStyleBackColor = True
        '
        'btn_email
        '
        Me.btn_email.Location = New System.Drawing.Point(199, 150)
        Me.btn_email.Name = "btn_email"
        Me.btn_email.Size = New System.Drawing.Size(93, 30)
        Me.btn_email.TabIndex = 23
        Me.btn_email.Text = "ارسال ایمیل"
        Me.btn_email.UseVisualStyleBackColor = True
        '
        'btn_fax
        '
        Me.btn_fax.Location = New System.Drawing.Point(102, 150)
        Me.btn_fax.Name = "btn_fax"
        Me.btn_fax.Size = New System.Drawing.Size(93, 30)
        Me.btn_fax.TabIndex = 24
        Me.btn_fax.Text = "ارسال فکس"
        Me.btn_fax.UseVisualStyleBackColor = True
        '
        'open_work
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(684, 190)
        Me.Controls.Add(Me.btn_fax)
        Me.Controls.Add(Me.btn_email)
        Me.Controls.Add(Me.btn_mortabet)
        Me.Controls.Add(Me.btn_erjaat)
        Me.Controls.Add(Me.btn_eghdamat)
        Me.Controls.Add(Me.btn_peygiri)
        Me.Controls.Add(Me.btn_edit)
        Me.Controls.Add(Me.btn_save)
        Me.Controls.Add(Me.btn_baygani)
        Me.Controls.Add(Me.btn_link)
        Me.Controls.Add(Me.btn_erja)
        Me.Controls.Add(Me.btn_peyvast)
        Me.Controls.Add(Me.btn_view)
        Me.Controls.Add(Me.lbl_vaziyat)
        Me.Controls.Add(Me.lbl_moshakhasat_id)
        Me.Controls.Add(Me.lbl_id)
        Me.Controls.Add(Me.lbl_ferestande_onvan)
        Me.Controls.Add(Me.lbl_ferestande)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lbl_tarikh_dabirkhane)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl_shomare_dabirkhane)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl_name_name)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.Name = "open_work"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "مشاهده نامه"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_name_name As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_shomare_dabirkhane As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl_tarikh_dabirkhane As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ferestande As System.Windows.Forms.Label
    Friend WithEvents lbl_ferestande_onvan As System.Windows.Forms.Label
    Friend WithEvents lbl_id As System.Windows.Forms.Label
    Friend WithEvents lbl_moshakhasat_id As System.Windows.Forms.Label
    Friend WithEvents lbl_vaziyat As System.Windows.Forms.Label
    Friend WithEvents btn_view As System.Windows.Forms.Button
    Friend WithEvents btn_peyvast As System.Windows.Forms.Button
    Friend WithEvents btn_erja As System.Windows.Forms.Button
    Friend WithEvents btn_link As System.Windows.Forms.Button
    Friend WithEvents btn_baygani As System.Windows.Forms.Button
    Friend WithEvents btn_save As System.Windows.Forms.Button
    Friend WithEvents btn_edit As System.Windows.Forms.Button
    Friend WithEvents btn_peygiri As System.Windows.Forms.Button
    Friend WithEvents btn_eghdamat As System.Windows.Forms.Button
    Friend WithEvents btn_erjaat As System.Windows.Forms.Button
    Friend WithEvents btn_mortabet As System.Windows.Forms.Button
    Friend WithEvents btn_email As System.Windows.Forms.Button
    Friend WithEvents btn_fax As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
