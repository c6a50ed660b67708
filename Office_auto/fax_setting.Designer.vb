<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fax_setting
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_sh_fax_sherkat = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_phone = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_phone2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_kaver = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_noe = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_ip_fax_server = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_address = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackgroundImage = Global.Office_auto.My.Resources.Resources.btn_1
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(17, 246)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(87, 31)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "ثبت"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(451, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 18)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "شماره فکس شرکت:"
        '
        'txt_sh_fax_sherkat
        '
        Me.txt_sh_fax_sherkat.Font = New System.Drawing.Font("IRANSans", 9.0!)
        Me.txt_sh_fax_sherkat.Location = New System.Drawing.Point(118, 15)
        Me.txt_sh_fax_sherkat.Name = "txt_sh_fax_sherkat"
        Me.txt_sh_fax_sherkat.Size = New System.Drawing.Size(327, 27)
        Me.txt_sh_fax_sherkat.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(451, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 18)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "تلفن:"
        '
        'txt_phone
        '
        Me.txt_phone.Font = New System.Drawing.Font("IRANSans", 9.0!)
        Me.txt_phone.Location = New System.Drawing.Point(118, 48)
        Me.txt_phone.Name = "txt_phone"
        Me.txt_phone.Size = New System.Drawing.Size(327, 27)
        Me.txt_phone.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(451, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 18)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "تلفن دوم:"
        '
        'txt_phone2
        '
        Me.txt_phone2.Font = New System.Drawing.Font("IRANSans", 9.0!)
        Me.txt_phone2.Location = New System.Drawing.Point(118, 81)
        Me.txt_phone2.Name = "txt_phone2"
        Me.txt_phone2.Size = New System.Drawing.Size(327, 27)
        Me.txt_phone2.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(451, 117)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 18)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "صفحه روی جلد:"
        '
        'txt_kaver
        '
        Me.txt_kaver.Font = New System.Drawing.Font("IRANSans", 9.0!)
        Me.txt_kaver.Location = New System.Drawing.Point(118, 114)
        Me.txt_kaver.Name = "txt_kaver"
        Me.txt_kaver.Size = New System.Drawing.Size(327, 27)
        Me.txt_kaver.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(451, 150)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 18)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "نوع:"
        '
        'txt_noe
        '
        Me.txt_noe.Font = New System.Drawing.Font("IRANSans", 9.0!)
        Me.txt_noe.Location = New System.Drawing.Point(118, 147)
        Me.txt_noe.Name = "txt_noe"
        Me.txt_noe.Size = New System.Drawing.Size(327, 27)
        Me.txt_noe.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(451, 183)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 18)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "سرور فکس:"
        '
        'txt_ip_fax_server
        '
        Me.txt_ip_fax_server.Font = New System.Drawing.Font("IRANSans", 9.0!)
        Me.txt_ip_fax_server.Location = New System.Drawing.Point(118, 180)
        Me.txt_ip_fax_server.Name = "txt_ip_fax_server"
        Me.txt_ip_fax_server.Size = New System.Drawing.Size(327, 27)
        Me.txt_ip_fax_server.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(451, 216)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 18)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "آدرس:"
        '
        'txt_address
        '
        Me.txt_address.Font = New System.Drawing.Font("IRANSans", 9.0!)
        Me.txt_address.Location = New System.Drawing.Point(118, 213)
        Me.txt_address.Name = "txt_address"
        Me.txt_address.Size = New System.Drawing.Size(327, 27)
        Me.txt_address.TabIndex = 7
        '
        'fax_setting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(564, 289)
        Me.Controls.Add(Me.txt_sh_fax_sherkat)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_phone)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_phone2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_kaver)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt_noe)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txt_ip_fax_server)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txt_address)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Button1)
        Me.Font = New System.Drawing.Font("IRANSans", 8.0!)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "fax_setting"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تنظیمات فکس"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_sh_fax_sherkat As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_phone As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_phone2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_kaver As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_noe As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_ip_fax_server As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_address As System.Windows.Forms.TextBox
End Class
