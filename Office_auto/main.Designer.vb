Partial Class main
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(main))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_karbar = New System.Windows.Forms.Label()
        Me.chk_dide_nashode = New System.Windows.Forms.CheckBox()
        Me.chk_baz_shode = New System.Windows.Forms.CheckBox()
        Me.chk_virayesh = New System.Windows.Forms.CheckBox()
        Me.chk_baygani = New System.Windows.Forms.CheckBox()
        Me.chk_ersal = New System.Windows.Forms.CheckBox()
        Me.chk_peygiri = New System.Windows.Forms.CheckBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.شروعToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.کاربرToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.مدیریتکاربرانToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تغییررمزورودToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.خروجکاربرToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تعیینجانشینToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.امنیتاطلاعاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تهیهنسخهپشتیبانToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.بازسازیاطلاعاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.آپدیتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تالارگفتگوToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.آییننگارشToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.سایرمحصولاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.دربارهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.خروجکاربرToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.عملیاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ایجادنامهصادرهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ثبتنامهواردهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ارسالپیامToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.گزارشاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.چاپکارپوشهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.جستجویسریعنامهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.جستجویبرچسبخوردههاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.لیستنامههایفاقدبرچسبToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ارجاعاتارسالشدهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.پیگیریهایارسالشدهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.گزارشکارهایتاخیریToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.پیامهایارسالشدهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.گزارشاتمدیریتیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.کارکردپرسنلToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.لیستگروههاوسمتهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.لیستورودوخروجپرسنلToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تنظیماتمحیطToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.دفترچهیادداشتویادآورهایروزانهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ارسالیادداشتبرایدیگرانToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ارسالیادداشتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.گفتگویآنلاینToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.دفترتلفنToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.مدیریتبرچسبهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تعییناطلاعاتپایهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.حالتکمینهشدنToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.کمینهدرتاسکبارToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.کمینهدرنوتیفیکشنبارToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_semat = New System.Windows.Forms.Label()
        Me.lbl_moshakhasat_id = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_permission = New System.Windows.Forms.Label()
        Me.lbl_ferestande = New System.Windows.Forms.Label()
        Me.lbl_girande = New System.Windows.Forms.Label()
        Me.lbl_sum_kar = New System.Windows.Forms.Label()
        Me.lbl_con_str = New System.Windows.Forms.Label()
        Me.lbl_onvan = New System.Windows.Forms.Label()
        Me.lbl_mafogh = New System.Windows.Forms.Label()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_peygiri_id = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbl_sherkat_name = New System.Windows.Forms.Label()
        Me.lbl_grp = New System.Windows.Forms.Label()
        Me.lbl_time = New System.Windows.Forms.Label()
        Me.lbl_date = New System.Windows.Forms.Label()
        Me.up = New System.Windows.Forms.Label()
        Me.timer_filter_close = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_load_data = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lbl_file_size = New System.Windows.Forms.Label()
        Me.timer_chat = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_chat_vaziyat = New System.Windows.Forms.Label()
        Me.chk_refresh = New System.Windows.Forms.CheckBox()
        Me.lbl_day = New System.Windows.Forms.Label()
        Me.Panel_filter = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Combo_filter_barchasb = New System.Windows.Forms.ComboBox()
        Me.txt_filter_date2 = New System.Windows.Forms.MaskedTextBox()
        Me.txt_filter_date1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.BtnUsers1 = New System.Windows.Forms.ToolStripButton()
        Me.BtnChangePass1 = New System.Windows.Forms.ToolStripButton()
        Me.BtnJaneshin = New System.Windows.Forms.ToolStripButton()
        Me.BtnBackup1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.تهیهپشتیبانToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtnRestore = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.بهروزرسانینرمافزارToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.آییننگارشمکاتباتاداریToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.سایرمحصولاتToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.دربارهنرمافزارToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtnLogOff1 = New System.Windows.Forms.ToolStripButton()
        Me.lbl_family = New System.Windows.Forms.Label()
        Me.lbl_name = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.BtnCreatePaper = New System.Windows.Forms.ToolStripButton()
        Me.BtnSavePaper = New System.Windows.Forms.ToolStripButton()
        Me.BtnSendMsg = New System.Windows.Forms.ToolStripButton()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.BtnInOut = New System.Windows.Forms.Button()
        Me.BtnGrups = New System.Windows.Forms.Button()
        Me.BtnKarkerd = New System.Windows.Forms.Button()
        Me.BtnSentMsg = New System.Windows.Forms.Button()
        Me.BtnDoneP = New System.Windows.Forms.Button()
        Me.BtnSentP = New System.Windows.Forms.Button()
        Me.BtnSentE = New System.Windows.Forms.Button()
        Me.BtnNoMarked = New System.Windows.Forms.Button()
        Me.BtnMarked = New System.Windows.Forms.Button()
        Me.BtnSrchPapr = New System.Windows.Forms.Button()
        Me.BtnPrintKar = New System.Windows.Forms.Button()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.BtnNavigation = New System.Windows.Forms.Button()
        Me.BtnTaskBar = New System.Windows.Forms.Button()
        Me.BtnBeginInfo = New System.Windows.Forms.Button()
        Me.BtnMarks = New System.Windows.Forms.Button()
        Me.BtnPhoneBook = New System.Windows.Forms.Button()
        Me.BtnOnlineCht = New System.Windows.Forms.Button()
        Me.BtnSndRmind = New System.Windows.Forms.Button()
        Me.BtnRmindr = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btn_refresh = New System.Windows.Forms.Button()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.BtnChekBoxHide = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingSource2 = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingSource3 = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lbl_up = New System.Windows.Forms.Label()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_filter.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'DataGridView1
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DataGridView1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("IRANSans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.CornflowerBlue
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.ColumnHeadersHeight = 30
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1})
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("IRANSans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.NullValue = "-"
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(217, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(90, Byte), Integer))
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.GridColor = System.Drawing.Color.SteelBlue
        Me.DataGridView1.Location = New System.Drawing.Point(0, 30)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowTemplate.Height = 30
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView1.Size = New System.Drawing.Size(1370, 278)
        Me.DataGridView1.TabIndex = 2
        'Column1
        Me.Column1.FillWeight = 25.0!
        Me.Column1.HeaderText = ""
        Me.Column1.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        'ContextMenuStrip1
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(156, 26)
        'ToolStripMenuItem1
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(155, 22)
        Me.ToolStripMenuItem1.Text = "بازسازی کارپوشه"
        'lbl_karbar
        Me.lbl_karbar.BackColor = System.Drawing.Color.Transparent
        Me.lbl_karbar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_karbar.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_karbar.ForeColor = System.Drawing.Color.Black
        Me.lbl_karbar.Location = New System.Drawing.Point(149, -24)
        Me.lbl_karbar.Name = "lbl_karbar"
        Me.lbl_karbar.Size = New System.Drawing.Size(219, 20)
        Me.lbl_karbar.TabIndex = 4
        Me.lbl_karbar.Text = "کاربر"
        Me.lbl_karbar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'chk_dide_nashode
        Me.chk_dide_nashode.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.chk_dide_nashode.AutoSize = True
        Me.chk_dide_nashode.BackColor = System.Drawing.Color.Transparent
        Me.chk_dide_nashode.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chk_dide_nashode.ForeColor = System.Drawing.Color.Maroon
        Me.chk_dide_nashode.Location = New System.Drawing.Point(1256, 5)
        Me.chk_dide_nashode.Name = "chk_dide_nashode"
        Me.chk_dide_nashode.Size = New System.Drawing.Size(96, 22)
        Me.chk_dide_nashode.TabIndex = 7
        Me.chk_dide_nashode.Text = "مشاهده نشده"
        Me.chk_dide_nashode.UseVisualStyleBackColor = False
        'chk_baz_shode
        Me.chk_baz_shode.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.chk_baz_shode.AutoSize = True
        Me.chk_baz_shode.BackColor = System.Drawing.Color.Transparent
        Me.chk_baz_shode.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chk_baz_shode.ForeColor = System.Drawing.Color.Blue
        Me.chk_baz_shode.Location = New System.Drawing.Point(1174, 5)
        Me.chk_baz_shode.Name = "chk_baz_shode"
        Me.chk_baz_shode.Size = New System.Drawing.Size(63, 22)
        Me.chk_baz_shode.TabIndex = 8
        Me.chk_baz_shode.Text = "باز شده"
        Me.chk_baz_shode.UseVisualStyleBackColor = False
        'chk_virayesh
        Me.chk_virayesh.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.chk_virayesh.AutoSize = True
        Me.chk_virayesh.BackColor = System.Drawing.Color.Transparent
        Me.chk_virayesh.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chk_virayesh.ForeColor = System.Drawing.Color.Green
        Me.chk_virayesh.Location = New System.Drawing.Point(1058, 5)
        Me.chk_virayesh.Name = "chk_virayesh"
        Me.chk_virayesh.Size = New System.Drawing.Size(103, 22)
        Me.chk_virayesh.TabIndex = 9
        Me.chk_virayesh.Text = "پیش نویس ها"
        Me.chk_virayesh.UseVisualStyleBackColor = False
        'chk_baygani
        Me.chk_baygani.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.chk_baygani.AutoSize = True
        Me.chk_baygani.BackColor = System.Drawing.Color.Transparent
        Me.chk_baygani.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chk_baygani.ForeColor = System.Drawing.Color.Black
        Me.chk_baygani.Location = New System.Drawing.Point(964, 5)
        Me.chk_baygani.Name = "chk_baygani"
        Me.chk_baygani.Size = New System.Drawing.Size(86, 22)
        Me.chk_baygani.TabIndex = 10
        Me.chk_baygani.Text = "بایگانی شده"
        Me.chk_baygani.UseVisualStyleBackColor = False
        'chk_ersal
        Me.chk_ersal.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.chk_ersal.AutoSize = True
        Me.chk_ersal.BackColor = System.Drawing.Color.Transparent
        Me.chk_ersal.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chk_ersal.ForeColor = System.Drawing.Color.Gray
        Me.chk_ersal.Location = New System.Drawing.Point(868, 5)
        Me.chk_ersal.Name = "chk_ersal"
        Me.chk_ersal.Size = New System.Drawing.Size(79, 22)
        Me.chk_ersal.TabIndex = 11
        Me.chk_ersal.Text = "ارسال شده"
        Me.chk_ersal.UseVisualStyleBackColor = False
        'chk_peygiri
        Me.chk_peygiri.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.chk_peygiri.AutoSize = True
        Me.chk_peygiri.BackColor = System.Drawing.Color.Transparent
        Me.chk_peygiri.ForeColor = System.Drawing.Color.Red
        Me.chk_peygiri.Location = New System.Drawing.Point(779, 5)
        Me.chk_peygiri.Name = "chk_peygiri"
        Me.chk_peygiri.Size = New System.Drawing.Size(78, 22)
        Me.chk_peygiri.TabIndex = 12
        Me.chk_peygiri.Text = "پیگیری ها"
        Me.chk_peygiri.UseVisualStyleBackColor = False
        Me.chk_peygiri.Visible = False
        'MenuStrip1
        Me.MenuStrip1.BackColor = System.Drawing.Color.White
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Font = New System.Drawing.Font("B Mitra", 13.0!)
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(40, 40)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.شروعToolStripMenuItem, Me.عملیاتToolStripMenuItem, Me.گزارشاتToolStripMenuItem, Me.تنظیماتمحیطToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(618, 100)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(307, 33)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Visible = False
        'شروعToolStripMenuItem
        Me.شروعToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.کاربرToolStripMenuItem, Me.تعیینجانشینToolStripMenuItem, Me.امنیتاطلاعاتToolStripMenuItem, Me.آپدیتToolStripMenuItem, Me.تالارگفتگوToolStripMenuItem, Me.آییننگارشToolStripMenuItem, Me.سایرمحصولاتToolStripMenuItem, Me.دربارهToolStripMenuItem, Me.خروجکاربرToolStripMenuItem1})
        Me.شروعToolStripMenuItem.ForeColor = System.Drawing.Color.Maroon
        Me.شروعToolStripMenuItem.Name = "شروعToolStripMenuItem"
        Me.شروعToolStripMenuItem.Size = New System.Drawing.Size(52, 29)
        Me.شروعToolStripMenuItem.Text = "شروع"
        'کاربرToolStripMenuItem
        Me.کاربرToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.مدیریتکاربرانToolStripMenuItem, Me.تغییررمزورودToolStripMenuItem, Me.خروجکاربرToolStripMenuItem})
        Me.کاربرToolStripMenuItem.Image = My.Resources.Resources.Groups_Meeting_Light_icon
        Me.کاربرToolStripMenuItem.Name = "کاربرToolStripMenuItem"
        Me.کاربرToolStripMenuItem.Size = New System.Drawing.Size(187, 46)
        Me.کاربرToolStripMenuItem.Text = "کاربر"
        'مدیریتکاربرانToolStripMenuItem
        Me.مدیریتکاربرانToolStripMenuItem.Image = My.Resources.Resources.Groups_Meeting_Light_icon
        Me.مدیریتکاربرانToolStripMenuItem.Name = "مدیریتکاربرانToolStripMenuItem"
        Me.مدیریتکاربرانToolStripMenuItem.Size = New System.Drawing.Size(185, 46)
        Me.مدیریتکاربرانToolStripMenuItem.Text = "مدیریت کاربران"
        'تغییررمزورودToolStripMenuItem
        Me.تغییررمزورودToolStripMenuItem.Image = My.Resources.Resources.Keys_icon
        Me.تغییررمزورودToolStripMenuItem.Name = "تغییررمزورودToolStripMenuItem"
        Me.تغییررمزورودToolStripMenuItem.Size = New System.Drawing.Size(185, 46)
        Me.تغییررمزورودToolStripMenuItem.Text = "تغییر رمز ورود"
        'خروجکاربرToolStripMenuItem
        Me.خروجکاربرToolStripMenuItem.Image = My.Resources.Resources.delete_icon
        Me.خروجکاربرToolStripMenuItem.Name = "خروجکاربرToolStripMenuItem"
        Me.خروجکاربرToolStripMenuItem.Size = New System.Drawing.Size(185, 46)
        Me.خروجکاربرToolStripMenuItem.Text = "خروج کاربر"
        'تعیینجانشینToolStripMenuItem
        Me.تعیینجانشینToolStripMenuItem.Image = My.Resources.Resources.Actions_contact_new_icon
        Me.تعیینجانشینToolStripMenuItem.Name = "تعیینجانشینToolStripMenuItem"
        Me.تعیینجانشینToolStripMenuItem.Size = New System.Drawing.Size(187, 46)
        Me.تعیینجانشینToolStripMenuItem.Text = "تعیین جانشین"
        'امنیتاطلاعاتToolStripMenuItem
        Me.امنیتاطلاعاتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.تهیهنسخهپشتیبانToolStripMenuItem, Me.بازسازیاطلاعاتToolStripMenuItem})
        Me.امنیتاطلاعاتToolStripMenuItem.Name = "امنیتاطلاعاتToolStripMenuItem"
        Me.امنیتاطلاعاتToolStripMenuItem.Size = New System.Drawing.Size(187, 46)
        Me.امنیتاطلاعاتToolStripMenuItem.Text = "امنیت اطلاعات"
        Me.امنیتاطلاعاتToolStripMenuItem.Visible = False
        'تهیهنسخهپشتیبانToolStripMenuItem
        Me.تهیهنسخهپشتیبانToolStripMenuItem.Name = "تهیهنسخهپشتیبانToolStripMenuItem"
        Me.تهیهنسخهپشتیبانToolStripMenuItem.Size = New System.Drawing.Size(180, 30)
        Me.تهیهنسخهپشتیبانToolStripMenuItem.Text = "تهیه نسخه پشتیبان"
        'بازسازیاطلاعاتToolStripMenuItem
        Me.بازسازیاطلاعاتToolStripMenuItem.Name = "بازسازیاطلاعاتToolStripMenuItem"
        Me.بازسازیاطلاعاتToolStripMenuItem.Size = New System.Drawing.Size(180, 30)
        Me.بازسازیاطلاعاتToolStripMenuItem.Text = "بازسازی اطلاعات"
        Me.بازسازیاطلاعاتToolStripMenuItem.Visible = False
        'آپدیتToolStripMenuItem
        Me.آپدیتToolStripMenuItem.Image = My.Resources.Resources.update_manager_icon
        Me.آپدیتToolStripMenuItem.Name = "آپدیتToolStripMenuItem"
        Me.آپدیتToolStripMenuItem.Size = New System.Drawing.Size(187, 46)
        Me.آپدیتToolStripMenuItem.Text = "آپدیت"
        'تالارگفتگوToolStripMenuItem
        Me.تالارگفتگوToolStripMenuItem.Image = My.Resources.Resources.monitor_icon
        Me.تالارگفتگوToolStripMenuItem.Name = "تالارگفتگوToolStripMenuItem"
        Me.تالارگفتگوToolStripMenuItem.Size = New System.Drawing.Size(187, 46)
        Me.تالارگفتگوToolStripMenuItem.Text = "تالار گفتگو"
        'آییننگارشToolStripMenuItem
        Me.آییننگارشToolStripMenuItem.Image = My.Resources.Resources.pdf_icon
        Me.آییننگارشToolStripMenuItem.Name = "آییننگارشToolStripMenuItem"
        Me.آییننگارشToolStripMenuItem.Size = New System.Drawing.Size(187, 46)
        Me.آییننگارشToolStripMenuItem.Text = "آیین نگارش"
        'سایرمحصولاتToolStripMenuItem
        Me.سایرمحصولاتToolStripMenuItem.Image = My.Resources.Resources.Apps_preferences_system_login_icon
        Me.سایرمحصولاتToolStripMenuItem.Name = "سایرمحصولاتToolStripMenuItem"
        Me.سایرمحصولاتToolStripMenuItem.Size = New System.Drawing.Size(187, 46)
        Me.سایرمحصولاتToolStripMenuItem.Text = "سایر محصولات"
        'دربارهToolStripMenuItem
        Me.دربارهToolStripMenuItem.Image = My.Resources.Resources.Text_Document_icon
        Me.دربارهToolStripMenuItem.Name = "دربارهToolStripMenuItem"
        Me.دربارهToolStripMenuItem.Size = New System.Drawing.Size(187, 46)
        Me.دربارهToolStripMenuItem.Text = "درباره"
        'خروجکاربرToolStripMenuItem1
        Me.خروجکاربرToolStripMenuItem1.Image = My.Resources.Resources.delete_icon
        Me.خروجکاربرToolStripMenuItem1.Name = "خروجکاربرToolStripMenuItem1"
        Me.خروجکاربرToolStripMenuItem1.Size = New System.Drawing.Size(187, 46)
        Me.خروجکاربرToolStripMenuItem1.Text = "خروج کاربر"
        'عملیاتToolStripMenuItem
        Me.عملیاتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ایجادنامهصادرهToolStripMenuItem, Me.ثبتنامهواردهToolStripMenuItem, Me.ارسالپیامToolStripMenuItem})
        Me.عملیاتToolStripMenuItem.ForeColor = System.Drawing.Color.SteelBlue
        Me.عملیاتToolStripMenuItem.Name = "عملیاتToolStripMenuItem"
        Me.عملیاتToolStripMenuItem.Size = New System.Drawing.Size(92, 29)
        Me.عملیاتToolStripMenuItem.Text = "عملیات جاری"
        'ایجادنامهصادرهToolStripMenuItem
        Me.ایجادنامهصادرهToolStripMenuItem.Image = My.Resources.Resources.Apps_internet_mail_icon
        Me.ایجادنامهصادرهToolStripMenuItem.Name = "ایجادنامهصادرهToolStripMenuItem"
        Me.ایجادنامهصادرهToolStripMenuItem.Size = New System.Drawing.Size(191, 46)
        Me.ایجادنامهصادرهToolStripMenuItem.Text = "ایجاد نامه صادره"
        'ثبتنامهواردهToolStripMenuItem
        Me.ثبتنامهواردهToolStripMenuItem.Image = My.Resources.Resources.mail_14_icon
        Me.ثبتنامهواردهToolStripMenuItem.Name = "ثبتنامهواردهToolStripMenuItem"
        Me.ثبتنامهواردهToolStripMenuItem.Size = New System.Drawing.Size(191, 46)
        Me.ثبتنامهواردهToolStripMenuItem.Text = "ثبت نامه وارده"
        'ارسالپیامToolStripMenuItem
        Me.ارسالپیامToolStripMenuItem.Image = My.Resources.Resources.E_mail_icon
        Me.ارسالپیامToolStripMenuItem.Name = "ارسالپیامToolStripMenuItem"
        Me.ارسالپیامToolStripMenuItem.Size = New System.Drawing.Size(191, 46)
        Me.ارسالپیامToolStripMenuItem.Text = "ارسال پیام"
        'گزارشاتToolStripMenuItem
        Me.گزارشاتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.چاپکارپوشهToolStripMenuItem, Me.جستجویسریعنامهToolStripMenuItem, Me.جستجویبرچسبخوردههاToolStripMenuItem, Me.لیستنامههایفاقدبرچسبToolStripMenuItem, Me.ارجاعاتارسالشدهToolStripMenuItem, Me.پیگیریهایارسالشدهToolStripMenuItem, Me.گزارشکارهایتاخیریToolStripMenuItem, Me.پیامهایارسالشدهToolStripMenuItem, Me.گزارشاتمدیریتیToolStripMenuItem})
        Me.گزارشاتToolStripMenuItem.ForeColor = System.Drawing.Color.SteelBlue
        Me.گزارشاتToolStripMenuItem.Name = "گزارشاتToolStripMenuItem"
        Me.گزارشاتToolStripMenuItem.Size = New System.Drawing.Size(67, 29)
        Me.گزارشاتToolStripMenuItem.Text = "گزارشات"
        'چاپکارپوشهToolStripMenuItem
        Me.چاپکارپوشهToolStripMenuItem.Image = My.Resources.Resources.print_icon
        Me.چاپکارپوشهToolStripMenuItem.Name = "چاپکارپوشهToolStripMenuItem"
        Me.چاپکارپوشهToolStripMenuItem.Size = New System.Drawing.Size(251, 46)
        Me.چاپکارپوشهToolStripMenuItem.Text = "چاپ کارپوشه"
        'جستجویسریعنامهToolStripMenuItem
        Me.جستجویسریعنامهToolStripMenuItem.Image = My.Resources.Resources.Zoom_icon
        Me.جستجویسریعنامهToolStripMenuItem.Name = "جستجویسریعنامهToolStripMenuItem"
        Me.جستجویسریعنامهToolStripMenuItem.Size = New System.Drawing.Size(251, 46)
        Me.جستجویسریعنامهToolStripMenuItem.Text = "جستجوی نامه"
        'جستجویبرچسبخوردههاToolStripMenuItem
        Me.جستجویبرچسبخوردههاToolStripMenuItem.Image = My.Resources.Resources.create_ticket_icon
        Me.جستجویبرچسبخوردههاToolStripMenuItem.Name = "جستجویبرچسبخوردههاToolStripMenuItem"
        Me.جستجویبرچسبخوردههاToolStripMenuItem.Size = New System.Drawing.Size(251, 46)
        Me.جستجویبرچسبخوردههاToolStripMenuItem.Text = "جستجوی برچسب خورده ها"
        'لیستنامههایفاقدبرچسبToolStripMenuItem
        Me.لیستنامههایفاقدبرچسبToolStripMenuItem.Image = My.Resources.Resources.create_ticket_icon
        Me.لیستنامههایفاقدبرچسبToolStripMenuItem.Name = "لیستنامههایفاقدبرچسبToolStripMenuItem"
        Me.لیستنامههایفاقدبرچسبToolStripMenuItem.Size = New System.Drawing.Size(251, 46)
        Me.لیستنامههایفاقدبرچسبToolStripMenuItem.Text = "لیست نامه های فاقد برچسب"
        'ارجاعاتارسالشدهToolStripMenuItem
        Me.ارجاعاتارسالشدهToolStripMenuItem.Image = My.Resources.Resources.distributor_report_icon
        Me.ارجاعاتارسالشدهToolStripMenuItem.Name = "ارجاعاتارسالشدهToolStripMenuItem"
        Me.ارجاعاتارسالشدهToolStripMenuItem.Size = New System.Drawing.Size(251, 46)
        Me.ارجاعاتارسالشدهToolStripMenuItem.Text = "ارجاعات ارسال شده"
        'پیگیریهایارسالشدهToolStripMenuItem
        Me.پیگیریهایارسالشدهToolStripMenuItem.Image = My.Resources.Resources.file_warning_icon
        Me.پیگیریهایارسالشدهToolStripMenuItem.Name = "پیگیریهایارسالشدهToolStripMenuItem"
        Me.پیگیریهایارسالشدهToolStripMenuItem.Size = New System.Drawing.Size(251, 46)
        Me.پیگیریهایارسالشدهToolStripMenuItem.Text = "پیگیری های ارسال شده"
        'گزارشکارهایتاخیریToolStripMenuItem
        Me.گزارشکارهایتاخیریToolStripMenuItem.Image = My.Resources.Resources.edit_icon
        Me.گزارشکارهایتاخیریToolStripMenuItem.Name = "گزارشکارهایتاخیریToolStripMenuItem"
        Me.گزارشکارهایتاخیریToolStripMenuItem.Size = New System.Drawing.Size(251, 46)
        Me.گزارشکارهایتاخیریToolStripMenuItem.Text = "پیگیری های اقدام شده"
        'پیامهایارسالشدهToolStripMenuItem
        Me.پیامهایارسالشدهToolStripMenuItem.Image = My.Resources.Resources.E_mail_icon
        Me.پیامهایارسالشدهToolStripMenuItem.Name = "پیامهایارسالشدهToolStripMenuItem"
        Me.پیامهایارسالشدهToolStripMenuItem.Size = New System.Drawing.Size(251, 46)
        Me.پیامهایارسالشدهToolStripMenuItem.Text = "پیام های ارسال شده"
        'گزارشاتمدیریتیToolStripMenuItem
        Me.گزارشاتمدیریتیToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.کارکردپرسنلToolStripMenuItem, Me.لیستگروههاوسمتهاToolStripMenuItem, Me.لیستورودوخروجپرسنلToolStripMenuItem})
        Me.گزارشاتمدیریتیToolStripMenuItem.Image = My.Resources.Resources.pic_border
        Me.گزارشاتمدیریتیToolStripMenuItem.Name = "گزارشاتمدیریتیToolStripMenuItem"
        Me.گزارشاتمدیریتیToolStripMenuItem.Size = New System.Drawing.Size(251, 46)
        Me.گزارشاتمدیریتیToolStripMenuItem.Text = "گزارشات مدیریتی"
        'کارکردپرسنلToolStripMenuItem
        Me.کارکردپرسنلToolStripMenuItem.Image = My.Resources.Resources.distributor_report_icon
        Me.کارکردپرسنلToolStripMenuItem.Name = "کارکردپرسنلToolStripMenuItem"
        Me.کارکردپرسنلToolStripMenuItem.Size = New System.Drawing.Size(239, 46)
        Me.کارکردپرسنلToolStripMenuItem.Text = "کارکرد پرسنل"
        'لیستگروههاوسمتهاToolStripMenuItem
        Me.لیستگروههاوسمتهاToolStripMenuItem.Image = My.Resources.Resources.Groups_Meeting_Light_icon
        Me.لیستگروههاوسمتهاToolStripMenuItem.Name = "لیستگروههاوسمتهاToolStripMenuItem"
        Me.لیستگروههاوسمتهاToolStripMenuItem.Size = New System.Drawing.Size(239, 46)
        Me.لیستگروههاوسمتهاToolStripMenuItem.Text = "لیست گروه ها و سمت ها"
        'لیستورودوخروجپرسنلToolStripMenuItem
        Me.لیستورودوخروجپرسنلToolStripMenuItem.Image = My.Resources.Resources.provider_256
        Me.لیستورودوخروجپرسنلToolStripMenuItem.Name = "لیستورودوخروجپرسنلToolStripMenuItem"
        Me.لیستورودوخروجپرسنلToolStripMenuItem.Size = New System.Drawing.Size(239, 46)
        Me.لیستورودوخروجپرسنلToolStripMenuItem.Text = "لیست ورود و خروج پرسنل"
        'تنظیماتمحیطToolStripMenuItem
        Me.تنظیماتمحیطToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.دفترچهیادداشتویادآورهایروزانهToolStripMenuItem, Me.ارسالیادداشتبرایدیگرانToolStripMenuItem, Me.دفترتلفنToolStripMenuItem, Me.مدیریتبرچسبهاToolStripMenuItem, Me.تعییناطلاعاتپایهToolStripMenuItem, Me.حالتکمینهشدنToolStripMenuItem})
        Me.تنظیماتمحیطToolStripMenuItem.ForeColor = System.Drawing.Color.SteelBlue
        Me.تنظیماتمحیطToolStripMenuItem.Name = "تنظیماتمحیطToolStripMenuItem"
        Me.تنظیماتمحیطToolStripMenuItem.Size = New System.Drawing.Size(88, 29)
        Me.تنظیماتمحیطToolStripMenuItem.Text = "سایر امکانات"
        'دفترچهیادداشتویادآورهایروزانهToolStripMenuItem
        Me.دفترچهیادداشتویادآورهایروزانهToolStripMenuItem.Image = My.Resources.Resources.pages_brown_icon
        Me.دفترچهیادداشتویادآورهایروزانهToolStripMenuItem.Name = "دفترچهیادداشتویادآورهایروزانهToolStripMenuItem"
        Me.دفترچهیادداشتویادآورهایروزانهToolStripMenuItem.Size = New System.Drawing.Size(300, 46)
        Me.دفترچهیادداشتویادآورهایروزانهToolStripMenuItem.Text = "دفترچه یادداشت و یادآور های روزانه"
        'ارسالیادداشتبرایدیگرانToolStripMenuItem
        Me.ارسالیادداشتبرایدیگرانToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ارسالیادداشتToolStripMenuItem, Me.گفتگویآنلاینToolStripMenuItem})
        Me.ارسالیادداشتبرایدیگرانToolStripMenuItem.Image = My.Resources.Resources.pages_brown_icon
        Me.ارسالیادداشتبرایدیگرانToolStripMenuItem.Name = "ارسالیادداشتبرایدیگرانToolStripMenuItem"
        Me.ارسالیادداشتبرایدیگرانToolStripMenuItem.Size = New System.Drawing.Size(300, 46)
        Me.ارسالیادداشتبرایدیگرانToolStripMenuItem.Text = "ارسال یادداشت برای دیگران"
        'ارسالیادداشتToolStripMenuItem
        Me.ارسالیادداشتToolStripMenuItem.Image = My.Resources.Resources.pages_brown_icon
        Me.ارسالیادداشتToolStripMenuItem.Name = "ارسالیادداشتToolStripMenuItem"
        Me.ارسالیادداشتToolStripMenuItem.Size = New System.Drawing.Size(183, 46)
        Me.ارسالیادداشتToolStripMenuItem.Text = "ارسال یادداشت"
        'گفتگویآنلاینToolStripMenuItem
        Me.گفتگویآنلاینToolStripMenuItem.Image = My.Resources.Resources.comment_edit_icon
        Me.گفتگویآنلاینToolStripMenuItem.Name = "گفتگویآنلاینToolStripMenuItem"
        Me.گفتگویآنلاینToolStripMenuItem.Size = New System.Drawing.Size(183, 46)
        Me.گفتگویآنلاینToolStripMenuItem.Text = "گفتگوی آنلاین"
        'دفترتلفنToolStripMenuItem
        Me.دفترتلفنToolStripMenuItem.Image = My.Resources.Resources.Phone_Red_icon
        Me.دفترتلفنToolStripMenuItem.Name = "دفترتلفنToolStripMenuItem"
        Me.دفترتلفنToolStripMenuItem.Size = New System.Drawing.Size(300, 46)
        Me.دفترتلفنToolStripMenuItem.Text = "دفتر تلفن"
        'مدیریتبرچسبهاToolStripMenuItem
        Me.مدیریتبرچسبهاToolStripMenuItem.Image = My.Resources.Resources.create_ticket_icon
        Me.مدیریتبرچسبهاToolStripMenuItem.Name = "مدیریتبرچسبهاToolStripMenuItem"
        Me.مدیریتبرچسبهاToolStripMenuItem.Size = New System.Drawing.Size(300, 46)
        Me.مدیریتبرچسبهاToolStripMenuItem.Text = "مدیریت برچسب ها"
        'تعییناطلاعاتپایهToolStripMenuItem
        Me.تعییناطلاعاتپایهToolStripMenuItem.Image = My.Resources.Resources.document_archive_icon
        Me.تعییناطلاعاتپایهToolStripMenuItem.Name = "تعییناطلاعاتپایهToolStripMenuItem"
        Me.تعییناطلاعاتپایهToolStripMenuItem.Size = New System.Drawing.Size(300, 46)
        Me.تعییناطلاعاتپایهToolStripMenuItem.Text = "تنظیمات سیستم و تعیین اطلاعات پایه"
        'حالتکمینهشدنToolStripMenuItem
        Me.حالتکمینهشدنToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.کمینهدرتاسکبارToolStripMenuItem, Me.کمینهدرنوتیفیکشنبارToolStripMenuItem})
        Me.حالتکمینهشدنToolStripMenuItem.Image = My.Resources.Resources.applications_ico1
        Me.حالتکمینهشدنToolStripMenuItem.Name = "حالتکمینهشدنToolStripMenuItem"
        Me.حالتکمینهشدنToolStripMenuItem.Size = New System.Drawing.Size(300, 46)
        Me.حالتکمینهشدنToolStripMenuItem.Text = "حالت کمینه شدن"
        'کمینهدرتاسکبارToolStripMenuItem
        Me.کمینهدرتاسکبارToolStripMenuItem.Image = My.Resources.Resources.applications_ico1
        Me.کمینهدرتاسکبارToolStripMenuItem.Name = "کمینهدرتاسکبارToolStripMenuItem"
        Me.کمینهدرتاسکبارToolStripMenuItem.Size = New System.Drawing.Size(274, 46)
        Me.کمینهدرتاسکبارToolStripMenuItem.Text = "کمینه درنوار وظیفه ویندوز"
        'کمینهدرنوتیفیکشنبارToolStripMenuItem
        Me.کمینهدرنوتیفیکشنبارToolStripMenuItem.Image = My.Resources.Resources.applications_ico
        Me.کمینهدرنوتیفیکشنبارToolStripMenuItem.Name = "کمینهدرنوتیفیکشنبارToolStripMenuItem"
        Me.کمینهدرنوتیفیکشنبارToolStripMenuItem.Size = New System.Drawing.Size(274, 46)
        Me.کمینهدرنوتیفیکشنبارToolStripMenuItem.Text = "کمینه در نوار اطلاع رسانی ویندوز"
        'lbl_semat
        Me.lbl_semat.BackColor = System.Drawing.Color.Transparent
        Me.lbl_semat.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_semat.ForeColor = System.Drawing.Color.Black
        Me.lbl_semat.Location = New System.Drawing.Point(370, -25)
        Me.lbl_semat.Name = "lbl_semat"
        Me.lbl_semat.Size = New System.Drawing.Size(222, 22)
        Me.lbl_semat.TabIndex = 32
        Me.lbl_semat.Text = "سمت کاربر"
        Me.lbl_semat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lbl_moshakhasat_id
        Me.lbl_moshakhasat_id.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_moshakhasat_id.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_moshakhasat_id.Location = New System.Drawing.Point(1497, 484)
        Me.lbl_moshakhasat_id.Name = "lbl_moshakhasat_id"
        Me.lbl_moshakhasat_id.Size = New System.Drawing.Size(40, 16)
        Me.lbl_moshakhasat_id.TabIndex = 6
        Me.lbl_moshakhasat_id.Text = "000"
        Me.lbl_moshakhasat_id.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Timer1
        Me.Timer1.Interval = 7333
        'lbl_permission
        Me.lbl_permission.AutoSize = True
        Me.lbl_permission.ForeColor = System.Drawing.Color.Silver
        Me.lbl_permission.Location = New System.Drawing.Point(93, -31)
        Me.lbl_permission.Name = "lbl_permission"
        Me.lbl_permission.Size = New System.Drawing.Size(152, 18)
        Me.lbl_permission.TabIndex = 23
        Me.lbl_permission.Text = "000000000000000000000000"
        'lbl_ferestande
        Me.lbl_ferestande.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(81, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.lbl_ferestande.ForeColor = System.Drawing.Color.Black
        Me.lbl_ferestande.Location = New System.Drawing.Point(18, 55)
        Me.lbl_ferestande.Name = "lbl_ferestande"
        Me.lbl_ferestande.Size = New System.Drawing.Size(50, 21)
        Me.lbl_ferestande.TabIndex = 24
        Me.lbl_ferestande.Text = "-"
        Me.lbl_ferestande.Visible = False
        'lbl_girande
        Me.lbl_girande.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(81, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.lbl_girande.ForeColor = System.Drawing.Color.Black
        Me.lbl_girande.Location = New System.Drawing.Point(18, 76)
        Me.lbl_girande.Name = "lbl_girande"
        Me.lbl_girande.Size = New System.Drawing.Size(50, 21)
        Me.lbl_girande.TabIndex = 25
        Me.lbl_girande.Text = "-"
        Me.lbl_girande.Visible = False
        'lbl_sum_kar
        Me.lbl_sum_kar.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.lbl_sum_kar.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_sum_kar.ForeColor = System.Drawing.Color.SteelBlue
        Me.lbl_sum_kar.Location = New System.Drawing.Point(4, 4)
        Me.lbl_sum_kar.Name = "lbl_sum_kar"
        Me.lbl_sum_kar.Size = New System.Drawing.Size(30, 20)
        Me.lbl_sum_kar.TabIndex = 26
        Me.lbl_sum_kar.Text = "0"
        Me.lbl_sum_kar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lbl_con_str
        Me.lbl_con_str.AutoSize = True
        Me.lbl_con_str.Location = New System.Drawing.Point(14, 118)
        Me.lbl_con_str.Name = "lbl_con_str"
        Me.lbl_con_str.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_con_str.Size = New System.Drawing.Size(164, 18)
        Me.lbl_con_str.TabIndex = 27
        Me.lbl_con_str.Text = "vaziyat = N'' or vaziyat = N'SA'"
        Me.lbl_con_str.Visible = False
        'lbl_onvan
        Me.lbl_onvan.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_onvan.Location = New System.Drawing.Point(980, 373)
        Me.lbl_onvan.Name = "lbl_onvan"
        Me.lbl_onvan.Size = New System.Drawing.Size(40, 22)
        Me.lbl_onvan.TabIndex = 29
        Me.lbl_onvan.Text = "نامه انتخاب شده"
        Me.lbl_onvan.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_onvan.Visible = False
        'lbl_mafogh
        Me.lbl_mafogh.AutoSize = True
        Me.lbl_mafogh.ForeColor = System.Drawing.Color.White
        Me.lbl_mafogh.Location = New System.Drawing.Point(1, -30)
        Me.lbl_mafogh.Name = "lbl_mafogh"
        Me.lbl_mafogh.Size = New System.Drawing.Size(26, 18)
        Me.lbl_mafogh.TabIndex = 30
        Me.lbl_mafogh.Text = "000"
        'DataGridView2
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.DataGridView2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("IRANSans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("IRANSans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Teal
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(90, Byte), Integer))
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView2.GridColor = System.Drawing.Color.SteelBlue
        Me.DataGridView2.Location = New System.Drawing.Point(225, 21)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.RowHeadersVisible = False
        Me.DataGridView2.RowTemplate.Height = 27
        Me.DataGridView2.Size = New System.Drawing.Size(1144, 159)
        Me.DataGridView2.TabIndex = 31
        'Label2
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Font = New System.Drawing.Font("IRANSans", 7.25!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(265, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1105, 19)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "پیگیری ها"
        'lbl_peygiri_id
        Me.lbl_peygiri_id.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_peygiri_id.AutoSize = True
        Me.lbl_peygiri_id.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_peygiri_id.Location = New System.Drawing.Point(1459, 483)
        Me.lbl_peygiri_id.Name = "lbl_peygiri_id"
        Me.lbl_peygiri_id.Size = New System.Drawing.Size(26, 18)
        Me.lbl_peygiri_id.TabIndex = 34
        Me.lbl_peygiri_id.Text = "000"
        'Label4
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("IRANSans", 8.25!)
        Me.Label4.Location = New System.Drawing.Point(1302, 241)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(101, 21)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "نامه وارده"
        'Label5
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("IRANSans", 8.25!)
        Me.Label5.Location = New System.Drawing.Point(1302, 191)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 23)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "نامه صادره"
        'lbl_sherkat_name
        Me.lbl_sherkat_name.BackColor = System.Drawing.Color.SteelBlue
        Me.lbl_sherkat_name.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_sherkat_name.Font = New System.Drawing.Font("IRANSans", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl_sherkat_name.ForeColor = System.Drawing.Color.White
        Me.lbl_sherkat_name.Location = New System.Drawing.Point(0, 0)
        Me.lbl_sherkat_name.Name = "lbl_sherkat_name"
        Me.lbl_sherkat_name.Size = New System.Drawing.Size(1370, 27)
        Me.lbl_sherkat_name.TabIndex = 40
        Me.lbl_sherkat_name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lbl_grp
        Me.lbl_grp.AutoSize = True
        Me.lbl_grp.ForeColor = System.Drawing.Color.Silver
        Me.lbl_grp.Location = New System.Drawing.Point(175, -22)
        Me.lbl_grp.Name = "lbl_grp"
        Me.lbl_grp.Size = New System.Drawing.Size(104, 18)
        Me.lbl_grp.TabIndex = 41
        Me.lbl_grp.Text = "0000000000000000"
        'lbl_time
        Me.lbl_time.BackColor = System.Drawing.Color.SteelBlue
        Me.lbl_time.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_time.ForeColor = System.Drawing.Color.White
        Me.lbl_time.Location = New System.Drawing.Point(153, 9)
        Me.lbl_time.Name = "lbl_time"
        Me.lbl_time.Size = New System.Drawing.Size(69, 21)
        Me.lbl_time.TabIndex = 15
        Me.lbl_time.Text = "22:22:22"
        Me.lbl_time.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'lbl_date
        Me.lbl_date.BackColor = System.Drawing.Color.SteelBlue
        Me.lbl_date.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_date.ForeColor = System.Drawing.Color.White
        Me.lbl_date.Location = New System.Drawing.Point(12, 9)
        Me.lbl_date.Name = "lbl_date"
        Me.lbl_date.Size = New System.Drawing.Size(75, 21)
        Me.lbl_date.TabIndex = 14
        Me.lbl_date.Text = "1397/12/12"
        Me.lbl_date.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'up
        Me.up.Font = New System.Drawing.Font("IRANSans", 8.0!)
        Me.up.ForeColor = System.Drawing.Color.White
        Me.up.Location = New System.Drawing.Point(130, -23)
        Me.up.Name = "up"
        Me.up.Size = New System.Drawing.Size(39, 20)
        Me.up.TabIndex = 46
        Me.up.Text = "0"
        Me.up.TextAlign = System.Drawing.ContentAlignment.TopRight
        'timer_filter_close
        Me.timer_filter_close.Interval = 50
        'Timer_load_data
        Me.Timer_load_data.Interval = 70000
        'NotifyIcon1
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        'Label6
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.Location = New System.Drawing.Point(1334, 265)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 21)
        Me.Label6.TabIndex = 38
        Me.Label6.Text = "پیام"
        'DataGridView3
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DataGridView3.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridView3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DataGridView3.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView3.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.ColumnHeadersVisible = False
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("IRANSans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(217, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView3.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridView3.GridColor = System.Drawing.Color.SteelBlue
        Me.DataGridView3.Location = New System.Drawing.Point(1, 21)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.ReadOnly = True
        Me.DataGridView3.RowHeadersVisible = False
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView3.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridView3.RowTemplate.Height = 43
        Me.DataGridView3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView3.Size = New System.Drawing.Size(223, 159)
        Me.DataGridView3.TabIndex = 50
        'Label11
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.Font = New System.Drawing.Font("IRANSans", 7.25!)
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(5, 2)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(222, 19)
        Me.Label11.TabIndex = 51
        Me.Label11.Text = "یادداشت ها و یادآوری های امروز"
        'lbl_file_size
        Me.lbl_file_size.AutoSize = True
        Me.lbl_file_size.Location = New System.Drawing.Point(19, -29)
        Me.lbl_file_size.Name = "lbl_file_size"
        Me.lbl_file_size.Size = New System.Drawing.Size(45, 18)
        Me.lbl_file_size.TabIndex = 54
        Me.lbl_file_size.Text = "Label13"
        'timer_chat
        Me.timer_chat.Interval = 3000
        'lbl_chat_vaziyat
        Me.lbl_chat_vaziyat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_chat_vaziyat.AutoSize = True
        Me.lbl_chat_vaziyat.BackColor = System.Drawing.Color.Yellow
        Me.lbl_chat_vaziyat.Font = New System.Drawing.Font("IRANSans", 8.0!)
        Me.lbl_chat_vaziyat.Location = New System.Drawing.Point(109, 158)
        Me.lbl_chat_vaziyat.Name = "lbl_chat_vaziyat"
        Me.lbl_chat_vaziyat.Size = New System.Drawing.Size(112, 18)
        Me.lbl_chat_vaziyat.TabIndex = 55
        Me.lbl_chat_vaziyat.Text = " گفتگوی آنلاین دارید"
        Me.lbl_chat_vaziyat.Visible = False
        'chk_refresh
        Me.chk_refresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_refresh.AutoSize = True
        Me.chk_refresh.BackColor = System.Drawing.Color.Transparent
        Me.chk_refresh.Checked = True
        Me.chk_refresh.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_refresh.Font = New System.Drawing.Font("IRANSans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_refresh.ForeColor = System.Drawing.Color.White
        Me.chk_refresh.Location = New System.Drawing.Point(1069, 8)
        Me.chk_refresh.Name = "chk_refresh"
        Me.chk_refresh.Size = New System.Drawing.Size(101, 22)
        Me.chk_refresh.TabIndex = 56
        Me.chk_refresh.Text = "بازسازی خودکار"
        Me.chk_refresh.UseVisualStyleBackColor = False
        'lbl_day
        Me.lbl_day.BackColor = System.Drawing.Color.SteelBlue
        Me.lbl_day.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_day.ForeColor = System.Drawing.Color.White
        Me.lbl_day.Location = New System.Drawing.Point(89, 9)
        Me.lbl_day.Name = "lbl_day"
        Me.lbl_day.Size = New System.Drawing.Size(65, 21)
        Me.lbl_day.TabIndex = 57
        Me.lbl_day.Text = "چهارشنبه"
        Me.lbl_day.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Panel_filter
        Me.Panel_filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_filter.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel_filter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel_filter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_filter.Controls.Add(Me.Label12)
        Me.Panel_filter.Controls.Add(Me.CheckBox2)
        Me.Panel_filter.Controls.Add(Me.CheckBox1)
        Me.Panel_filter.Controls.Add(Me.Label10)
        Me.Panel_filter.Controls.Add(Me.Button1)
        Me.Panel_filter.Controls.Add(Me.Combo_filter_barchasb)
        Me.Panel_filter.Controls.Add(Me.txt_filter_date2)
        Me.Panel_filter.Controls.Add(Me.txt_filter_date1)
        Me.Panel_filter.Controls.Add(Me.Label9)
        Me.Panel_filter.Controls.Add(Me.Label8)
        Me.Panel_filter.Controls.Add(Me.Label7)
        Me.Panel_filter.Controls.Add(Me.Label3)
        Me.Panel_filter.Font = New System.Drawing.Font("IRANSans", 8.0!)
        Me.Panel_filter.Location = New System.Drawing.Point(1168, 454)
        Me.Panel_filter.Name = "Panel_filter"
        Me.Panel_filter.Size = New System.Drawing.Size(203, 161)
        Me.Panel_filter.TabIndex = 47
        Me.Panel_filter.Visible = False
        'Label12
        Me.Label12.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label12.Location = New System.Drawing.Point(171, 157)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(26, 13)
        Me.Label12.TabIndex = 57
        'CheckBox2
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.ForeColor = System.Drawing.Color.White
        Me.CheckBox2.Location = New System.Drawing.Point(93, 123)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(55, 22)
        Me.CheckBox2.TabIndex = 56
        Me.CheckBox2.Text = "صادره"
        Me.CheckBox2.UseVisualStyleBackColor = False
        'CheckBox1
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.ForeColor = System.Drawing.Color.White
        Me.CheckBox1.Location = New System.Drawing.Point(97, 104)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(50, 22)
        Me.CheckBox1.TabIndex = 55
        Me.CheckBox1.Text = "وارده"
        Me.CheckBox1.UseVisualStyleBackColor = False
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label10.Font = New System.Drawing.Font("IRANSans", 8.0!)
        Me.Label10.Location = New System.Drawing.Point(182, -1)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(16, 18)
        Me.Label10.TabIndex = 54
        Me.Label10.Text = "X"
        'Button1
        Me.Button1.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(2, 128)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 26)
        Me.Button1.TabIndex = 49
        Me.Button1.Text = "اعمال فیلتر"
        Me.Button1.UseVisualStyleBackColor = False
        'Combo_filter_barchasb
        Me.Combo_filter_barchasb.FormattingEnabled = True
        Me.Combo_filter_barchasb.Location = New System.Drawing.Point(3, 76)
        Me.Combo_filter_barchasb.Name = "Combo_filter_barchasb"
        Me.Combo_filter_barchasb.Size = New System.Drawing.Size(144, 26)
        Me.Combo_filter_barchasb.TabIndex = 49
        'txt_filter_date2
        Me.txt_filter_date2.Font = New System.Drawing.Font("IRANSans", 8.0!)
        Me.txt_filter_date2.Location = New System.Drawing.Point(53, 50)
        Me.txt_filter_date2.Mask = "0000/00/00"
        Me.txt_filter_date2.Name = "txt_filter_date2"
        Me.txt_filter_date2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_filter_date2.Size = New System.Drawing.Size(94, 25)
        Me.txt_filter_date2.TabIndex = 53
        Me.txt_filter_date2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txt_filter_date1
        Me.txt_filter_date1.Font = New System.Drawing.Font("IRANSans", 8.0!)
        Me.txt_filter_date1.Location = New System.Drawing.Point(53, 23)
        Me.txt_filter_date1.Mask = "0000/00/00"
        Me.txt_filter_date1.Name = "txt_filter_date1"
        Me.txt_filter_date1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_filter_date1.Size = New System.Drawing.Size(94, 25)
        Me.txt_filter_date1.TabIndex = 49
        Me.txt_filter_date1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("IRANSans", 8.0!)
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(149, 79)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 18)
        Me.Label9.TabIndex = 52
        Me.Label9.Text = "برچسب:"
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("IRANSans", 8.0!)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(149, 54)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 18)
        Me.Label8.TabIndex = 51
        Me.Label8.Text = "تا تاریخ:"
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("IRANSans", 8.0!)
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(149, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 18)
        Me.Label7.TabIndex = 50
        Me.Label7.Text = "از تاریخ:"
        'Label3
        Me.Label3.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Label3.Font = New System.Drawing.Font("IRANSans", 7.0!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(201, 17)
        Me.Label3.TabIndex = 48
        Me.Label3.Text = "فیلتر نمودن اطلاعات کارپوشه"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'TabControl1
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabControl1.Font = New System.Drawing.Font("IRANSans", 8.0!)
        Me.TabControl1.Location = New System.Drawing.Point(0, 27)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1370, 99)
        Me.TabControl1.TabIndex = 58
        'TabPage1
        Me.TabPage1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.ToolStrip1)
        Me.TabPage1.Controls.Add(Me.lbl_family)
        Me.TabPage1.Controls.Add(Me.lbl_name)
        Me.TabPage1.Location = New System.Drawing.Point(4, 27)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1362, 68)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "شروع"
        Me.TabPage1.UseVisualStyleBackColor = True
        'PictureBox1
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(2, 1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(61, 68)
        Me.PictureBox1.TabIndex = 39
        Me.PictureBox1.TabStop = False
        'ToolStrip1
        Me.ToolStrip1.Font = New System.Drawing.Font("IRANSans", 7.0!)
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(44, 44)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BtnUsers1, Me.BtnChangePass1, Me.BtnJaneshin, Me.BtnBackup1, Me.ToolStripDropDownButton1, Me.BtnLogOff1})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1356, 67)
        Me.ToolStrip1.TabIndex = 40
        Me.ToolStrip1.Text = "ToolStrip1"
        'BtnUsers1
        Me.BtnUsers1.Image = My.Resources.Resources.provider_256
        Me.BtnUsers1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnUsers1.Name = "BtnUsers1"
        Me.BtnUsers1.Size = New System.Drawing.Size(66, 64)
        Me.BtnUsers1.Text = "   کاربران   "
        Me.BtnUsers1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        'BtnChangePass1
        Me.BtnChangePass1.Image = My.Resources.Resources.Keys_icon
        Me.BtnChangePass1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnChangePass1.Name = "BtnChangePass1"
        Me.BtnChangePass1.Size = New System.Drawing.Size(77, 64)
        Me.BtnChangePass1.Text = "   تغییر رمز   "
        Me.BtnChangePass1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        'BtnJaneshin
        Me.BtnJaneshin.Image = My.Resources.Resources.security_policies_icon
        Me.BtnJaneshin.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnJaneshin.Name = "BtnJaneshin"
        Me.BtnJaneshin.Size = New System.Drawing.Size(96, 64)
        Me.BtnJaneshin.Text = "  تعیین جانشین  "
        Me.BtnJaneshin.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        'BtnBackup1
        Me.BtnBackup1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.تهیهپشتیبانToolStripMenuItem, Me.BtnRestore})
        Me.BtnBackup1.Image = My.Resources.Resources.save_data
        Me.BtnBackup1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnBackup1.Name = "BtnBackup1"
        Me.BtnBackup1.Size = New System.Drawing.Size(133, 64)
        Me.BtnBackup1.Text = "امنیت اطلاعات"
        'تهیهپشتیبانToolStripMenuItem
        Me.تهیهپشتیبانToolStripMenuItem.Image = My.Resources.Resources.save_data
        Me.تهیهپشتیبانToolStripMenuItem.Name = "تهیهپشتیبانToolStripMenuItem"
        Me.تهیهپشتیبانToolStripMenuItem.Size = New System.Drawing.Size(185, 50)
        Me.تهیهپشتیبانToolStripMenuItem.Text = "تهیه فایل پشتیبان"
        'BtnRestore
        Me.BtnRestore.Image = My.Resources.Resources.rules_icon
        Me.BtnRestore.Name = "BtnRestore"
        Me.BtnRestore.Size = New System.Drawing.Size(185, 50)
        Me.BtnRestore.Text = "بازیابی اطلاعات"
        'ToolStripDropDownButton1
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.بهروزرسانینرمافزارToolStripMenuItem, Me.آییننگارشمکاتباتاداریToolStripMenuItem, Me.سایرمحصولاتToolStripMenuItem1, Me.دربارهنرمافزارToolStripMenuItem})
        Me.ToolStripDropDownButton1.Image = My.Resources.Resources.Help_and_Support_icon
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(103, 64)
        Me.ToolStripDropDownButton1.Text = "راهنمایی"
        'بهروزرسانینرمافزارToolStripMenuItem
        Me.بهروزرسانینرمافزارToolStripMenuItem.Image = My.Resources.Resources.update_manager_icon
        Me.بهروزرسانینرمافزارToolStripMenuItem.Name = "بهروزرسانینرمافزارToolStripMenuItem"
        Me.بهروزرسانینرمافزارToolStripMenuItem.Size = New System.Drawing.Size(227, 50)
        Me.بهروزرسانینرمافزارToolStripMenuItem.Text = "به روز رسانی نرم افزار"
        'آییننگارشمکاتباتاداریToolStripMenuItem
        Me.آییننگارشمکاتباتاداریToolStripMenuItem.Image = My.Resources.Resources.pdf_icon
        Me.آییننگارشمکاتباتاداریToolStripMenuItem.Name = "آییننگارشمکاتباتاداریToolStripMenuItem"
        Me.آییننگارشمکاتباتاداریToolStripMenuItem.Size = New System.Drawing.Size(227, 50)
        Me.آییننگارشمکاتباتاداریToolStripMenuItem.Text = "آیین نگارش مکاتبات اداری"
        'سایرمحصولاتToolStripMenuItem1
        Me.سایرمحصولاتToolStripMenuItem1.Image = My.Resources.Resources.monitor_icon
        Me.سایرمحصولاتToolStripMenuItem1.Name = "سایرمحصولاتToolStripMenuItem1"
        Me.سایرمحصولاتToolStripMenuItem1.Size = New System.Drawing.Size(227, 50)
        Me.سایرمحصولاتToolStripMenuItem1.Text = "سایر محصولات"
        'دربارهنرمافزارToolStripMenuItem
        Me.دربارهنرمافزارToolStripMenuItem.Image = My.Resources.Resources.file_warning_icon
        Me.دربارهنرمافزارToolStripMenuItem.Name = "دربارهنرمافزارToolStripMenuItem"
        Me.دربارهنرمافزارToolStripMenuItem.Size = New System.Drawing.Size(227, 50)
        Me.دربارهنرمافزارToolStripMenuItem.Text = "درباره نرم افزار"
        'BtnLogOff1
        Me.BtnLogOff1.Image = My.Resources.Resources.delete_icon
        Me.BtnLogOff1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnLogOff1.Name = "BtnLogOff1"
        Me.BtnLogOff1.Size = New System.Drawing.Size(72, 64)
        Me.BtnLogOff1.Text = "  خروج کاربر "
        Me.BtnLogOff1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        'lbl_family
        Me.lbl_family.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lbl_family.ForeColor = System.Drawing.Color.White
        Me.lbl_family.Location = New System.Drawing.Point(74, 47)
        Me.lbl_family.Name = "lbl_family"
        Me.lbl_family.Size = New System.Drawing.Size(75, 16)
        Me.lbl_family.TabIndex = 14
        Me.lbl_family.Text = "Label1"
        Me.lbl_family.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'lbl_name
        Me.lbl_name.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lbl_name.ForeColor = System.Drawing.Color.White
        Me.lbl_name.Location = New System.Drawing.Point(159, 47)
        Me.lbl_name.Name = "lbl_name"
        Me.lbl_name.Size = New System.Drawing.Size(75, 16)
        Me.lbl_name.TabIndex = 13
        Me.lbl_name.Text = "Label1"
        Me.lbl_name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'TabPage2
        Me.TabPage2.Controls.Add(Me.ToolStrip2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 27)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1362, 68)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "عملیات جاری"
        Me.TabPage2.UseVisualStyleBackColor = True
        'ToolStrip2
        Me.ToolStrip2.Font = New System.Drawing.Font("IRANSans", 7.0!)
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(44, 44)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BtnCreatePaper, Me.BtnSavePaper, Me.BtnSendMsg})
        Me.ToolStrip2.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(1356, 67)
        Me.ToolStrip2.TabIndex = 41
        Me.ToolStrip2.Text = "ToolStrip2"
        'BtnCreatePaper
        Me.BtnCreatePaper.Image = My.Resources.Resources.mail_14_icon
        Me.BtnCreatePaper.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnCreatePaper.Name = "BtnCreatePaper"
        Me.BtnCreatePaper.Size = New System.Drawing.Size(88, 64)
        Me.BtnCreatePaper.Text = "ایجاد نامه صادره"
        Me.BtnCreatePaper.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        'BtnSavePaper
        Me.BtnSavePaper.Image = My.Resources.Resources.Apps_internet_mail_icon
        Me.BtnSavePaper.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnSavePaper.Name = "BtnSavePaper"
        Me.BtnSavePaper.Size = New System.Drawing.Size(79, 64)
        Me.BtnSavePaper.Text = "ثبت نامه وارده"
        Me.BtnSavePaper.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        'BtnSendMsg
        Me.BtnSendMsg.Image = My.Resources.Resources.E_mail_icon
        Me.BtnSendMsg.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnSendMsg.Name = "BtnSendMsg"
        Me.BtnSendMsg.Size = New System.Drawing.Size(82, 64)
        Me.BtnSendMsg.Text = "   ارسال پیام   "
        Me.BtnSendMsg.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        'TabPage3
        Me.TabPage3.Controls.Add(Me.BtnInOut)
        Me.TabPage3.Controls.Add(Me.BtnGrups)
        Me.TabPage3.Controls.Add(Me.BtnKarkerd)
        Me.TabPage3.Controls.Add(Me.BtnSentMsg)
        Me.TabPage3.Controls.Add(Me.BtnDoneP)
        Me.TabPage3.Controls.Add(Me.BtnSentP)
        Me.TabPage3.Controls.Add(Me.BtnSentE)
        Me.TabPage3.Controls.Add(Me.BtnNoMarked)
        Me.TabPage3.Controls.Add(Me.BtnMarked)
        Me.TabPage3.Controls.Add(Me.BtnSrchPapr)
        Me.TabPage3.Controls.Add(Me.BtnPrintKar)
        Me.TabPage3.Font = New System.Drawing.Font("IRANSans", 6.0!)
        Me.TabPage3.Location = New System.Drawing.Point(4, 27)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1362, 68)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "گزارشات"
        Me.TabPage3.UseVisualStyleBackColor = True
        'BtnInOut
        Me.BtnInOut.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnInOut.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnInOut.FlatAppearance.BorderSize = 0
        Me.BtnInOut.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnInOut.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnInOut.Font = New System.Drawing.Font("IRANSans", 7.0!)
        Me.BtnInOut.Image = CType(resources.GetObject("BtnInOut.Image"), System.Drawing.Image)
        Me.BtnInOut.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnInOut.Location = New System.Drawing.Point(321, 3)
        Me.BtnInOut.Name = "BtnInOut"
        Me.BtnInOut.Size = New System.Drawing.Size(77, 62)
        Me.BtnInOut.TabIndex = 13
        Me.BtnInOut.Text = "ورود و خروج"
        Me.BtnInOut.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnInOut.UseVisualStyleBackColor = True
        'BtnGrups
        Me.BtnGrups.BackgroundImage = My.Resources.Resources.Groups_Meeting_Light_icon
        Me.BtnGrups.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnGrups.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnGrups.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnGrups.FlatAppearance.BorderSize = 0
        Me.BtnGrups.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnGrups.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnGrups.Font = New System.Drawing.Font("IRANSans", 7.0!)
        Me.BtnGrups.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnGrups.Location = New System.Drawing.Point(398, 3)
        Me.BtnGrups.Name = "BtnGrups"
        Me.BtnGrups.Size = New System.Drawing.Size(102, 62)
        Me.BtnGrups.TabIndex = 21
        Me.BtnGrups.Text = "گروه ها و سمت ها"
        Me.BtnGrups.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnGrups.UseVisualStyleBackColor = True
        'BtnKarkerd
        Me.BtnKarkerd.BackgroundImage = My.Resources.Resources.distributor_report_icon
        Me.BtnKarkerd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnKarkerd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnKarkerd.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnKarkerd.FlatAppearance.BorderSize = 0
        Me.BtnKarkerd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnKarkerd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnKarkerd.Font = New System.Drawing.Font("IRANSans", 7.0!)
        Me.BtnKarkerd.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnKarkerd.Location = New System.Drawing.Point(500, 3)
        Me.BtnKarkerd.Name = "BtnKarkerd"
        Me.BtnKarkerd.Size = New System.Drawing.Size(81, 62)
        Me.BtnKarkerd.TabIndex = 20
        Me.BtnKarkerd.Text = "کارکرد پرسنل"
        Me.BtnKarkerd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnKarkerd.UseVisualStyleBackColor = True
        'BtnSentMsg
        Me.BtnSentMsg.BackgroundImage = My.Resources.Resources.btn21
        Me.BtnSentMsg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnSentMsg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSentMsg.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnSentMsg.FlatAppearance.BorderSize = 0
        Me.BtnSentMsg.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnSentMsg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSentMsg.Font = New System.Drawing.Font("IRANSans", 7.0!)
        Me.BtnSentMsg.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnSentMsg.Location = New System.Drawing.Point(581, 3)
        Me.BtnSentMsg.Name = "BtnSentMsg"
        Me.BtnSentMsg.Size = New System.Drawing.Size(89, 62)
        Me.BtnSentMsg.TabIndex = 19
        Me.BtnSentMsg.Text = "پیامهای ارسالی"
        Me.BtnSentMsg.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnSentMsg.UseVisualStyleBackColor = True
        'BtnDoneP
        Me.BtnDoneP.BackColor = System.Drawing.Color.Transparent
        Me.BtnDoneP.BackgroundImage = My.Resources.Resources.edit_icon
        Me.BtnDoneP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnDoneP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnDoneP.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnDoneP.FlatAppearance.BorderSize = 0
        Me.BtnDoneP.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnDoneP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDoneP.Font = New System.Drawing.Font("IRANSans", 7.0!)
        Me.BtnDoneP.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnDoneP.Location = New System.Drawing.Point(670, 3)
        Me.BtnDoneP.Name = "BtnDoneP"
        Me.BtnDoneP.Size = New System.Drawing.Size(117, 62)
        Me.BtnDoneP.TabIndex = 18
        Me.BtnDoneP.Text = "پیگیری های اقدامی"
        Me.BtnDoneP.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnDoneP.UseVisualStyleBackColor = False
        'BtnSentP
        Me.BtnSentP.BackgroundImage = My.Resources.Resources.file_warning_icon
        Me.BtnSentP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnSentP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSentP.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnSentP.FlatAppearance.BorderSize = 0
        Me.BtnSentP.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnSentP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSentP.Font = New System.Drawing.Font("IRANSans", 7.0!)
        Me.BtnSentP.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnSentP.Location = New System.Drawing.Point(787, 3)
        Me.BtnSentP.Name = "BtnSentP"
        Me.BtnSentP.Size = New System.Drawing.Size(113, 62)
        Me.BtnSentP.TabIndex = 17
        Me.BtnSentP.Text = "پیگیری های ارسالی"
        Me.BtnSentP.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnSentP.UseVisualStyleBackColor = True
        'BtnSentE
        Me.BtnSentE.BackgroundImage = My.Resources.Resources.distributor_report_icon
        Me.BtnSentE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnSentE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSentE.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnSentE.FlatAppearance.BorderSize = 0
        Me.BtnSentE.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnSentE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSentE.Font = New System.Drawing.Font("IRANSans", 7.0!)
        Me.BtnSentE.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnSentE.Location = New System.Drawing.Point(900, 3)
        Me.BtnSentE.Name = "BtnSentE"
        Me.BtnSentE.Size = New System.Drawing.Size(90, 62)
        Me.BtnSentE.TabIndex = 16
        Me.BtnSentE.Text = "ارجاعات ارسالی"
        Me.BtnSentE.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnSentE.UseVisualStyleBackColor = True
        'BtnNoMarked
        Me.BtnNoMarked.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnNoMarked.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnNoMarked.FlatAppearance.BorderSize = 0
        Me.BtnNoMarked.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnNoMarked.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnNoMarked.Font = New System.Drawing.Font("IRANSans", 7.0!)
        Me.BtnNoMarked.Image = My.Resources.Resources.create_ticket_icon1
        Me.BtnNoMarked.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnNoMarked.Location = New System.Drawing.Point(990, 3)
        Me.BtnNoMarked.Name = "BtnNoMarked"
        Me.BtnNoMarked.Size = New System.Drawing.Size(120, 62)
        Me.BtnNoMarked.TabIndex = 15
        Me.BtnNoMarked.Text = "نامه های فاقد برچسب"
        Me.BtnNoMarked.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnNoMarked.UseVisualStyleBackColor = True
        'BtnMarked
        Me.BtnMarked.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnMarked.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnMarked.FlatAppearance.BorderSize = 0
        Me.BtnMarked.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnMarked.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMarked.Font = New System.Drawing.Font("IRANSans", 7.0!)
        Me.BtnMarked.Image = My.Resources.Resources.create_ticket_icon
        Me.BtnMarked.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnMarked.Location = New System.Drawing.Point(1110, 3)
        Me.BtnMarked.Name = "BtnMarked"
        Me.BtnMarked.Size = New System.Drawing.Size(87, 62)
        Me.BtnMarked.TabIndex = 14
        Me.BtnMarked.Text = "برچسب خورده"
        Me.BtnMarked.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnMarked.UseVisualStyleBackColor = True
        'BtnSrchPapr
        Me.BtnSrchPapr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSrchPapr.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnSrchPapr.FlatAppearance.BorderSize = 0
        Me.BtnSrchPapr.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnSrchPapr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSrchPapr.Font = New System.Drawing.Font("IRANSans", 7.0!)
        Me.BtnSrchPapr.Image = My.Resources.Resources.btn11
        Me.BtnSrchPapr.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnSrchPapr.Location = New System.Drawing.Point(1197, 3)
        Me.BtnSrchPapr.Name = "BtnSrchPapr"
        Me.BtnSrchPapr.Size = New System.Drawing.Size(88, 62)
        Me.BtnSrchPapr.TabIndex = 12
        Me.BtnSrchPapr.Text = "جستجوی نامه"
        Me.BtnSrchPapr.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnSrchPapr.UseVisualStyleBackColor = True
        'BtnPrintKar
        Me.BtnPrintKar.BackgroundImage = My.Resources.Resources.print_icon
        Me.BtnPrintKar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnPrintKar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnPrintKar.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnPrintKar.FlatAppearance.BorderSize = 0
        Me.BtnPrintKar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.BtnPrintKar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnPrintKar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPrintKar.Font = New System.Drawing.Font("IRANSans", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.BtnPrintKar.ForeColor = System.Drawing.Color.Black
        Me.BtnPrintKar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnPrintKar.Location = New System.Drawing.Point(1285, 3)
        Me.BtnPrintKar.Name = "BtnPrintKar"
        Me.BtnPrintKar.Size = New System.Drawing.Size(74, 62)
        Me.BtnPrintKar.TabIndex = 11
        Me.BtnPrintKar.Text = "چاپ کارپوشه"
        Me.BtnPrintKar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnPrintKar.UseVisualStyleBackColor = True
        'TabPage4
        Me.TabPage4.Controls.Add(Me.BtnNavigation)
        Me.TabPage4.Controls.Add(Me.BtnTaskBar)
        Me.TabPage4.Controls.Add(Me.BtnBeginInfo)
        Me.TabPage4.Controls.Add(Me.BtnMarks)
        Me.TabPage4.Controls.Add(Me.BtnPhoneBook)
        Me.TabPage4.Controls.Add(Me.BtnOnlineCht)
        Me.TabPage4.Controls.Add(Me.BtnSndRmind)
        Me.TabPage4.Controls.Add(Me.BtnRmindr)
        Me.TabPage4.Location = New System.Drawing.Point(4, 27)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(1362, 68)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "سایر امکانات"
        Me.TabPage4.UseVisualStyleBackColor = True
        'BtnNavigation
        Me.BtnNavigation.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnNavigation.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnNavigation.FlatAppearance.BorderSize = 0
        Me.BtnNavigation.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnNavigation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnNavigation.Font = New System.Drawing.Font("IRANSans", 7.0!)
        Me.BtnNavigation.Image = CType(resources.GetObject("BtnNavigation.Image"), System.Drawing.Image)
        Me.BtnNavigation.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnNavigation.Location = New System.Drawing.Point(709, 3)
        Me.BtnNavigation.Name = "BtnNavigation"
        Me.BtnNavigation.Size = New System.Drawing.Size(101, 62)
        Me.BtnNavigation.TabIndex = 27
        Me.BtnNavigation.Text = "کمینه در نواروظیفه"
        Me.BtnNavigation.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnNavigation.UseVisualStyleBackColor = True
        'BtnTaskBar
        Me.BtnTaskBar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnTaskBar.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnTaskBar.FlatAppearance.BorderSize = 0
        Me.BtnTaskBar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnTaskBar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnTaskBar.Font = New System.Drawing.Font("IRANSans", 7.0!)
        Me.BtnTaskBar.Image = CType(resources.GetObject("BtnTaskBar.Image"), System.Drawing.Image)
        Me.BtnTaskBar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnTaskBar.Location = New System.Drawing.Point(810, 3)
        Me.BtnTaskBar.Name = "BtnTaskBar"
        Me.BtnTaskBar.Size = New System.Drawing.Size(65, 62)
        Me.BtnTaskBar.TabIndex = 26
        Me.BtnTaskBar.Text = "کمینه در TaskBar"
        Me.BtnTaskBar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnTaskBar.UseVisualStyleBackColor = True
        'BtnBeginInfo
        Me.BtnBeginInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBeginInfo.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnBeginInfo.FlatAppearance.BorderSize = 0
        Me.BtnBeginInfo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnBeginInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBeginInfo.Font = New System.Drawing.Font("IRANSans", 7.0!)
        Me.BtnBeginInfo.Image = My.Resources.Resources.document_archive_icon
        Me.BtnBeginInfo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnBeginInfo.Location = New System.Drawing.Point(875, 3)
        Me.BtnBeginInfo.Name = "BtnBeginInfo"
        Me.BtnBeginInfo.Size = New System.Drawing.Size(85, 62)
        Me.BtnBeginInfo.TabIndex = 25
        Me.BtnBeginInfo.Text = "اطلاعات پایه"
        Me.BtnBeginInfo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnBeginInfo.UseVisualStyleBackColor = True
        'BtnMarks
        Me.BtnMarks.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnMarks.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnMarks.FlatAppearance.BorderSize = 0
        Me.BtnMarks.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnMarks.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMarks.Font = New System.Drawing.Font("IRANSans", 7.0!)
        Me.BtnMarks.Image = My.Resources.Resources.create_ticket_icon
        Me.BtnMarks.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnMarks.Location = New System.Drawing.Point(960, 3)
        Me.BtnMarks.Name = "BtnMarks"
        Me.BtnMarks.Size = New System.Drawing.Size(86, 62)
        Me.BtnMarks.TabIndex = 24
        Me.BtnMarks.Text = "برچسب ها"
        Me.BtnMarks.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnMarks.UseVisualStyleBackColor = True
        'BtnPhoneBook
        Me.BtnPhoneBook.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnPhoneBook.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnPhoneBook.FlatAppearance.BorderSize = 0
        Me.BtnPhoneBook.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnPhoneBook.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPhoneBook.Font = New System.Drawing.Font("IRANSans", 7.0!)
        Me.BtnPhoneBook.Image = My.Resources.Resources.Phone_Red_icon
        Me.BtnPhoneBook.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnPhoneBook.Location = New System.Drawing.Point(1046, 3)
        Me.BtnPhoneBook.Name = "BtnPhoneBook"
        Me.BtnPhoneBook.Size = New System.Drawing.Size(63, 62)
        Me.BtnPhoneBook.TabIndex = 23
        Me.BtnPhoneBook.Text = "دفتر تلفن"
        Me.BtnPhoneBook.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnPhoneBook.UseVisualStyleBackColor = True
        'BtnOnlineCht
        Me.BtnOnlineCht.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnOnlineCht.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnOnlineCht.FlatAppearance.BorderSize = 0
        Me.BtnOnlineCht.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnOnlineCht.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnOnlineCht.Font = New System.Drawing.Font("IRANSans", 7.0!)
        Me.BtnOnlineCht.Image = My.Resources.Resources.comment_edit_icon
        Me.BtnOnlineCht.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnOnlineCht.Location = New System.Drawing.Point(1109, 3)
        Me.BtnOnlineCht.Name = "BtnOnlineCht"
        Me.BtnOnlineCht.Size = New System.Drawing.Size(81, 62)
        Me.BtnOnlineCht.TabIndex = 22
        Me.BtnOnlineCht.Text = "چت آنلاین"
        Me.BtnOnlineCht.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnOnlineCht.UseVisualStyleBackColor = True
        'BtnSndRmind
        Me.BtnSndRmind.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSndRmind.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnSndRmind.FlatAppearance.BorderSize = 0
        Me.BtnSndRmind.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnSndRmind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSndRmind.Font = New System.Drawing.Font("IRANSans", 7.0!)
        Me.BtnSndRmind.Image = My.Resources.Resources.pages_brown_icon
        Me.BtnSndRmind.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnSndRmind.Location = New System.Drawing.Point(1190, 3)
        Me.BtnSndRmind.Name = "BtnSndRmind"
        Me.BtnSndRmind.Size = New System.Drawing.Size(101, 62)
        Me.BtnSndRmind.TabIndex = 21
        Me.BtnSndRmind.Text = "ارسال یادداشت"
        Me.BtnSndRmind.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnSndRmind.UseVisualStyleBackColor = True
        'BtnRmindr
        Me.BtnRmindr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnRmindr.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnRmindr.FlatAppearance.BorderSize = 0
        Me.BtnRmindr.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.BtnRmindr.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnRmindr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnRmindr.Font = New System.Drawing.Font("IRANSans", 7.0!)
        Me.BtnRmindr.ForeColor = System.Drawing.Color.Black
        Me.BtnRmindr.Image = My.Resources.Resources.pages_brown_icon
        Me.BtnRmindr.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnRmindr.Location = New System.Drawing.Point(1291, 3)
        Me.BtnRmindr.Name = "BtnRmindr"
        Me.BtnRmindr.Size = New System.Drawing.Size(68, 62)
        Me.BtnRmindr.TabIndex = 20
        Me.BtnRmindr.Text = "یادآوری"
        Me.BtnRmindr.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnRmindr.UseVisualStyleBackColor = True
        'Panel5
        Me.Panel5.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel5.Controls.Add(Me.btn_refresh)
        Me.Panel5.Controls.Add(Me.lbl_date)
        Me.Panel5.Controls.Add(Me.lbl_day)
        Me.Panel5.Controls.Add(Me.lbl_time)
        Me.Panel5.Controls.Add(Me.PictureBox5)
        Me.Panel5.Controls.Add(Me.PictureBox3)
        Me.Panel5.Controls.Add(Me.PictureBox4)
        Me.Panel5.Controls.Add(Me.BtnChekBoxHide)
        Me.Panel5.Controls.Add(Me.chk_refresh)
        Me.Panel5.Controls.Add(Me.PictureBox2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 615)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1370, 38)
        Me.Panel5.TabIndex = 59
        'btn_refresh
        Me.btn_refresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_refresh.BackColor = System.Drawing.Color.Transparent
        Me.btn_refresh.BackgroundImage = CType(resources.GetObject("btn_refresh.BackgroundImage"), System.Drawing.Image)
        Me.btn_refresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn_refresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_refresh.FlatAppearance.BorderSize = 0
        Me.btn_refresh.FlatAppearance.MouseOverBackColor = System.Drawing.Color.SteelBlue
        Me.btn_refresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_refresh.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btn_refresh.Location = New System.Drawing.Point(1143, 6)
        Me.btn_refresh.Name = "btn_refresh"
        Me.btn_refresh.Size = New System.Drawing.Size(27, 25)
        Me.btn_refresh.TabIndex = 49
        Me.btn_refresh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_refresh.UseVisualStyleBackColor = False
        Me.btn_refresh.Visible = False
        'PictureBox5
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox5.Dock = System.Windows.Forms.DockStyle.Right
        Me.PictureBox5.Image = My.Resources.Resources.btn3
        Me.PictureBox5.Location = New System.Drawing.Point(1216, 0)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(40, 38)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox5.TabIndex = 44
        Me.PictureBox5.TabStop = False
        'PictureBox3
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Right
        Me.PictureBox3.Image = My.Resources.Resources.btn2
        Me.PictureBox3.Location = New System.Drawing.Point(1256, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(40, 38)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 43
        Me.PictureBox3.TabStop = False
        'PictureBox4
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Right
        Me.PictureBox4.Image = My.Resources.Resources.btn4
        Me.PictureBox4.Location = New System.Drawing.Point(1296, 0)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(40, 38)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 45
        Me.PictureBox4.TabStop = False
        'BtnChekBoxHide
        Me.BtnChekBoxHide.BackgroundImage = CType(resources.GetObject("BtnChekBoxHide.BackgroundImage"), System.Drawing.Image)
        Me.BtnChekBoxHide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnChekBoxHide.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnChekBoxHide.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnChekBoxHide.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.BtnChekBoxHide.FlatAppearance.BorderSize = 0
        Me.BtnChekBoxHide.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Navy
        Me.BtnChekBoxHide.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.BtnChekBoxHide.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnChekBoxHide.Location = New System.Drawing.Point(1336, 0)
        Me.BtnChekBoxHide.Name = "BtnChekBoxHide"
        Me.BtnChekBoxHide.Size = New System.Drawing.Size(34, 38)
        Me.BtnChekBoxHide.TabIndex = 0
        Me.BtnChekBoxHide.UseVisualStyleBackColor = True
        'PictureBox2
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = My.Resources.Resources.btn1
        Me.PictureBox2.Location = New System.Drawing.Point(1177, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(39, 38)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 42
        Me.PictureBox2.TabStop = False
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("IRANSans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label1.Location = New System.Drawing.Point(33, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 18)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "تعداد کار:"
        'Panel6
        Me.Panel6.Controls.Add(Me.Label11)
        Me.Panel6.Controls.Add(Me.Label2)
        Me.Panel6.Controls.Add(Me.DataGridView2)
        Me.Panel6.Controls.Add(Me.lbl_chat_vaziyat)
        Me.Panel6.Controls.Add(Me.DataGridView3)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 434)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1370, 181)
        Me.Panel6.TabIndex = 60
        'Panel7
        Me.Panel7.BackColor = System.Drawing.Color.LightGray
        Me.Panel7.Controls.Add(Me.DataGridView1)
        Me.Panel7.Controls.Add(Me.Panel8)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 126)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1370, 308)
        Me.Panel7.TabIndex = 61
        'Panel8
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.Panel8.Controls.Add(Me.Label1)
        Me.Panel8.Controls.Add(Me.chk_dide_nashode)
        Me.Panel8.Controls.Add(Me.chk_baz_shode)
        Me.Panel8.Controls.Add(Me.lbl_sum_kar)
        Me.Panel8.Controls.Add(Me.chk_peygiri)
        Me.Panel8.Controls.Add(Me.chk_ersal)
        Me.Panel8.Controls.Add(Me.chk_baygani)
        Me.Panel8.Controls.Add(Me.chk_virayesh)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1370, 30)
        Me.Panel8.TabIndex = 3
        'Panel4
        Me.Panel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.LemonChiffon
        Me.Panel4.BackgroundImage = My.Resources.Resources.mail
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(1401, 263)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(23, 23)
        Me.Panel4.TabIndex = 39
        'Panel3
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.Honeydew
        Me.Panel3.BackgroundImage = My.Resources.Resources.inbox_download_icon
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(1401, 238)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(23, 23)
        Me.Panel3.TabIndex = 37
        'Panel2
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BackgroundImage = My.Resources.Resources.outbox_download_icon_copy
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(1401, 213)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(23, 23)
        Me.Panel2.TabIndex = 36
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.SteelBlue
        Me.Label13.Font = New System.Drawing.Font("IRANSans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(47, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(40, 18)
        Me.Label13.TabIndex = 29
        Me.Label13.Text = "نسخه:"
        'lbl_up
        Me.lbl_up.BackColor = System.Drawing.Color.SteelBlue
        Me.lbl_up.Font = New System.Drawing.Font("IRANSans", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_up.ForeColor = System.Drawing.Color.White
        Me.lbl_up.Location = New System.Drawing.Point(8, 3)
        Me.lbl_up.Name = "lbl_up"
        Me.lbl_up.Size = New System.Drawing.Size(37, 20)
        Me.lbl_up.TabIndex = 28
        Me.lbl_up.Text = "0"
        Me.lbl_up.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'main
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1370, 653)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lbl_up)
        Me.Controls.Add(Me.lbl_karbar)
        Me.Controls.Add(Me.Panel_filter)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.lbl_semat)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.lbl_file_size)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.up)
        Me.Controls.Add(Me.lbl_grp)
        Me.Controls.Add(Me.lbl_sherkat_name)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lbl_mafogh)
        Me.Controls.Add(Me.lbl_con_str)
        Me.Controls.Add(Me.lbl_girande)
        Me.Controls.Add(Me.lbl_ferestande)
        Me.Controls.Add(Me.lbl_permission)
        Me.Controls.Add(Me.lbl_onvan)
        Me.Controls.Add(Me.lbl_moshakhasat_id)
        Me.Controls.Add(Me.lbl_peygiri_id)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("IRANSans", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(896, 692)
        Me.Name = "main"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "اتوماسیون اداری نمونه"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_filter.ResumeLayout(False)
        Me.Panel_filter.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
