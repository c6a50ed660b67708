<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ersale_name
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ersale_name))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btn_load_olgoo = New System.Windows.Forms.Button()
        Me.lbl_ferestande_id = New System.Windows.Forms.Label()
        Me.txt_girande = New System.Windows.Forms.TextBox()
        Me.txt_onvan = New System.Windows.Forms.TextBox()
        Me.txt_mozoo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbl_ferestande_onvan = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.btn_pishnevis = New System.Windows.Forms.Button()
        Me.lbl_id = New System.Windows.Forms.Label()
        Me.btn_ersal_be_karpooshe = New System.Windows.Forms.Button()
        Me.btn_darj_emza = New System.Windows.Forms.Button()
        Me.btn_add_peyvast = New System.Windows.Forms.Button()
        Me.lbl_format_sh = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.btn_del_row = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.btn_girande = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lbl_entekhab = New System.Windows.Forms.Label()
        Me.lbl_format_sh_grp = New System.Windows.Forms.Label()
        Me.btn_edit = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Combo_format_name = New System.Windows.Forms.Label()
        Me.Btn_format_name = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.combo_format_name_2 = New System.Windows.Forms.Label()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.btn_sabt_nahaey = New System.Windows.Forms.Button()
        Me.btn_ferestande = New System.Windows.Forms.Button()
        Me.lbl_ferestande = New System.Windows.Forms.Label()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingSource2 = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingSource3 = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingSource4 = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingSource5 = New System.Windows.Forms.BindingSource(Me.components)
        Me.Button4 = New System.Windows.Forms.Button()
        Me.lbl_pasokh = New System.Windows.Forms.Label()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(903, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "فرستنده:"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(902, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "گیرنده:"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(901, 105)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 18)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "عنوان گیرنده:"
        '
        'btn_load_olgoo
        '
        Me.btn_load_olgoo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_load_olgoo.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btn_load_olgoo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_load_olgoo.Location = New System.Drawing.Point(871, 134)
        Me.btn_load_olgoo.Name = "btn_load_olgoo"
        Me.btn_load_olgoo.Size = New System.Drawing.Size(99, 32)
        Me.btn_load_olgoo.TabIndex = 7
        Me.btn_load_olgoo.Text = "فراخوانی الگو"
        Me.btn_load_olgoo.UseVisualStyleBackColor = True
        '
        'lbl_ferestande_id
        '
        Me.lbl_ferestande_id.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_ferestande_id.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_ferestande_id.ForeColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_ferestande_id.Location = New System.Drawing.Point(141, 12)
        Me.lbl_ferestande_id.Name = "lbl_ferestande_id"
        Me.lbl_ferestande_id.Size = New System.Drawing.Size(130, 25)
        Me.lbl_ferestande_id.TabIndex = 6
        Me.lbl_ferestande_id.Text = "----"
        '
        'txt_girande
        '
        Me.txt_girande.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_girande.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.txt_girande.Location = New System.Drawing.Point(608, 72)
        Me.txt_girande.MaxLength = 180
        Me.txt_girande.Name = "txt_girande"
        Me.txt_girande.Size = New System.Drawing.Size(294, 25)
        Me.txt_girande.TabIndex = 3
        '
        'txt_onvan
        '
        Me.txt_onvan.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_onvan.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.txt_onvan.Location = New System.Drawing.Point(281, 102)
        Me.txt_onvan.MaxLength = 200
        Me.txt_onvan.Name = "txt_onvan"
        Me.txt_onvan.Size = New System.Drawing.Size(621, 25)
        Me.txt_onvan.TabIndex = 6
        '
        'txt_mozoo
        '
        Me.txt_mozoo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_mozoo.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.txt_mozoo.Location = New System.Drawing.Point(281, 41)
        Me.txt_mozoo.MaxLength = 200
        Me.txt_mozoo.Name = "txt_mozoo"
        Me.txt_mozoo.Size = New System.Drawing.Size(621, 25)
        Me.txt_mozoo.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(901, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 18)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "موضوع نامه:"
        '
        'lbl_ferestande_onvan
        '
        Me.lbl_ferestande_onvan.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_ferestande_onvan.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ferestande_onvan.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_ferestande_onvan.Location = New System.Drawing.Point(221, -49)
        Me.lbl_ferestande_onvan.Name = "lbl_ferestande_onvan"
        Me.lbl_ferestande_onvan.Size = New System.Drawing.Size(150, 19)
        Me.lbl_ferestande_onvan.TabIndex = 15
        Me.lbl_ferestande_onvan.Text = "----"
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Enabled = False
        Me.CheckBox1.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.CheckBox1.Location = New System.Drawing.Point(747, 138)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(120, 22)
        Me.CheckBox1.TabIndex = 8
        Me.CheckBox1.Text = "بازخوانی مجدد الگو"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'btn_pishnevis
        '
        Me.btn_pishnevis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_pishnevis.Enabled = False
        Me.btn_pishnevis.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btn_pishnevis.Location = New System.Drawing.Point(902, 177)
        Me.btn_pishnevis.Name = "btn_pishnevis"
        Me.btn_pishnevis.Size = New System.Drawing.Size(68, 32)
        Me.btn_pishnevis.TabIndex = 9
        Me.btn_pishnevis.Text = "ثبت نامه"
        Me.btn_pishnevis.UseVisualStyleBackColor = True
        '
        'lbl_id
        '
        Me.lbl_id.AutoSize = True
        Me.lbl_id.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_id.Location = New System.Drawing.Point(-91, 90)
        Me.lbl_id.Name = "lbl_id"
        Me.lbl_id.Size = New System.Drawing.Size(24, 18)
        Me.lbl_id.TabIndex = 19
        Me.lbl_id.Text = "----"
        '
        'btn_ersal_be_karpooshe
        '
        Me.btn_ersal_be_karpooshe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_ersal_be_karpooshe.Enabled = False
        Me.btn_ersal_be_karpooshe.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btn_ersal_be_karpooshe.Location = New System.Drawing.Point(6, 225)
        Me.btn_ersal_be_karpooshe.Name = "btn_ersal_be_karpooshe"
        Me.btn_ersal_be_karpooshe.Size = New System.Drawing.Size(208, 36)
        Me.btn_ersal_be_karpooshe.TabIndex = 21
        Me.btn_ersal_be_karpooshe.Text = "ارسال به کارپوشه فرستنده برای تایید"
        Me.btn_ersal_be_karpooshe.UseVisualStyleBackColor = True
        Me.btn_ersal_be_karpooshe.Visible = False
        '
        'btn_darj_emza
        '
        Me.btn_darj_emza.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_darj_emza.Enabled = False
        Me.btn_darj_emza.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btn_darj_emza.Location = New System.Drawing.Point(834, 177)
        Me.btn_darj_emza.Name = "btn_darj_emza"
        Me.btn_darj_emza.Size = New System.Drawing.Size(68, 32)
        Me.btn_darj_emza.TabIndex = 10
        Me.btn_darj_emza.Text = "درج امضا"
        Me.btn_darj_emza.UseVisualStyleBackColor = True
        '
        'btn_add_peyvast
        '
        Me.btn_add_peyvast.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_add_peyvast.Enabled = False
        Me.btn_add_peyvast.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btn_add_peyvast.Location = New System.Drawing.Point(751, 177)
        Me.btn_add_peyvast.Name = "btn_add_peyvast"
        Me.btn_add_peyvast.Size = New System.Drawing.Size(83, 32)
        Me.btn_add_peyvast.TabIndex = 11
        Me.btn_add_peyvast.Text = "الصاق فایل"
        Me.btn_add_peyvast.UseVisualStyleBackColor = True
        '
        'lbl_format_sh
        '
        Me.lbl_format_sh.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_format_sh.Location = New System.Drawing.Point(4, -30)
        Me.lbl_format_sh.Name = "lbl_format_sh"
        Me.lbl_format_sh.Size = New System.Drawing.Size(59, 19)
        Me.lbl_format_sh.TabIndex = 24
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Button2.Location = New System.Drawing.Point(444, 69)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(160, 30)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "انتخاب (افراد خارج سازمان)"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.ForeColor = System.Drawing.Color.Navy
        Me.CheckBox2.Location = New System.Drawing.Point(574, 23)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(391, 22)
        Me.CheckBox2.TabIndex = 16
        Me.CheckBox2.Text = "نامه پس از شماره شدن به گیرندگان زیر ارجاع شود (نامه های درون سازمانی)"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'DataGridView2
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.DataGridView2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView2.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column3, Me.Column1, Me.Column2, Me.Column4, Me.Column5, Me.Column6, Me.btn_del_row})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(217, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView2.Enabled = False
        Me.DataGridView2.GridColor = System.Drawing.Color.SteelBlue
        Me.DataGridView2.Location = New System.Drawing.Point(1, 81)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.RowHeadersVisible = False
        Me.DataGridView2.RowTemplate.Height = 28
        Me.DataGridView2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView2.Size = New System.Drawing.Size(974, 91)
        Me.DataGridView2.TabIndex = 18
        '
        'Column3
        '
        Me.Column3.FillWeight = 12.0!
        Me.Column3.HeaderText = "کد کاربر"
        Me.Column3.Name = "Column3"
        '
        'Column1
        '
        Me.Column1.FillWeight = 26.8709!
        Me.Column1.HeaderText = "نام"
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.FillWeight = 26.8709!
        Me.Column2.HeaderText = "نام خانوادگی"
        Me.Column2.Name = "Column2"
        '
        'Column4
        '
        Me.Column4.FillWeight = 14.91102!
        Me.Column4.HeaderText = "سمت"
        Me.Column4.Name = "Column4"
        '
        'Column5
        '
        Me.Column5.FillWeight = 85.0!
        Me.Column5.HeaderText = "متن ارجاع/ رونوشت"
        Me.Column5.Name = "Column5"
        '
        'Column6
        '
        Me.Column6.FillWeight = 15.0!
        Me.Column6.HeaderText = "ارسال رونوشت"
        Me.Column6.Name = "Column6"
        '
        'btn_del_row
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.NullValue = "حذف"
        Me.btn_del_row.DefaultCellStyle = DataGridViewCellStyle3
        Me.btn_del_row.FillWeight = 10.0!
        Me.btn_del_row.HeaderText = "حذف"
        Me.btn_del_row.Name = "btn_del_row"
        Me.btn_del_row.Text = "حذف"
        Me.btn_del_row.ToolTipText = "حذف"
        Me.btn_del_row.UseColumnTextForButtonValue = True
        '
        'btn_girande
        '
        Me.btn_girande.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_girande.BackgroundImage = CType(resources.GetObject("btn_girande.BackgroundImage"), System.Drawing.Image)
        Me.btn_girande.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn_girande.Enabled = False
        Me.btn_girande.Location = New System.Drawing.Point(854, 52)
        Me.btn_girande.Name = "btn_girande"
        Me.btn_girande.Size = New System.Drawing.Size(27, 27)
        Me.btn_girande.TabIndex = 17
        Me.btn_girande.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(882, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 18)
        Me.Label6.TabIndex = 41
        Me.Label6.Text = "ارجاع گیرندگان:"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Button1.Location = New System.Drawing.Point(280, 69)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(164, 30)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "انتخاب (افراد درون سازمان)"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lbl_entekhab
        '
        Me.lbl_entekhab.AutoSize = True
        Me.lbl_entekhab.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_entekhab.Location = New System.Drawing.Point(-110, 93)
        Me.lbl_entekhab.Name = "lbl_entekhab"
        Me.lbl_entekhab.Size = New System.Drawing.Size(13, 18)
        Me.lbl_entekhab.TabIndex = 44
        Me.lbl_entekhab.Text = "1"
        '
        'lbl_format_sh_grp
        '
        Me.lbl_format_sh_grp.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_format_sh_grp.Location = New System.Drawing.Point(4, -49)
        Me.lbl_format_sh_grp.Name = "lbl_format_sh_grp"
        Me.lbl_format_sh_grp.Size = New System.Drawing.Size(64, 19)
        Me.lbl_format_sh_grp.TabIndex = 45
        '
        'btn_edit
        '
        Me.btn_edit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_edit.BackgroundImage = My.Resources.Resources.btn_2
        Me.btn_edit.Enabled = False
        Me.btn_edit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_edit.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btn_edit.Location = New System.Drawing.Point(411, 178)
        Me.btn_edit.Name = "btn_edit"
        Me.btn_edit.Size = New System.Drawing.Size(94, 30)
        Me.btn_edit.TabIndex = 14
        Me.btn_edit.Text = "ذخیره تغییرات"
        Me.btn_edit.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(870, 180)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 18)
        Me.Label5.TabIndex = 47
        Me.Label5.Text = "فرمت پیش شماره:"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.ControlDark
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView1.Location = New System.Drawing.Point(574, 204)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.Size = New System.Drawing.Size(272, 120)
        Me.DataGridView1.TabIndex = 20
        Me.DataGridView1.Visible = False
        '
        'Combo_format_name
        '
        Me.Combo_format_name.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Combo_format_name.BackColor = System.Drawing.Color.Transparent
        Me.Combo_format_name.Location = New System.Drawing.Point(746, 180)
        Me.Combo_format_name.Name = "Combo_format_name"
        Me.Combo_format_name.Size = New System.Drawing.Size(97, 19)
        Me.Combo_format_name.TabIndex = 49
        Me.Combo_format_name.Text = "-"
        '
        'Btn_format_name
        '
        Me.Btn_format_name.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_format_name.Location = New System.Drawing.Point(848, 178)
        Me.Btn_format_name.Name = "Btn_format_name"
        Me.Btn_format_name.Size = New System.Drawing.Size(21, 23)
        Me.Btn_format_name.TabIndex = 19
        Me.Btn_format_name.Text = "+"
        Me.Btn_format_name.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GroupBox1.Controls.Add(Me.combo_format_name_2)
        Me.GroupBox1.Controls.Add(Me.CheckBox3)
        Me.GroupBox1.Controls.Add(Me.DataGridView1)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.Btn_format_name)
        Me.GroupBox1.Controls.Add(Me.btn_sabt_nahaey)
        Me.GroupBox1.Controls.Add(Me.Combo_format_name)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.btn_girande)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.DataGridView2)
        Me.GroupBox1.Controls.Add(Me.btn_ersal_be_karpooshe)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(1, 212)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(975, 327)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "عملیات پایانی"
        '
        'combo_format_name_2
        '
        Me.combo_format_name_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.combo_format_name_2.BackColor = System.Drawing.Color.Transparent
        Me.combo_format_name_2.Location = New System.Drawing.Point(639, 181)
        Me.combo_format_name_2.Name = "combo_format_name_2"
        Me.combo_format_name_2.Size = New System.Drawing.Size(97, 19)
        Me.combo_format_name_2.TabIndex = 51
        Me.combo_format_name_2.Text = "-"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(87, 66)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 50
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'btn_sabt_nahaey
        '
        Me.btn_sabt_nahaey.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_sabt_nahaey.BackgroundImage = My.Resources.Resources.btn_1
        Me.btn_sabt_nahaey.Enabled = False
        Me.btn_sabt_nahaey.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_sabt_nahaey.Font = New System.Drawing.Font("IRANSans", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btn_sabt_nahaey.Location = New System.Drawing.Point(6, 267)
        Me.btn_sabt_nahaey.Name = "btn_sabt_nahaey"
        Me.btn_sabt_nahaey.Size = New System.Drawing.Size(208, 51)
        Me.btn_sabt_nahaey.TabIndex = 22
        Me.btn_sabt_nahaey.Text = "ثبت نهایی و شماره شدن نامه"
        Me.btn_sabt_nahaey.UseVisualStyleBackColor = True
        '
        'btn_ferestande
        '
        Me.btn_ferestande.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_ferestande.BackgroundImage = CType(resources.GetObject("btn_ferestande.BackgroundImage"), System.Drawing.Image)
        Me.btn_ferestande.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn_ferestande.Enabled = False
        Me.btn_ferestande.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btn_ferestande.Location = New System.Drawing.Point(875, 10)
        Me.btn_ferestande.Name = "btn_ferestande"
        Me.btn_ferestande.Size = New System.Drawing.Size(27, 27)
        Me.btn_ferestande.TabIndex = 0
        Me.btn_ferestande.UseVisualStyleBackColor = True
        '
        'lbl_ferestande
        '
        Me.lbl_ferestande.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_ferestande.BackColor = System.Drawing.Color.White
        Me.lbl_ferestande.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ferestande.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_ferestande.Location = New System.Drawing.Point(281, 11)
        Me.lbl_ferestande.Name = "lbl_ferestande"
        Me.lbl_ferestande.Size = New System.Drawing.Size(591, 25)
        Me.lbl_ferestande.TabIndex = 1
        Me.lbl_ferestande.Text = "----"
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Button3.Location = New System.Drawing.Point(506, 177)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(126, 32)
        Me.Button3.TabIndex = 13
        Me.Button3.Text = "ثبت از طرف فرستنده"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Image = My.Resources.Resources.Apps_internet_mail_icon
        Me.PictureBox1.Location = New System.Drawing.Point(20, 21)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(115, 143)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 12
        Me.PictureBox1.TabStop = False
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Button4.Location = New System.Drawing.Point(632, 177)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(119, 32)
        Me.Button4.TabIndex = 12
        Me.Button4.Text = "درج امضا فرستنده"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'lbl_pasokh
        '
        Me.lbl_pasokh.AutoSize = True
        Me.lbl_pasokh.ForeColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_pasokh.Location = New System.Drawing.Point(-3, -1)
        Me.lbl_pasokh.Name = "lbl_pasokh"
        Me.lbl_pasokh.Size = New System.Drawing.Size(14, 18)
        Me.lbl_pasokh.TabIndex = 55
        Me.lbl_pasokh.Text = "0"
        '
        'ersale_name
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(977, 541)
        Me.Controls.Add(Me.lbl_pasokh)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.lbl_ferestande)
        Me.Controls.Add(Me.btn_ferestande)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lbl_format_sh_grp)
        Me.Controls.Add(Me.lbl_entekhab)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.lbl_format_sh)
        Me.Controls.Add(Me.btn_add_peyvast)
        Me.Controls.Add(Me.btn_darj_emza)
        Me.Controls.Add(Me.btn_edit)
        Me.Controls.Add(Me.lbl_id)
        Me.Controls.Add(Me.btn_pishnevis)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.lbl_ferestande_onvan)
        Me.Controls.Add(Me.txt_mozoo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.txt_onvan)
        Me.Controls.Add(Me.txt_girande)
        Me.Controls.Add(Me.lbl_ferestande_id)
        Me.Controls.Add(Me.btn_load_olgoo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MinimumSize = New System.Drawing.Size(780, 579)
        Me.Name = "ersale_name"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تنظیم نامه صادره"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btn_load_olgoo As System.Windows.Forms.Button
    Friend WithEvents lbl_ferestande_id As System.Windows.Forms.Label
    Friend WithEvents txt_girande As System.Windows.Forms.TextBox
    Friend WithEvents txt_onvan As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txt_mozoo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ferestande_onvan As System.Windows.Forms.Label
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents BindingSource2 As System.Windows.Forms.BindingSource
    Friend WithEvents btn_sabt_nahaey As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents btn_pishnevis As System.Windows.Forms.Button
    Friend WithEvents BindingSource3 As System.Windows.Forms.BindingSource
    Friend WithEvents lbl_id As System.Windows.Forms.Label
    Friend WithEvents BindingSource4 As System.Windows.Forms.BindingSource
    Friend WithEvents btn_ersal_be_karpooshe As System.Windows.Forms.Button
    Friend WithEvents btn_darj_emza As System.Windows.Forms.Button
    Friend WithEvents btn_add_peyvast As System.Windows.Forms.Button
    Friend WithEvents lbl_format_sh As System.Windows.Forms.Label
    Friend WithEvents BindingSource5 As System.Windows.Forms.BindingSource
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents btn_girande As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lbl_entekhab As System.Windows.Forms.Label
    Friend WithEvents lbl_format_sh_grp As System.Windows.Forms.Label
    Friend WithEvents btn_edit As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Combo_format_name As System.Windows.Forms.Label
    Friend WithEvents Btn_format_name As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_ferestande As System.Windows.Forms.Button
    Friend WithEvents lbl_ferestande As System.Windows.Forms.Label
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents lbl_pasokh As System.Windows.Forms.Label
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents btn_del_row As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents combo_format_name_2 As System.Windows.Forms.Label
End Class
