<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class name_varede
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(name_varede))
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbl_girande_id = New System.Windows.Forms.Label()
        Me.lbl_girande_name = New System.Windows.Forms.Label()
        Me.btn_girande = New System.Windows.Forms.Button()
        Me.btn_tasvir = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.btn_sabt = New System.Windows.Forms.Button()
        Me.btn_erja = New System.Windows.Forms.Button()
        Me.txt_mozoo = New System.Windows.Forms.TextBox()
        Me.txt_sh_name = New System.Windows.Forms.TextBox()
        Me.txt_ferestande = New System.Windows.Forms.TextBox()
        Me.txt_ferestande_onvan = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lbl_sh_sabt = New System.Windows.Forms.Label()
        Me.lbl_girande_onvan = New System.Windows.Forms.Label()
        Me.lbl_moshakhasat_id = New System.Windows.Forms.Label()
        Me.btn_exit = New System.Windows.Forms.Button()
        Me.lbl_peyvast_id = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingSource2 = New System.Windows.Forms.BindingSource(Me.components)
        Me.btn_add_file = New System.Windows.Forms.Button()
        Me.lbl_del = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.txt_date = New System.Windows.Forms.MaskedTextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PersianDateTimePicker1 = New FreeControls.PersianDateTimePicker()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(817, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "موضوع:"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(817, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "شماره نامه:"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(817, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 18)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "تاریخ نامه:"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(817, 124)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 18)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "فرستنده:"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(817, 153)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 18)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "عنوان فرستنده:"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(820, 462)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 18)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "گیرندگان:"
        '
        'lbl_girande_id
        '
        Me.lbl_girande_id.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_girande_id.Location = New System.Drawing.Point(749, 180)
        Me.lbl_girande_id.Name = "lbl_girande_id"
        Me.lbl_girande_id.Size = New System.Drawing.Size(34, 21)
        Me.lbl_girande_id.TabIndex = 16
        Me.lbl_girande_id.Text = "000"
        '
        'lbl_girande_name
        '
        Me.lbl_girande_name.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_girande_name.Location = New System.Drawing.Point(520, 179)
        Me.lbl_girande_name.Name = "lbl_girande_name"
        Me.lbl_girande_name.Size = New System.Drawing.Size(223, 24)
        Me.lbl_girande_name.TabIndex = 15
        Me.lbl_girande_name.Text = "---"
        '
        'btn_girande
        '
        Me.btn_girande.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_girande.BackgroundImage = CType(resources.GetObject("btn_girande.BackgroundImage"), System.Drawing.Image)
        Me.btn_girande.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_girande.Location = New System.Drawing.Point(793, 458)
        Me.btn_girande.Name = "btn_girande"
        Me.btn_girande.Size = New System.Drawing.Size(25, 25)
        Me.btn_girande.TabIndex = 27
        Me.btn_girande.UseVisualStyleBackColor = True
        '
        'btn_tasvir
        '
        Me.btn_tasvir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_tasvir.Enabled = False
        Me.btn_tasvir.Location = New System.Drawing.Point(788, 258)
        Me.btn_tasvir.Name = "btn_tasvir"
        Me.btn_tasvir.Size = New System.Drawing.Size(120, 32)
        Me.btn_tasvir.TabIndex = 29
        Me.btn_tasvir.Text = "اسکن تصویر نامه"
        Me.btn_tasvir.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(217, Byte), Integer))
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridView1.GridColor = System.Drawing.Color.SteelBlue
        Me.DataGridView1.Location = New System.Drawing.Point(6, 301)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowTemplate.Height = 30
        Me.DataGridView1.Size = New System.Drawing.Size(902, 151)
        Me.DataGridView1.TabIndex = 18
        '
        'btn_sabt
        '
        Me.btn_sabt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_sabt.BackgroundImage = Global.Office_auto.My.Resources.Resources.btn_2
        Me.btn_sabt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_sabt.Location = New System.Drawing.Point(612, 208)
        Me.btn_sabt.Name = "btn_sabt"
        Me.btn_sabt.Size = New System.Drawing.Size(199, 36)
        Me.btn_sabt.TabIndex = 28
        Me.btn_sabt.Text = "ثبت اولیه ودریافت شماره ثبت"
        Me.btn_sabt.UseVisualStyleBackColor = True
        '
        'btn_erja
        '
        Me.btn_erja.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_erja.BackgroundImage = Global.Office_auto.My.Resources.Resources.btn_1
        Me.btn_erja.Enabled = False
        Me.btn_erja.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_erja.Location = New System.Drawing.Point(7, 542)
        Me.btn_erja.Name = "btn_erja"
        Me.btn_erja.Size = New System.Drawing.Size(205, 39)
        Me.btn_erja.TabIndex = 30
        Me.btn_erja.Text = "ثبت نهایی و ارجاع به گیرندگان"
        Me.btn_erja.UseVisualStyleBackColor = True
        '
        'txt_mozoo
        '
        Me.txt_mozoo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_mozoo.Location = New System.Drawing.Point(361, 32)
        Me.txt_mozoo.MaxLength = 200
        Me.txt_mozoo.Name = "txt_mozoo"
        Me.txt_mozoo.Size = New System.Drawing.Size(450, 25)
        Me.txt_mozoo.TabIndex = 21
        '
        'txt_sh_name
        '
        Me.txt_sh_name.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_sh_name.Location = New System.Drawing.Point(361, 61)
        Me.txt_sh_name.MaxLength = 20
        Me.txt_sh_name.Name = "txt_sh_name"
        Me.txt_sh_name.Size = New System.Drawing.Size(450, 25)
        Me.txt_sh_name.TabIndex = 23
        '
        'txt_ferestande
        '
        Me.txt_ferestande.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_ferestande.Location = New System.Drawing.Point(361, 121)
        Me.txt_ferestande.MaxLength = 200
        Me.txt_ferestande.Name = "txt_ferestande"
        Me.txt_ferestande.Size = New System.Drawing.Size(425, 25)
        Me.txt_ferestande.TabIndex = 25
        '
        'txt_ferestande_onvan
        '
        Me.txt_ferestande_onvan.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_ferestande_onvan.Location = New System.Drawing.Point(361, 150)
        Me.txt_ferestande_onvan.MaxLength = 200
        Me.txt_ferestande_onvan.Name = "txt_ferestande_onvan"
        Me.txt_ferestande_onvan.Size = New System.Drawing.Size(450, 25)
        Me.txt_ferestande_onvan.TabIndex = 26
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("IRANSans", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(476, 216)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(133, 19)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "شماره ثبت در دبیرخانه:"
        '
        'lbl_sh_sabt
        '
        Me.lbl_sh_sabt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_sh_sabt.AutoSize = True
        Me.lbl_sh_sabt.Font = New System.Drawing.Font("IRANSans", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_sh_sabt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_sh_sabt.Location = New System.Drawing.Point(432, 216)
        Me.lbl_sh_sabt.Name = "lbl_sh_sabt"
        Me.lbl_sh_sabt.Size = New System.Drawing.Size(44, 19)
        Me.lbl_sh_sabt.TabIndex = 28
        Me.lbl_sh_sabt.Text = "00000"
        '
        'lbl_girande_onvan
        '
        Me.lbl_girande_onvan.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_girande_onvan.Location = New System.Drawing.Point(18, 179)
        Me.lbl_girande_onvan.Name = "lbl_girande_onvan"
        Me.lbl_girande_onvan.Size = New System.Drawing.Size(496, 24)
        Me.lbl_girande_onvan.TabIndex = 29
        Me.lbl_girande_onvan.Text = "---"
        '
        'lbl_moshakhasat_id
        '
        Me.lbl_moshakhasat_id.AutoSize = True
        Me.lbl_moshakhasat_id.ForeColor = System.Drawing.Color.White
        Me.lbl_moshakhasat_id.Location = New System.Drawing.Point(-45, 213)
        Me.lbl_moshakhasat_id.Name = "lbl_moshakhasat_id"
        Me.lbl_moshakhasat_id.Size = New System.Drawing.Size(38, 18)
        Me.lbl_moshakhasat_id.TabIndex = 30
        Me.lbl_moshakhasat_id.Text = "00000"
        '
        'btn_exit
        '
        Me.btn_exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.btn_exit.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn_exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_exit.Font = New System.Drawing.Font("IRANSans", 9.0!)
        Me.btn_exit.ForeColor = System.Drawing.Color.White
        Me.btn_exit.Location = New System.Drawing.Point(867, 1)
        Me.btn_exit.Name = "btn_exit"
        Me.btn_exit.Size = New System.Drawing.Size(45, 25)
        Me.btn_exit.TabIndex = 31
        Me.btn_exit.TabStop = False
        Me.btn_exit.Text = "X"
        Me.btn_exit.UseVisualStyleBackColor = False
        '
        'lbl_peyvast_id
        '
        Me.lbl_peyvast_id.AutoSize = True
        Me.lbl_peyvast_id.ForeColor = System.Drawing.Color.White
        Me.lbl_peyvast_id.Location = New System.Drawing.Point(-50, 201)
        Me.lbl_peyvast_id.Name = "lbl_peyvast_id"
        Me.lbl_peyvast_id.Size = New System.Drawing.Size(38, 18)
        Me.lbl_peyvast_id.TabIndex = 32
        Me.lbl_peyvast_id.Text = "00000"
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Location = New System.Drawing.Point(6, 261)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 29)
        Me.Button2.TabIndex = 33
        Me.Button2.Text = "حذف پیوست"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.Office_auto.My.Resources.Resources.mail_14_icon
        Me.PictureBox1.Location = New System.Drawing.Point(11, 39)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(115, 119)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 34
        Me.PictureBox1.TabStop = False
        '
        'btn_add_file
        '
        Me.btn_add_file.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_add_file.Enabled = False
        Me.btn_add_file.Location = New System.Drawing.Point(675, 258)
        Me.btn_add_file.Name = "btn_add_file"
        Me.btn_add_file.Size = New System.Drawing.Size(109, 32)
        Me.btn_add_file.TabIndex = 35
        Me.btn_add_file.Text = "افزودن فایل نامه"
        Me.btn_add_file.UseVisualStyleBackColor = True
        '
        'lbl_del
        '
        Me.lbl_del.AutoSize = True
        Me.lbl_del.Location = New System.Drawing.Point(-44, 210)
        Me.lbl_del.Name = "lbl_del"
        Me.lbl_del.Size = New System.Drawing.Size(14, 18)
        Me.lbl_del.TabIndex = 36
        Me.lbl_del.Text = "0"
        Me.lbl_del.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(676, 291)
        Me.ProgressBar1.MarqueeAnimationSpeed = 90
        Me.ProgressBar1.Maximum = 90
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(107, 9)
        Me.ProgressBar1.TabIndex = 37
        '
        'txt_date
        '
        Me.txt_date.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_date.Location = New System.Drawing.Point(361, 90)
        Me.txt_date.Mask = "0000/00/00"
        Me.txt_date.Name = "txt_date"
        Me.txt_date.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_date.Size = New System.Drawing.Size(100, 25)
        Me.txt_date.TabIndex = 24
        Me.txt_date.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_date.Visible = False
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackgroundImage = Global.Office_auto.My.Resources.Resources.FIND
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button1.Location = New System.Drawing.Point(787, 121)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(25, 25)
        Me.Button1.TabIndex = 27
        Me.Button1.UseVisualStyleBackColor = True
        '
        'DataGridView2
        '
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DataGridView2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridView2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView2.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column3, Me.Column1, Me.Column2, Me.Column4})
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(217, Byte), Integer))
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridView2.GridColor = System.Drawing.Color.SteelBlue
        Me.DataGridView2.Location = New System.Drawing.Point(7, 482)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.Size = New System.Drawing.Size(901, 57)
        Me.DataGridView2.TabIndex = 40
        '
        'Column3
        '
        Me.Column3.FillWeight = 34.06033!
        Me.Column3.HeaderText = "کد کاربر"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Visible = False
        '
        'Column1
        '
        Me.Column1.FillWeight = 50.0!
        Me.Column1.HeaderText = "نام"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.FillWeight = 50.0!
        Me.Column2.HeaderText = "نام خانوادگی"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column4
        '
        Me.Column4.FillWeight = 170.0!
        Me.Column4.HeaderText = "سمت"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("IRANSans", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(0, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(913, 27)
        Me.Label8.TabIndex = 41
        Me.Label8.Text = "ثبت نامه های وارده"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PersianDateTimePicker1
        '
        Me.PersianDateTimePicker1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PersianDateTimePicker1.BackColor = System.Drawing.Color.White
        Me.PersianDateTimePicker1.Font = New System.Drawing.Font("IRANSans", 10.0!)
        Me.PersianDateTimePicker1.Location = New System.Drawing.Point(612, 90)
        Me.PersianDateTimePicker1.Name = "PersianDateTimePicker1"
        Me.PersianDateTimePicker1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PersianDateTimePicker1.ShowTime = False
        Me.PersianDateTimePicker1.Size = New System.Drawing.Size(199, 27)
        Me.PersianDateTimePicker1.TabIndex = 42
        Me.PersianDateTimePicker1.Text = "PersianDateTimePicker1"
        Me.PersianDateTimePicker1.Value = CType(resources.GetObject("PersianDateTimePicker1.Value"), FreeControls.PersianDate)
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Label10
        '
        Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("IRANSans", 8.0!)
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(-4, 446)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(2138, 18)
        Me.Label10.TabIndex = 44
        Me.Label10.Text = resources.GetString("Label10.Text")
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("IRANSans", 8.0!)
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(-29, 244)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(2138, 18)
        Me.Label11.TabIndex = 45
        Me.Label11.Text = resources.GetString("Label11.Text")
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.BackgroundImage = CType(resources.GetObject("Button3.BackgroundImage"), System.Drawing.Image)
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button3.Location = New System.Drawing.Point(787, 177)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(25, 25)
        Me.Button3.TabIndex = 49
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(818, 181)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(42, 18)
        Me.Label14.TabIndex = 46
        Me.Label14.Text = "گیرنده:"
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(104, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("IRANSans", 8.0!)
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(804, 1)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(32, 25)
        Me.Button4.TabIndex = 50
        Me.Button4.TabStop = False
        Me.Button4.Text = "ـــ"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(104, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("IRANSans", 8.0!)
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Location = New System.Drawing.Point(836, 1)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(33, 25)
        Me.Button5.TabIndex = 51
        Me.Button5.TabStop = False
        Me.Button5.Text = "□"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'name_varede
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(913, 587)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.PersianDateTimePicker1)
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txt_date)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.lbl_del)
        Me.Controls.Add(Me.btn_add_file)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.lbl_peyvast_id)
        Me.Controls.Add(Me.btn_exit)
        Me.Controls.Add(Me.lbl_moshakhasat_id)
        Me.Controls.Add(Me.lbl_girande_onvan)
        Me.Controls.Add(Me.lbl_sh_sabt)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txt_ferestande_onvan)
        Me.Controls.Add(Me.txt_ferestande)
        Me.Controls.Add(Me.txt_sh_name)
        Me.Controls.Add(Me.txt_mozoo)
        Me.Controls.Add(Me.btn_erja)
        Me.Controls.Add(Me.btn_sabt)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.btn_tasvir)
        Me.Controls.Add(Me.lbl_girande_id)
        Me.Controls.Add(Me.lbl_girande_name)
        Me.Controls.Add(Me.btn_girande)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MinimumSize = New System.Drawing.Size(913, 502)
        Me.Name = "name_varede"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ثبت نامه وارده"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbl_girande_id As System.Windows.Forms.Label
    Friend WithEvents lbl_girande_name As System.Windows.Forms.Label
    Friend WithEvents btn_girande As System.Windows.Forms.Button
    Friend WithEvents btn_tasvir As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btn_sabt As System.Windows.Forms.Button
    Friend WithEvents btn_erja As System.Windows.Forms.Button
    Friend WithEvents txt_mozoo As System.Windows.Forms.TextBox
    Friend WithEvents txt_sh_name As System.Windows.Forms.TextBox
    Friend WithEvents txt_ferestande As System.Windows.Forms.TextBox
    Friend WithEvents txt_ferestande_onvan As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbl_sh_sabt As System.Windows.Forms.Label
    Friend WithEvents lbl_girande_onvan As System.Windows.Forms.Label
    Friend WithEvents BindingSource2 As System.Windows.Forms.BindingSource
    Friend WithEvents lbl_moshakhasat_id As System.Windows.Forms.Label
    Friend WithEvents btn_exit As System.Windows.Forms.Button
    Friend WithEvents lbl_peyvast_id As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btn_add_file As System.Windows.Forms.Button
    Friend WithEvents lbl_del As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents txt_date As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PersianDateTimePicker1 As FreeControls.PersianDateTimePicker
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
End Class
