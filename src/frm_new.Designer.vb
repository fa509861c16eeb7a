Partial Class frm_new
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("یسبسیب")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_new))
        Me.txt_admanzel = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txt_pemanzel = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.list_madarek = New System.Windows.Forms.CheckedListBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.cmb_gsadere = New System.Windows.Forms.ComboBox()
        Me.cmb_khodro = New System.Windows.Forms.ComboBox()
        Me.txt_pekhodro = New System.Windows.Forms.TextBox()
        Me.txt_gserial = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.cmb_etebar = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.cmb_gno = New System.Windows.Forms.ComboBox()
        Me.cmb_daraje = New System.Windows.Forms.ComboBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.cmb_raste = New System.Windows.Forms.ComboBox()
        Me.lab_shenase = New System.Windows.Forms.Label()
        Me.txt_shenase = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txt_serial = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txt_parvane = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmb_noepar = New System.Windows.Forms.ComboBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.chk_tarazo = New System.Windows.Forms.CheckBox()
        Me.txt_namvahed = New System.Windows.Forms.TextBox()
        Me.chk_sandog = New System.Windows.Forms.CheckBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txt_shagelzan = New System.Windows.Forms.TextBox()
        Me.chk_pos = New System.Windows.Forms.CheckBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txt_shagelmard = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txt_sard = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txt_anbar = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txt_metr = New System.Windows.Forms.TextBox()
        Me.cmb_melk = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txt_codeposti = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txt_sabti = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txt_pevahed = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txt_advahed = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmb_shahrdari = New System.Windows.Forms.ComboBox()
        Me.txt_mobil = New System.Windows.Forms.TextBox()
        Me.txt_telmanzel = New System.Windows.Forms.TextBox()
        Me.txt_telvahed = New System.Windows.Forms.TextBox()
        Me.cmb_tahsil = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txt_ttahol = New System.Windows.Forms.TextBox()
        Me.cmb_tahol = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txt_se3 = New System.Windows.Forms.ComboBox()
        Me.cmb_sex = New System.Windows.Forms.ComboBox()
        Me.txt_se2 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt_se1 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_namped = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_shenas = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_namkha = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_nam = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_codemeli = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Tab_fardi = New System.Windows.Forms.TabPage()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.cmb_khedmat = New System.Windows.Forms.ComboBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.txt_codebime = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.lab_vazyat = New System.Windows.Forms.Label()
        Me.lab_engeza = New System.Windows.Forms.Label()
        Me.lab_bedehi = New System.Windows.Forms.Label()
        Me.txt_sadere = New System.Windows.Forms.TextBox()
        Me.lab_id = New System.Windows.Forms.Label()
        Me.txt_tavalod = New System.Windows.Forms.MaskedTextBox()
        Me.cmb_noebimeh = New System.Windows.Forms.ComboBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.btn_scanpic = New System.Windows.Forms.Button()
        Me.btn_uploadpic = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Tab_vahed = New System.Windows.Forms.TabPage()
        Me.cmb_free = New System.Windows.Forms.ComboBox()
        Me.list_namvahed = New System.Windows.Forms.ListBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txt_shenasemahal = New System.Windows.Forms.TextBox()
        Me.lab_isic = New System.Windows.Forms.Label()
        Me.Tab_manzel = New System.Windows.Forms.TabPage()
        Me.cmb_maskan = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Tab_par = New System.Windows.Forms.TabPage()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.cmb_tatil = New System.Windows.Forms.ComboBox()
        Me.txt_egdam = New System.Windows.Forms.MaskedTextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.cmb_vazyat = New System.Windows.Forms.ComboBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.cmb_shakhs = New System.Windows.Forms.ComboBox()
        Me.txt_engeza = New System.Windows.Forms.MaskedTextBox()
        Me.txt_sodor = New System.Windows.Forms.MaskedTextBox()
        Me.Tab_other = New System.Windows.Forms.TabPage()
        Me.txt_tip = New System.Windows.Forms.TextBox()
        Me.txt_datefani = New System.Windows.Forms.MaskedTextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.txt_datebime = New System.Windows.Forms.MaskedTextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.cmb_noepelak = New System.Windows.Forms.ComboBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.txt_model = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.cmb_nosokht = New System.Windows.Forms.ComboBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.txt_zarfiat = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.cmb_getebar = New System.Windows.Forms.ComboBox()
        Me.txt_pe4 = New System.Windows.Forms.TextBox()
        Me.cmb_pe2 = New System.Windows.Forms.ComboBox()
        Me.txt_pe1 = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.btn_form6 = New System.Windows.Forms.Button()
        Me.btn_form5 = New System.Windows.Forms.Button()
        Me.btn_form4 = New System.Windows.Forms.Button()
        Me.btn_form3 = New System.Windows.Forms.Button()
        Me.btn_form2 = New System.Windows.Forms.Button()
        Me.btn_form1 = New System.Windows.Forms.Button()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.txt_gdate = New System.Windows.Forms.MaskedTextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.txt_cartesokht = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.txt_vin = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txt_shasi = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txt_motor = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.btn_driverpar = New System.Windows.Forms.Button()
        Me.Tab_madarek = New System.Windows.Forms.TabPage()
        Me.btn_scan_madarek = New System.Windows.Forms.Button()
        Me.btn_del_madarek = New System.Windows.Forms.Button()
        Me.btn_upload_madarek = New System.Windows.Forms.Button()
        Me.list_peyvast = New System.Windows.Forms.ListView()
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.chk_selectall = New System.Windows.Forms.CheckBox()
        Me.Tab_print = New System.Windows.Forms.TabPage()
        Me.chk_bedehi = New System.Windows.Forms.CheckBox()
        Me.list_andikator = New System.Windows.Forms.ListView()
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmb_noename = New System.Windows.Forms.ComboBox()
        Me.btn_addname = New System.Windows.Forms.Button()
        Me.Tab_mali = New System.Windows.Forms.TabPage()
        Me.chk_rais = New System.Windows.Forms.CheckBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.txt_matnname = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.cmb_rpt = New System.Windows.Forms.ComboBox()
        Me.txt_sharh = New System.Windows.Forms.ComboBox()
        Me.txt_ghesabdate = New System.Windows.Forms.MaskedTextBox()
        Me.lab_ghesabdate = New System.Windows.Forms.Label()
        Me.list_ghesab = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txt_bedehi = New System.Windows.Forms.TextBox()
        Me.txt_bestankar = New System.Windows.Forms.TextBox()
        Me.txt_ghesab = New System.Windows.Forms.TextBox()
        Me.txt_bedehkar = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.btn_print = New System.Windows.Forms.Button()
        Me.btn_del = New System.Windows.Forms.Button()
        Me.btn_ins = New System.Windows.Forms.Button()
        Me.Tab_mobasherin = New System.Windows.Forms.TabPage()
        Me.btn_add = New System.Windows.Forms.Button()
        Me.cmb_semat = New System.Windows.Forms.ComboBox()
        Me.list_shagelin = New System.Windows.Forms.ListView()
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Tab_tozih = New System.Windows.Forms.TabPage()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.txt_tozih = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.cmd_Preview = New System.Windows.Forms.Button()
        Me.btn_ebtal = New System.Windows.Forms.Button()
        Me.btn_sodor = New System.Windows.Forms.Button()
        Me.btn_tamdid = New System.Windows.Forms.Button()
        Me.btn_parvane = New System.Windows.Forms.Button()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.lab_notification = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.Tab_fardi.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_vahed.SuspendLayout()
        Me.Tab_manzel.SuspendLayout()
        Me.Tab_par.SuspendLayout()
        Me.Tab_other.SuspendLayout()
        Me.Tab_madarek.SuspendLayout()
        Me.Tab_print.SuspendLayout()
        Me.Tab_mali.SuspendLayout()
        Me.Tab_mobasherin.SuspendLayout()
        Me.Tab_tozih.SuspendLayout()
        Me.SuspendLayout()
        '
        'txt_admanzel
        '
        Me.txt_admanzel.Location = New System.Drawing.Point(217, 39)
        Me.txt_admanzel.Multiline = True
        Me.txt_admanzel.Name = "txt_admanzel"
        Me.txt_admanzel.Size = New System.Drawing.Size(308, 48)
        Me.txt_admanzel.TabIndex = 35
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(531, 96)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(35, 13)
        Me.Label30.TabIndex = 65
        Me.Label30.Text = "پلاک :"
        '
        'txt_pemanzel
        '
        Me.txt_pemanzel.Location = New System.Drawing.Point(468, 93)
        Me.txt_pemanzel.MaxLength = 10
        Me.txt_pemanzel.Name = "txt_pemanzel"
        Me.txt_pemanzel.Size = New System.Drawing.Size(57, 21)
        Me.txt_pemanzel.TabIndex = 36
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(531, 42)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(39, 13)
        Me.Label31.TabIndex = 63
        Me.Label31.Text = "آدرس :"
        '
        'list_madarek
        '
        Me.list_madarek.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.list_madarek.BackColor = System.Drawing.SystemColors.Window
        Me.list_madarek.CheckOnClick = True
        Me.list_madarek.ColumnWidth = 210
        Me.list_madarek.FormattingEnabled = True
        Me.list_madarek.Items.AddRange(New Object() {"عکس", "مدارک مالکیت", "کپی شناسنامه", "کپی کارت ملی", "مدارک نظام وظیفه", "آموزش احکام تجارت", "نتیجه استعلام مالیاتی", "نتیجه آزمون فنی", "انگشت نگاری / سوء پیشینه", "نظریه پلیس نظارت بر اماکن عمومی", "فیش عضویت و ورودیه اتحادیه", "فیش 20% سهم اتاق اصناف", "فیش سهم سازمان بازرگانی", "فیشهای تمدید و صدور", "تمبر دارایی", "مدرک تحصیلی", "نتیجه استعلام بهداشت", "قبض تلفن / کدپستی", "پروانه کسب قبلی", "نظریه بازرس اتحادیه", "امضاء رئیس اتحادیه", "تحویل پروانه کسب"})
        Me.list_madarek.Location = New System.Drawing.Point(423, 41)
        Me.list_madarek.Name = "list_madarek"
        Me.list_madarek.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.list_madarek.Size = New System.Drawing.Size(206, 212)
        Me.list_madarek.TabIndex = 6
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(532, 177)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(85, 13)
        Me.Label46.TabIndex = 68
        Me.Label46.Text = "شماره انتظامي :"
        '
        'cmb_gsadere
        '
        Me.cmb_gsadere.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_gsadere.FormattingEnabled = True
        Me.cmb_gsadere.Items.AddRange(New Object() {"تبریز", "تهران", "مشهد", "اهر", "هریس", "شبستر", "کليبر", "ورزقان", "هشترود", "ارومیه", "اسكو", "آذرشهر", "عجب شیر", "بستان آبان", "مراغه", "مرند", "میانه", "جلفا", "ملکان"})
        Me.cmb_gsadere.Location = New System.Drawing.Point(404, 66)
        Me.cmb_gsadere.Name = "cmb_gsadere"
        Me.cmb_gsadere.Size = New System.Drawing.Size(121, 21)
        Me.cmb_gsadere.TabIndex = 52
        '
        'cmb_khodro
        '
        Me.cmb_khodro.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_khodro.FormattingEnabled = True
        Me.cmb_khodro.Items.AddRange(New Object() {"سواری", "اتوبوس", "مینی بوس", "کامیونت", "آریسان", "وانت پیکان", "وانت نیسان", "وانت پراید", "وانت", "مزدا", "موتورسیکلت", "موتورسیکلت سه چرخ", "سایر"})
        Me.cmb_khodro.Location = New System.Drawing.Point(404, 147)
        Me.cmb_khodro.Name = "cmb_khodro"
        Me.cmb_khodro.Size = New System.Drawing.Size(121, 21)
        Me.cmb_khodro.TabIndex = 55
        '
        'txt_pekhodro
        '
        Me.txt_pekhodro.Location = New System.Drawing.Point(465, 175)
        Me.txt_pekhodro.Name = "txt_pekhodro"
        Me.txt_pekhodro.Size = New System.Drawing.Size(37, 21)
        Me.txt_pekhodro.TabIndex = 58
        Me.txt_pekhodro.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_gserial
        '
        Me.txt_gserial.Location = New System.Drawing.Point(404, 39)
        Me.txt_gserial.Name = "txt_gserial"
        Me.txt_gserial.Size = New System.Drawing.Size(121, 21)
        Me.txt_gserial.TabIndex = 50
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(532, 150)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(58, 13)
        Me.Label47.TabIndex = 70
        Me.Label47.Text = "نوع خودرو :"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(530, 123)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(39, 13)
        Me.Label42.TabIndex = 35
        Me.Label42.Text = "اعتبار :"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(532, 69)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(62, 13)
        Me.Label45.TabIndex = 35
        Me.Label45.Text = "محل صدور :"
        '
        'cmb_etebar
        '
        Me.cmb_etebar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_etebar.FormatString = "N0"
        Me.cmb_etebar.FormattingEnabled = True
        Me.cmb_etebar.Items.AddRange(New Object() {"10", "5", "3", "2", "1"})
        Me.cmb_etebar.Location = New System.Drawing.Point(404, 120)
        Me.cmb_etebar.Name = "cmb_etebar"
        Me.cmb_etebar.Size = New System.Drawing.Size(121, 21)
        Me.cmb_etebar.TabIndex = 41
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(530, 96)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(69, 13)
        Me.Label39.TabIndex = 31
        Me.Label39.Text = "درجه صنفي :"
        '
        'cmb_gno
        '
        Me.cmb_gno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_gno.FormattingEnabled = True
        Me.cmb_gno.Items.AddRange(New Object() {"ب یک", "ب دو", "پایه یکم", "يایه دوم", "پایه سوم", "ویژه"})
        Me.cmb_gno.Location = New System.Drawing.Point(404, 12)
        Me.cmb_gno.Name = "cmb_gno"
        Me.cmb_gno.Size = New System.Drawing.Size(121, 21)
        Me.cmb_gno.TabIndex = 50
        '
        'cmb_daraje
        '
        Me.cmb_daraje.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_daraje.FormattingEnabled = True
        Me.cmb_daraje.Items.AddRange(New Object() {"3", "2", "1", "ممتاز", "لوكس"})
        Me.cmb_daraje.Location = New System.Drawing.Point(404, 93)
        Me.cmb_daraje.Name = "cmb_daraje"
        Me.cmb_daraje.Size = New System.Drawing.Size(121, 21)
        Me.cmb_daraje.TabIndex = 40
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(531, 15)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(76, 13)
        Me.Label44.TabIndex = 62
        Me.Label44.Text = "نوع گواهينامه :"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(531, 228)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(72, 13)
        Me.Label32.TabIndex = 27
        Me.Label32.Text = "رسته صنفی :"
        '
        'cmb_raste
        '
        Me.cmb_raste.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_raste.FormattingEnabled = True
        Me.cmb_raste.Location = New System.Drawing.Point(405, 225)
        Me.cmb_raste.Name = "cmb_raste"
        Me.cmb_raste.Size = New System.Drawing.Size(121, 21)
        Me.cmb_raste.TabIndex = 25
        '
        'lab_shenase
        '
        Me.lab_shenase.AutoSize = True
        Me.lab_shenase.Location = New System.Drawing.Point(311, 15)
        Me.lab_shenase.Name = "lab_shenase"
        Me.lab_shenase.Size = New System.Drawing.Size(82, 13)
        Me.lab_shenase.TabIndex = 25
        Me.lab_shenase.Text = "شناسه صنفی :"
        '
        'txt_shenase
        '
        Me.txt_shenase.Location = New System.Drawing.Point(184, 12)
        Me.txt_shenase.MaxLength = 10
        Me.txt_shenase.Name = "txt_shenase"
        Me.txt_shenase.Size = New System.Drawing.Size(121, 21)
        Me.txt_shenase.TabIndex = 43
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(309, 150)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(76, 13)
        Me.Label37.TabIndex = 23
        Me.Label37.Text = "شماره سریال :"
        '
        'txt_serial
        '
        Me.txt_serial.Location = New System.Drawing.Point(183, 147)
        Me.txt_serial.MaxLength = 10
        Me.txt_serial.Name = "txt_serial"
        Me.txt_serial.Size = New System.Drawing.Size(121, 21)
        Me.txt_serial.TabIndex = 48
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(310, 97)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(66, 13)
        Me.Label33.TabIndex = 19
        Me.Label33.Text = "تاريخ انقضاء :"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(310, 69)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(62, 13)
        Me.Label34.TabIndex = 17
        Me.Label34.Text = "تاريخ صدور :"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(310, 123)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(72, 13)
        Me.Label35.TabIndex = 15
        Me.Label35.Text = "شماره پروانه :"
        '
        'txt_parvane
        '
        Me.txt_parvane.Location = New System.Drawing.Point(183, 120)
        Me.txt_parvane.MaxLength = 10
        Me.txt_parvane.Name = "txt_parvane"
        Me.txt_parvane.Size = New System.Drawing.Size(121, 21)
        Me.txt_parvane.TabIndex = 47
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(530, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "نوع مجوز :"
        '
        'cmb_noepar
        '
        Me.cmb_noepar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_noepar.FormattingEnabled = True
        Me.cmb_noepar.Items.AddRange(New Object() {"تولیدی", "خدمات فنی", "توزیعی", "خدمات", "سیار", "کارت شهری", "کارت فنی"})
        Me.cmb_noepar.Location = New System.Drawing.Point(404, 66)
        Me.cmb_noepar.Name = "cmb_noepar"
        Me.cmb_noepar.Size = New System.Drawing.Size(121, 21)
        Me.cmb_noepar.TabIndex = 39
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(530, 148)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(84, 13)
        Me.Label43.TabIndex = 60
        Me.Label43.Text = "نام واحد صنفی :"
        '
        'chk_tarazo
        '
        Me.chk_tarazo.AutoSize = True
        Me.chk_tarazo.Location = New System.Drawing.Point(75, 229)
        Me.chk_tarazo.Name = "chk_tarazo"
        Me.chk_tarazo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chk_tarazo.Size = New System.Drawing.Size(92, 17)
        Me.chk_tarazo.TabIndex = 35
        Me.chk_tarazo.Text = "ترازوي ديجيتال"
        Me.chk_tarazo.UseVisualStyleBackColor = True
        '
        'txt_namvahed
        '
        Me.txt_namvahed.Location = New System.Drawing.Point(405, 145)
        Me.txt_namvahed.Name = "txt_namvahed"
        Me.txt_namvahed.Size = New System.Drawing.Size(121, 21)
        Me.txt_namvahed.TabIndex = 22
        '
        'chk_sandog
        '
        Me.chk_sandog.AutoSize = True
        Me.chk_sandog.Location = New System.Drawing.Point(41, 202)
        Me.chk_sandog.Name = "chk_sandog"
        Me.chk_sandog.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chk_sandog.Size = New System.Drawing.Size(126, 17)
        Me.chk_sandog.TabIndex = 34
        Me.chk_sandog.Text = "صندوق مكانيزه فروش"
        Me.chk_sandog.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(79, 123)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(91, 13)
        Me.Label26.TabIndex = 47
        Me.Label26.Text = "تعداد شاغلين زن :"
        '
        'txt_shagelzan
        '
        Me.txt_shagelzan.Location = New System.Drawing.Point(15, 120)
        Me.txt_shagelzan.MaxLength = 4
        Me.txt_shagelzan.Name = "txt_shagelzan"
        Me.txt_shagelzan.Size = New System.Drawing.Size(57, 21)
        Me.txt_shagelzan.TabIndex = 31
        '
        'chk_pos
        '
        Me.chk_pos.AutoSize = True
        Me.chk_pos.Location = New System.Drawing.Point(9, 175)
        Me.chk_pos.Name = "chk_pos"
        Me.chk_pos.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chk_pos.Size = New System.Drawing.Size(158, 17)
        Me.chk_pos.TabIndex = 33
        Me.chk_pos.Text = "دستگاه pos كارت خوان بانكي"
        Me.chk_pos.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(78, 94)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(96, 13)
        Me.Label25.TabIndex = 45
        Me.Label25.Text = "تعداد شاغلين مرد :"
        '
        'txt_shagelmard
        '
        Me.txt_shagelmard.Location = New System.Drawing.Point(15, 93)
        Me.txt_shagelmard.MaxLength = 4
        Me.txt_shagelmard.Name = "txt_shagelmard"
        Me.txt_shagelmard.Size = New System.Drawing.Size(57, 21)
        Me.txt_shagelmard.TabIndex = 30
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(79, 69)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(79, 13)
        Me.Label24.TabIndex = 43
        Me.Label24.Text = "متراژ سردخانه :"
        '
        'txt_sard
        '
        Me.txt_sard.Location = New System.Drawing.Point(15, 66)
        Me.txt_sard.MaxLength = 4
        Me.txt_sard.Name = "txt_sard"
        Me.txt_sard.Size = New System.Drawing.Size(57, 21)
        Me.txt_sard.TabIndex = 29
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(79, 42)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(56, 13)
        Me.Label23.TabIndex = 41
        Me.Label23.Text = "متراژ انبار :"
        '
        'txt_anbar
        '
        Me.txt_anbar.Location = New System.Drawing.Point(15, 40)
        Me.txt_anbar.MaxLength = 4
        Me.txt_anbar.Name = "txt_anbar"
        Me.txt_anbar.Size = New System.Drawing.Size(57, 21)
        Me.txt_anbar.TabIndex = 28
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(79, 15)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(60, 13)
        Me.Label22.TabIndex = 39
        Me.Label22.Text = "متراژ واحد :"
        '
        'txt_metr
        '
        Me.txt_metr.Location = New System.Drawing.Point(15, 12)
        Me.txt_metr.MaxLength = 4
        Me.txt_metr.Name = "txt_metr"
        Me.txt_metr.Size = New System.Drawing.Size(57, 21)
        Me.txt_metr.TabIndex = 27
        '
        'cmb_melk
        '
        Me.cmb_melk.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_melk.FormattingEnabled = True
        Me.cmb_melk.Items.AddRange(New Object() {"استیجاری", "ملکی", "وکالتی"})
        Me.cmb_melk.Location = New System.Drawing.Point(405, 12)
        Me.cmb_melk.Name = "cmb_melk"
        Me.cmb_melk.Size = New System.Drawing.Size(121, 21)
        Me.cmb_melk.TabIndex = 18
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(530, 15)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(76, 13)
        Me.Label21.TabIndex = 37
        Me.Label21.Text = "وضعیت تملک :"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(530, 175)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(58, 13)
        Me.Label20.TabIndex = 35
        Me.Label20.Text = "کد پستی :"
        '
        'txt_codeposti
        '
        Me.txt_codeposti.Location = New System.Drawing.Point(405, 172)
        Me.txt_codeposti.MaxLength = 10
        Me.txt_codeposti.Name = "txt_codeposti"
        Me.txt_codeposti.Size = New System.Drawing.Size(121, 21)
        Me.txt_codeposti.TabIndex = 23
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(531, 121)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(60, 13)
        Me.Label19.TabIndex = 33
        Me.Label19.Text = "پلاک ثبتی :"
        '
        'txt_sabti
        '
        Me.txt_sabti.Location = New System.Drawing.Point(469, 118)
        Me.txt_sabti.MaxLength = 10
        Me.txt_sabti.Name = "txt_sabti"
        Me.txt_sabti.Size = New System.Drawing.Size(57, 21)
        Me.txt_sabti.TabIndex = 21
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(531, 95)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(55, 13)
        Me.Label18.TabIndex = 31
        Me.Label18.Text = "پلاک آبی :"
        '
        'txt_pevahed
        '
        Me.txt_pevahed.Location = New System.Drawing.Point(469, 92)
        Me.txt_pevahed.MaxLength = 10
        Me.txt_pevahed.Name = "txt_pevahed"
        Me.txt_pevahed.Size = New System.Drawing.Size(57, 21)
        Me.txt_pevahed.TabIndex = 20
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(530, 42)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(39, 13)
        Me.Label17.TabIndex = 29
        Me.Label17.Text = "آدرس :"
        '
        'txt_advahed
        '
        Me.txt_advahed.Location = New System.Drawing.Point(218, 39)
        Me.txt_advahed.Multiline = True
        Me.txt_advahed.Name = "txt_advahed"
        Me.txt_advahed.Size = New System.Drawing.Size(308, 47)
        Me.txt_advahed.TabIndex = 19
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(531, 203)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(58, 13)
        Me.Label16.TabIndex = 27
        Me.Label16.Text = "شهرداری :"
        '
        'cmb_shahrdari
        '
        Me.cmb_shahrdari.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_shahrdari.FormattingEnabled = True
        Me.cmb_shahrdari.Items.AddRange(New Object() {"10", "9", "8", "7", "6", "5", "4", "3", "2", "1", "سردرود"})
        Me.cmb_shahrdari.Location = New System.Drawing.Point(405, 200)
        Me.cmb_shahrdari.Name = "cmb_shahrdari"
        Me.cmb_shahrdari.Size = New System.Drawing.Size(121, 21)
        Me.cmb_shahrdari.TabIndex = 24
        '
        'txt_mobil
        '
        Me.txt_mobil.Location = New System.Drawing.Point(182, 226)
        Me.txt_mobil.MaxLength = 11
        Me.txt_mobil.Name = "txt_mobil"
        Me.txt_mobil.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_mobil.Size = New System.Drawing.Size(121, 21)
        Me.txt_mobil.TabIndex = 19
        '
        'txt_telmanzel
        '
        Me.txt_telmanzel.Location = New System.Drawing.Point(182, 198)
        Me.txt_telmanzel.MaxLength = 11
        Me.txt_telmanzel.Name = "txt_telmanzel"
        Me.txt_telmanzel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_telmanzel.Size = New System.Drawing.Size(121, 21)
        Me.txt_telmanzel.TabIndex = 18
        '
        'txt_telvahed
        '
        Me.txt_telvahed.Location = New System.Drawing.Point(182, 170)
        Me.txt_telvahed.MaxLength = 11
        Me.txt_telvahed.Name = "txt_telvahed"
        Me.txt_telvahed.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_telvahed.Size = New System.Drawing.Size(121, 21)
        Me.txt_telvahed.TabIndex = 17
        '
        'cmb_tahsil
        '
        Me.cmb_tahsil.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_tahsil.FormattingEnabled = True
        Me.cmb_tahsil.Items.AddRange(New Object() {"ابتدائی", "راهنمائی", "سیکل", "متوسطه", "دیپلم", "فوق دیپلم", "لیسانس", "فوق لیسانس", "دکتری"})
        Me.cmb_tahsil.Location = New System.Drawing.Point(182, 38)
        Me.cmb_tahsil.Name = "cmb_tahsil"
        Me.cmb_tahsil.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmb_tahsil.Size = New System.Drawing.Size(121, 21)
        Me.cmb_tahsil.TabIndex = 12
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(309, 41)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label29.Size = New System.Drawing.Size(82, 13)
        Me.Label29.TabIndex = 35
        Me.Label29.Text = "ميزان تحصيلات :"
        '
        'txt_ttahol
        '
        Me.txt_ttahol.Location = New System.Drawing.Point(246, 91)
        Me.txt_ttahol.MaxLength = 2
        Me.txt_ttahol.Name = "txt_ttahol"
        Me.txt_ttahol.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_ttahol.Size = New System.Drawing.Size(57, 21)
        Me.txt_ttahol.TabIndex = 14
        '
        'cmb_tahol
        '
        Me.cmb_tahol.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_tahol.FormattingEnabled = True
        Me.cmb_tahol.Items.AddRange(New Object() {"متاهل", "مجرد"})
        Me.cmb_tahol.Location = New System.Drawing.Point(182, 64)
        Me.cmb_tahol.Name = "cmb_tahol"
        Me.cmb_tahol.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmb_tahol.Size = New System.Drawing.Size(121, 21)
        Me.cmb_tahol.TabIndex = 13
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(309, 67)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label27.Size = New System.Drawing.Size(73, 13)
        Me.Label27.TabIndex = 25
        Me.Label27.Text = "وضعيت تاهل :"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(531, 229)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label11.Size = New System.Drawing.Size(40, 13)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "صادره :"
        '
        'txt_se3
        '
        Me.txt_se3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_se3.ForeColor = System.Drawing.Color.Red
        Me.txt_se3.FormattingEnabled = True
        Me.txt_se3.Items.AddRange(New Object() {"الف", "ب", "ج", "يك", "دو"})
        Me.txt_se3.Location = New System.Drawing.Point(404, 198)
        Me.txt_se3.Name = "txt_se3"
        Me.txt_se3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_se3.Size = New System.Drawing.Size(40, 21)
        Me.txt_se3.TabIndex = 9
        Me.txt_se3.TabStop = False
        '
        'cmb_sex
        '
        Me.cmb_sex.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_sex.FormattingEnabled = True
        Me.cmb_sex.Items.AddRange(New Object() {"آقا", "خانم"})
        Me.cmb_sex.Location = New System.Drawing.Point(476, 12)
        Me.cmb_sex.Name = "cmb_sex"
        Me.cmb_sex.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmb_sex.Size = New System.Drawing.Size(49, 21)
        Me.cmb_sex.TabIndex = 0
        '
        'txt_se2
        '
        Me.txt_se2.ForeColor = System.Drawing.Color.Red
        Me.txt_se2.Location = New System.Drawing.Point(450, 198)
        Me.txt_se2.MaxLength = 2
        Me.txt_se2.Name = "txt_se2"
        Me.txt_se2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_se2.Size = New System.Drawing.Size(20, 21)
        Me.txt_se2.TabIndex = 8
        Me.txt_se2.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(531, 202)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(94, 13)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "سريال شناسنامه :"
        '
        'txt_se1
        '
        Me.txt_se1.ForeColor = System.Drawing.Color.Red
        Me.txt_se1.Location = New System.Drawing.Point(476, 198)
        Me.txt_se1.MaxLength = 6
        Me.txt_se1.Name = "txt_se1"
        Me.txt_se1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_se1.Size = New System.Drawing.Size(49, 21)
        Me.txt_se1.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(531, 120)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(43, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "نام پدر :"
        '
        'txt_namped
        '
        Me.txt_namped.Location = New System.Drawing.Point(404, 117)
        Me.txt_namped.Name = "txt_namped"
        Me.txt_namped.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_namped.Size = New System.Drawing.Size(121, 21)
        Me.txt_namped.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(531, 173)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(95, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "شماره شناسنامه :"
        '
        'txt_shenas
        '
        Me.txt_shenas.Location = New System.Drawing.Point(404, 170)
        Me.txt_shenas.MaxLength = 10
        Me.txt_shenas.Name = "txt_shenas"
        Me.txt_shenas.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_shenas.Size = New System.Drawing.Size(121, 21)
        Me.txt_shenas.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(531, 147)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(55, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "تاريخ تولد :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(531, 94)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(72, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "نام خانوادگي :"
        '
        'txt_namkha
        '
        Me.txt_namkha.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_namkha.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_namkha.Location = New System.Drawing.Point(404, 91)
        Me.txt_namkha.Name = "txt_namkha"
        Me.txt_namkha.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_namkha.Size = New System.Drawing.Size(121, 21)
        Me.txt_namkha.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(531, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "نام :"
        '
        'txt_nam
        '
        Me.txt_nam.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_nam.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_nam.Location = New System.Drawing.Point(404, 65)
        Me.txt_nam.Name = "txt_nam"
        Me.txt_nam.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_nam.Size = New System.Drawing.Size(121, 21)
        Me.txt_nam.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(531, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "كد ملي :"
        '
        'txt_codemeli
        '
        Me.txt_codemeli.Location = New System.Drawing.Point(404, 39)
        Me.txt_codemeli.MaxLength = 10
        Me.txt_codemeli.Name = "txt_codemeli"
        Me.txt_codemeli.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_codemeli.Size = New System.Drawing.Size(121, 21)
        Me.txt_codemeli.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(531, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "جنسیت :"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Tab_fardi)
        Me.TabControl1.Controls.Add(Me.Tab_vahed)
        Me.TabControl1.Controls.Add(Me.Tab_manzel)
        Me.TabControl1.Controls.Add(Me.Tab_par)
        Me.TabControl1.Controls.Add(Me.Tab_other)
        Me.TabControl1.Controls.Add(Me.Tab_madarek)
        Me.TabControl1.Controls.Add(Me.Tab_print)
        Me.TabControl1.Controls.Add(Me.Tab_mali)
        Me.TabControl1.Controls.Add(Me.Tab_mobasherin)
        Me.TabControl1.Controls.Add(Me.Tab_tozih)
        Me.TabControl1.Location = New System.Drawing.Point(9, 11)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(643, 285)
        Me.TabControl1.TabIndex = 63
        '
        'Tab_fardi
        '
        Me.Tab_fardi.Controls.Add(Me.Label75)
        Me.Tab_fardi.Controls.Add(Me.cmb_khedmat)
        Me.Tab_fardi.Controls.Add(Me.Label72)
        Me.Tab_fardi.Controls.Add(Me.txt_codebime)
        Me.Tab_fardi.Controls.Add(Me.Label4)
        Me.Tab_fardi.Controls.Add(Me.Label15)
        Me.Tab_fardi.Controls.Add(Me.Label40)
        Me.Tab_fardi.Controls.Add(Me.lab_vazyat)
        Me.Tab_fardi.Controls.Add(Me.lab_engeza)
        Me.Tab_fardi.Controls.Add(Me.lab_bedehi)
        Me.Tab_fardi.Controls.Add(Me.txt_sadere)
        Me.Tab_fardi.Controls.Add(Me.lab_id)
        Me.Tab_fardi.Controls.Add(Me.txt_tavalod)
        Me.Tab_fardi.Controls.Add(Me.cmb_noebimeh)
        Me.Tab_fardi.Controls.Add(Me.Label54)
        Me.Tab_fardi.Controls.Add(Me.btn_scanpic)
        Me.Tab_fardi.Controls.Add(Me.btn_uploadpic)
        Me.Tab_fardi.Controls.Add(Me.Label28)
        Me.Tab_fardi.Controls.Add(Me.Label14)
        Me.Tab_fardi.Controls.Add(Me.cmb_tahsil)
        Me.Tab_fardi.Controls.Add(Me.txt_mobil)
        Me.Tab_fardi.Controls.Add(Me.Label29)
        Me.Tab_fardi.Controls.Add(Me.Label13)
        Me.Tab_fardi.Controls.Add(Me.PictureBox1)
        Me.Tab_fardi.Controls.Add(Me.txt_telmanzel)
        Me.Tab_fardi.Controls.Add(Me.txt_ttahol)
        Me.Tab_fardi.Controls.Add(Me.Label12)
        Me.Tab_fardi.Controls.Add(Me.txt_telvahed)
        Me.Tab_fardi.Controls.Add(Me.cmb_tahol)
        Me.Tab_fardi.Controls.Add(Me.Label27)
        Me.Tab_fardi.Controls.Add(Me.Label2)
        Me.Tab_fardi.Controls.Add(Me.Label11)
        Me.Tab_fardi.Controls.Add(Me.cmb_sex)
        Me.Tab_fardi.Controls.Add(Me.txt_se3)
        Me.Tab_fardi.Controls.Add(Me.txt_se2)
        Me.Tab_fardi.Controls.Add(Me.Label10)
        Me.Tab_fardi.Controls.Add(Me.txt_se1)
        Me.Tab_fardi.Controls.Add(Me.txt_codemeli)
        Me.Tab_fardi.Controls.Add(Me.Label3)
        Me.Tab_fardi.Controls.Add(Me.Label9)
        Me.Tab_fardi.Controls.Add(Me.txt_nam)
        Me.Tab_fardi.Controls.Add(Me.txt_namped)
        Me.Tab_fardi.Controls.Add(Me.Label5)
        Me.Tab_fardi.Controls.Add(Me.Label8)
        Me.Tab_fardi.Controls.Add(Me.txt_namkha)
        Me.Tab_fardi.Controls.Add(Me.txt_shenas)
        Me.Tab_fardi.Controls.Add(Me.Label6)
        Me.Tab_fardi.Controls.Add(Me.Label7)
        Me.Tab_fardi.Location = New System.Drawing.Point(4, 22)
        Me.Tab_fardi.Name = "Tab_fardi"
        Me.Tab_fardi.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_fardi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tab_fardi.Size = New System.Drawing.Size(635, 259)
        Me.Tab_fardi.TabIndex = 0
        Me.Tab_fardi.Text = "مشخصات فردی"
        Me.Tab_fardi.UseVisualStyleBackColor = True
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(309, 15)
        Me.Label75.Name = "Label75"
        Me.Label75.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label75.Size = New System.Drawing.Size(80, 13)
        Me.Label75.TabIndex = 87
        Me.Label75.Text = "وضعیت خدمت :"
        '
        'cmb_khedmat
        '
        Me.cmb_khedmat.FormattingEnabled = True
        Me.cmb_khedmat.Items.AddRange(New Object() {"پایان خدمت", "معافیت دائم", "معافیت تحصیلی", "معافیت پزشکی", "سایر"})
        Me.cmb_khedmat.Location = New System.Drawing.Point(182, 11)
        Me.cmb_khedmat.Name = "cmb_khedmat"
        Me.cmb_khedmat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmb_khedmat.Size = New System.Drawing.Size(121, 21)
        Me.cmb_khedmat.TabIndex = 11
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(309, 147)
        Me.Label72.Name = "Label72"
        Me.Label72.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label72.Size = New System.Drawing.Size(67, 13)
        Me.Label72.TabIndex = 85
        Me.Label72.Text = "شماره بیمه :"
        '
        'txt_codebime
        '
        Me.txt_codebime.Location = New System.Drawing.Point(182, 144)
        Me.txt_codebime.Name = "txt_codebime"
        Me.txt_codebime.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_codebime.Size = New System.Drawing.Size(121, 21)
        Me.txt_codebime.TabIndex = 16
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(102, 228)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(42, 13)
        Me.Label4.TabIndex = 83
        Me.Label4.Text = "بدهی :"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(102, 200)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label15.Size = New System.Drawing.Size(66, 13)
        Me.Label15.TabIndex = 82
        Me.Label15.Text = "تاریخ انقضاء :"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(102, 173)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label40.Size = New System.Drawing.Size(48, 13)
        Me.Label40.TabIndex = 81
        Me.Label40.Text = "وضعیت :"
        '
        'lab_vazyat
        '
        Me.lab_vazyat.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_vazyat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lab_vazyat.Location = New System.Drawing.Point(17, 169)
        Me.lab_vazyat.Name = "lab_vazyat"
        Me.lab_vazyat.Size = New System.Drawing.Size(81, 20)
        Me.lab_vazyat.TabIndex = 80
        Me.lab_vazyat.Text = "-"
        Me.lab_vazyat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_engeza
        '
        Me.lab_engeza.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_engeza.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lab_engeza.Location = New System.Drawing.Point(17, 197)
        Me.lab_engeza.Name = "lab_engeza"
        Me.lab_engeza.Size = New System.Drawing.Size(81, 20)
        Me.lab_engeza.TabIndex = 79
        Me.lab_engeza.Text = "-"
        Me.lab_engeza.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_bedehi
        '
        Me.lab_bedehi.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_bedehi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lab_bedehi.Location = New System.Drawing.Point(17, 225)
        Me.lab_bedehi.Name = "lab_bedehi"
        Me.lab_bedehi.Size = New System.Drawing.Size(81, 20)
        Me.lab_bedehi.TabIndex = 78
        Me.lab_bedehi.Text = "0"
        Me.lab_bedehi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_sadere
        '
        Me.txt_sadere.Location = New System.Drawing.Point(404, 226)
        Me.txt_sadere.MaxLength = 10
        Me.txt_sadere.Name = "txt_sadere"
        Me.txt_sadere.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_sadere.Size = New System.Drawing.Size(121, 21)
        Me.txt_sadere.TabIndex = 10
        '
        'lab_id
        '
        Me.lab_id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lab_id.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_id.ForeColor = System.Drawing.Color.Blue
        Me.lab_id.Location = New System.Drawing.Point(17, 147)
        Me.lab_id.Name = "lab_id"
        Me.lab_id.Size = New System.Drawing.Size(81, 19)
        Me.lab_id.TabIndex = 77
        Me.lab_id.Text = "0000"
        Me.lab_id.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_tavalod
        '
        Me.txt_tavalod.Culture = New System.Globalization.CultureInfo("en-US")
        Me.txt_tavalod.Location = New System.Drawing.Point(404, 144)
        Me.txt_tavalod.Mask = "0000/00/00"
        Me.txt_tavalod.Name = "txt_tavalod"
        Me.txt_tavalod.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_tavalod.Size = New System.Drawing.Size(121, 21)
        Me.txt_tavalod.SkipLiterals = False
        Me.txt_tavalod.TabIndex = 5
        '
        'cmb_noebimeh
        '
        Me.cmb_noebimeh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_noebimeh.FormattingEnabled = True
        Me.cmb_noebimeh.Items.AddRange(New Object() {"ندارد", "تامین اجتماعی", "خدمات درمانی", "سازمانهای بیمه ای"})
        Me.cmb_noebimeh.Location = New System.Drawing.Point(182, 118)
        Me.cmb_noebimeh.Name = "cmb_noebimeh"
        Me.cmb_noebimeh.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmb_noebimeh.Size = New System.Drawing.Size(121, 21)
        Me.cmb_noebimeh.TabIndex = 15
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(309, 121)
        Me.Label54.Name = "Label54"
        Me.Label54.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label54.Size = New System.Drawing.Size(71, 13)
        Me.Label54.TabIndex = 76
        Me.Label54.Text = "وضعیت بیمه :"
        '
        'btn_scanpic
        '
        Me.btn_scanpic.BackgroundImage = My.Resources.Resources.scanner
        Me.btn_scanpic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_scanpic.FlatAppearance.BorderSize = 0
        Me.btn_scanpic.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_scanpic.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_scanpic.ImageKey = "(none)"
        Me.btn_scanpic.Location = New System.Drawing.Point(104, 60)
        Me.btn_scanpic.Name = "btn_scanpic"
        Me.btn_scanpic.Size = New System.Drawing.Size(30, 30)
        Me.btn_scanpic.TabIndex = 73
        Me.btn_scanpic.UseVisualStyleBackColor = True
        '
        'btn_uploadpic
        '
        Me.btn_uploadpic.BackgroundImage = My.Resources.Resources.OpenFolder
        Me.btn_uploadpic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_uploadpic.FlatAppearance.BorderSize = 0
        Me.btn_uploadpic.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_uploadpic.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_uploadpic.ImageKey = "(none)"
        Me.btn_uploadpic.Location = New System.Drawing.Point(104, 111)
        Me.btn_uploadpic.Name = "btn_uploadpic"
        Me.btn_uploadpic.Size = New System.Drawing.Size(30, 30)
        Me.btn_uploadpic.TabIndex = 74
        Me.btn_uploadpic.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(309, 93)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label28.Size = New System.Drawing.Size(84, 13)
        Me.Label28.TabIndex = 71
        Me.Label28.Text = "افراد تحت تكفل :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(309, 228)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label14.Size = New System.Drawing.Size(66, 13)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "تلفن همراه :"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(309, 200)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label13.Size = New System.Drawing.Size(60, 13)
        Me.Label13.TabIndex = 17
        Me.Label13.Text = "تلفن منزل :"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(17, 39)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(81, 102)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 37
        Me.PictureBox1.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(309, 173)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label12.Size = New System.Drawing.Size(74, 13)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "تلفن محل كار :"
        '
        'Tab_vahed
        '
        Me.Tab_vahed.Controls.Add(Me.Label82)
        Me.Tab_vahed.Controls.Add(Me.cmb_free)
        Me.Tab_vahed.Controls.Add(Me.list_namvahed)
        Me.Tab_vahed.Controls.Add(Me.Label38)
        Me.Tab_vahed.Controls.Add(Me.txt_shenasemahal)
        Me.Tab_vahed.Controls.Add(Me.lab_isic)
        Me.Tab_vahed.Controls.Add(Me.chk_tarazo)
        Me.Tab_vahed.Controls.Add(Me.Label43)
        Me.Tab_vahed.Controls.Add(Me.chk_sandog)
        Me.Tab_vahed.Controls.Add(Me.cmb_shahrdari)
        Me.Tab_vahed.Controls.Add(Me.chk_pos)
        Me.Tab_vahed.Controls.Add(Me.Label26)
        Me.Tab_vahed.Controls.Add(Me.cmb_raste)
        Me.Tab_vahed.Controls.Add(Me.Label32)
        Me.Tab_vahed.Controls.Add(Me.Label16)
        Me.Tab_vahed.Controls.Add(Me.txt_shagelzan)
        Me.Tab_vahed.Controls.Add(Me.txt_namvahed)
        Me.Tab_vahed.Controls.Add(Me.txt_advahed)
        Me.Tab_vahed.Controls.Add(Me.Label25)
        Me.Tab_vahed.Controls.Add(Me.Label17)
        Me.Tab_vahed.Controls.Add(Me.txt_shagelmard)
        Me.Tab_vahed.Controls.Add(Me.txt_pevahed)
        Me.Tab_vahed.Controls.Add(Me.Label24)
        Me.Tab_vahed.Controls.Add(Me.Label18)
        Me.Tab_vahed.Controls.Add(Me.txt_sard)
        Me.Tab_vahed.Controls.Add(Me.txt_sabti)
        Me.Tab_vahed.Controls.Add(Me.Label23)
        Me.Tab_vahed.Controls.Add(Me.Label19)
        Me.Tab_vahed.Controls.Add(Me.txt_anbar)
        Me.Tab_vahed.Controls.Add(Me.txt_codeposti)
        Me.Tab_vahed.Controls.Add(Me.Label22)
        Me.Tab_vahed.Controls.Add(Me.Label20)
        Me.Tab_vahed.Controls.Add(Me.txt_metr)
        Me.Tab_vahed.Controls.Add(Me.cmb_melk)
        Me.Tab_vahed.Controls.Add(Me.Label21)
        Me.Tab_vahed.Location = New System.Drawing.Point(4, 22)
        Me.Tab_vahed.Name = "Tab_vahed"
        Me.Tab_vahed.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_vahed.Size = New System.Drawing.Size(635, 259)
        Me.Tab_vahed.TabIndex = 1
        Me.Tab_vahed.Text = "محل كسب"
        Me.Tab_vahed.UseVisualStyleBackColor = True
        '
        'cmb_free
        '
        Me.cmb_free.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_free.FormattingEnabled = True
        Me.cmb_free.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.cmb_free.Location = New System.Drawing.Point(15, 147)
        Me.cmb_free.Name = "cmb_free"
        Me.cmb_free.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmb_free.Size = New System.Drawing.Size(57, 21)
        Me.cmb_free.TabIndex = 32
        '
        'list_namvahed
        '
        Me.list_namvahed.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.list_namvahed.ForeColor = System.Drawing.Color.Red
        Me.list_namvahed.FormattingEnabled = True
        Me.list_namvahed.Location = New System.Drawing.Point(218, 147)
        Me.list_namvahed.Name = "list_namvahed"
        Me.list_namvahed.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.list_namvahed.Size = New System.Drawing.Size(175, 78)
        Me.list_namvahed.TabIndex = 64
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(281, 95)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(73, 13)
        Me.Label38.TabIndex = 63
        Me.Label38.Text = "شناسه محل :"
        '
        'txt_shenasemahal
        '
        Me.txt_shenasemahal.Location = New System.Drawing.Point(218, 92)
        Me.txt_shenasemahal.Name = "txt_shenasemahal"
        Me.txt_shenasemahal.Size = New System.Drawing.Size(57, 21)
        Me.txt_shenasemahal.TabIndex = 26
        '
        'lab_isic
        '
        Me.lab_isic.Location = New System.Drawing.Point(327, 228)
        Me.lab_isic.Name = "lab_isic"
        Me.lab_isic.Size = New System.Drawing.Size(72, 13)
        Me.lab_isic.TabIndex = 61
        '
        'Tab_manzel
        '
        Me.Tab_manzel.Controls.Add(Me.cmb_maskan)
        Me.Tab_manzel.Controls.Add(Me.Label36)
        Me.Tab_manzel.Controls.Add(Me.txt_admanzel)
        Me.Tab_manzel.Controls.Add(Me.Label30)
        Me.Tab_manzel.Controls.Add(Me.Label31)
        Me.Tab_manzel.Controls.Add(Me.txt_pemanzel)
        Me.Tab_manzel.Location = New System.Drawing.Point(4, 22)
        Me.Tab_manzel.Name = "Tab_manzel"
        Me.Tab_manzel.Size = New System.Drawing.Size(635, 259)
        Me.Tab_manzel.TabIndex = 7
        Me.Tab_manzel.Text = "محل سكونت"
        Me.Tab_manzel.UseVisualStyleBackColor = True
        '
        'cmb_maskan
        '
        Me.cmb_maskan.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_maskan.FormattingEnabled = True
        Me.cmb_maskan.Items.AddRange(New Object() {"مالک", "مستاجر"})
        Me.cmb_maskan.Location = New System.Drawing.Point(404, 12)
        Me.cmb_maskan.Name = "cmb_maskan"
        Me.cmb_maskan.Size = New System.Drawing.Size(121, 21)
        Me.cmb_maskan.TabIndex = 34
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(531, 15)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(83, 13)
        Me.Label36.TabIndex = 68
        Me.Label36.Text = "وضعیت مسکن :"
        '
        'Tab_par
        '
        Me.Tab_par.Controls.Add(Me.Label71)
        Me.Tab_par.Controls.Add(Me.cmb_tatil)
        Me.Tab_par.Controls.Add(Me.txt_egdam)
        Me.Tab_par.Controls.Add(Me.Label61)
        Me.Tab_par.Controls.Add(Me.Label41)
        Me.Tab_par.Controls.Add(Me.cmb_vazyat)
        Me.Tab_par.Controls.Add(Me.Label60)
        Me.Tab_par.Controls.Add(Me.cmb_shakhs)
        Me.Tab_par.Controls.Add(Me.txt_engeza)
        Me.Tab_par.Controls.Add(Me.txt_sodor)
        Me.Tab_par.Controls.Add(Me.Label1)
        Me.Tab_par.Controls.Add(Me.cmb_noepar)
        Me.Tab_par.Controls.Add(Me.txt_parvane)
        Me.Tab_par.Controls.Add(Me.Label35)
        Me.Tab_par.Controls.Add(Me.Label34)
        Me.Tab_par.Controls.Add(Me.Label42)
        Me.Tab_par.Controls.Add(Me.Label33)
        Me.Tab_par.Controls.Add(Me.cmb_etebar)
        Me.Tab_par.Controls.Add(Me.txt_serial)
        Me.Tab_par.Controls.Add(Me.Label39)
        Me.Tab_par.Controls.Add(Me.Label37)
        Me.Tab_par.Controls.Add(Me.txt_shenase)
        Me.Tab_par.Controls.Add(Me.cmb_daraje)
        Me.Tab_par.Controls.Add(Me.lab_shenase)
        Me.Tab_par.Location = New System.Drawing.Point(4, 22)
        Me.Tab_par.Name = "Tab_par"
        Me.Tab_par.Size = New System.Drawing.Size(635, 259)
        Me.Tab_par.TabIndex = 3
        Me.Tab_par.Text = "مشخصات مجوز"
        Me.Tab_par.UseVisualStyleBackColor = True
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(530, 150)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(59, 13)
        Me.Label71.TabIndex = 84
        Me.Label71.Text = "روز تعطیل :"
        '
        'cmb_tatil
        '
        Me.cmb_tatil.FormattingEnabled = True
        Me.cmb_tatil.Items.AddRange(New Object() {"شنبه", "یکشنبه", "دوشنبه", "سه شنبه", "چهارشنبه", "پنجشنبه", "جمعه"})
        Me.cmb_tatil.Location = New System.Drawing.Point(404, 147)
        Me.cmb_tatil.Name = "cmb_tatil"
        Me.cmb_tatil.Size = New System.Drawing.Size(121, 21)
        Me.cmb_tatil.TabIndex = 42
        '
        'txt_egdam
        '
        Me.txt_egdam.Culture = New System.Globalization.CultureInfo("en-US")
        Me.txt_egdam.Location = New System.Drawing.Point(184, 39)
        Me.txt_egdam.Mask = "0000/00/00"
        Me.txt_egdam.Name = "txt_egdam"
        Me.txt_egdam.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_egdam.Size = New System.Drawing.Size(121, 21)
        Me.txt_egdam.SkipLiterals = False
        Me.txt_egdam.TabIndex = 44
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(311, 42)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(62, 13)
        Me.Label61.TabIndex = 82
        Me.Label61.Text = "تاريخ اقدام :"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(531, 15)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label41.Size = New System.Drawing.Size(48, 13)
        Me.Label41.TabIndex = 81
        Me.Label41.Text = "وضعيت :"
        '
        'cmb_vazyat
        '
        Me.cmb_vazyat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_vazyat.FormattingEnabled = True
        Me.cmb_vazyat.Items.AddRange(New Object() {"فعال", "اقدام", "تمدید", "تغییرمحل", "باطل", "حذف"})
        Me.cmb_vazyat.Location = New System.Drawing.Point(404, 12)
        Me.cmb_vazyat.Name = "cmb_vazyat"
        Me.cmb_vazyat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmb_vazyat.Size = New System.Drawing.Size(121, 21)
        Me.cmb_vazyat.TabIndex = 37
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(530, 42)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(55, 13)
        Me.Label60.TabIndex = 79
        Me.Label60.Text = "شخصیت :"
        '
        'cmb_shakhs
        '
        Me.cmb_shakhs.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_shakhs.FormattingEnabled = True
        Me.cmb_shakhs.Items.AddRange(New Object() {"حقیقی", "حقوقی"})
        Me.cmb_shakhs.Location = New System.Drawing.Point(404, 39)
        Me.cmb_shakhs.Name = "cmb_shakhs"
        Me.cmb_shakhs.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmb_shakhs.Size = New System.Drawing.Size(121, 21)
        Me.cmb_shakhs.TabIndex = 38
        '
        'txt_engeza
        '
        Me.txt_engeza.Culture = New System.Globalization.CultureInfo("en-US")
        Me.txt_engeza.Location = New System.Drawing.Point(183, 93)
        Me.txt_engeza.Mask = "0000/00/00"
        Me.txt_engeza.Name = "txt_engeza"
        Me.txt_engeza.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_engeza.Size = New System.Drawing.Size(121, 21)
        Me.txt_engeza.SkipLiterals = False
        Me.txt_engeza.TabIndex = 46
        '
        'txt_sodor
        '
        Me.txt_sodor.Culture = New System.Globalization.CultureInfo("en-US")
        Me.txt_sodor.Location = New System.Drawing.Point(183, 66)
        Me.txt_sodor.Mask = "0000/00/00"
        Me.txt_sodor.Name = "txt_sodor"
        Me.txt_sodor.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_sodor.Size = New System.Drawing.Size(121, 21)
        Me.txt_sodor.SkipLiterals = False
        Me.txt_sodor.TabIndex = 45
        '
        'Tab_other
        '
        Me.Tab_other.Controls.Add(Me.txt_tip)
        Me.Tab_other.Controls.Add(Me.txt_datefani)
        Me.Tab_other.Controls.Add(Me.Label80)
        Me.Tab_other.Controls.Add(Me.txt_datebime)
        Me.Tab_other.Controls.Add(Me.Label79)
        Me.Tab_other.Controls.Add(Me.Label78)
        Me.Tab_other.Controls.Add(Me.cmb_noepelak)
        Me.Tab_other.Controls.Add(Me.Label77)
        Me.Tab_other.Controls.Add(Me.txt_model)
        Me.Tab_other.Controls.Add(Me.Label76)
        Me.Tab_other.Controls.Add(Me.cmb_nosokht)
        Me.Tab_other.Controls.Add(Me.Label74)
        Me.Tab_other.Controls.Add(Me.txt_zarfiat)
        Me.Tab_other.Controls.Add(Me.Label73)
        Me.Tab_other.Controls.Add(Me.cmb_getebar)
        Me.Tab_other.Controls.Add(Me.txt_pe4)
        Me.Tab_other.Controls.Add(Me.cmb_pe2)
        Me.Tab_other.Controls.Add(Me.txt_pe1)
        Me.Tab_other.Controls.Add(Me.Label70)
        Me.Tab_other.Controls.Add(Me.Label69)
        Me.Tab_other.Controls.Add(Me.Label68)
        Me.Tab_other.Controls.Add(Me.Label67)
        Me.Tab_other.Controls.Add(Me.Label66)
        Me.Tab_other.Controls.Add(Me.Label65)
        Me.Tab_other.Controls.Add(Me.btn_form6)
        Me.Tab_other.Controls.Add(Me.btn_form5)
        Me.Tab_other.Controls.Add(Me.btn_form4)
        Me.Tab_other.Controls.Add(Me.btn_form3)
        Me.Tab_other.Controls.Add(Me.btn_form2)
        Me.Tab_other.Controls.Add(Me.btn_form1)
        Me.Tab_other.Controls.Add(Me.Label63)
        Me.Tab_other.Controls.Add(Me.txt_gdate)
        Me.Tab_other.Controls.Add(Me.Label53)
        Me.Tab_other.Controls.Add(Me.txt_cartesokht)
        Me.Tab_other.Controls.Add(Me.Label52)
        Me.Tab_other.Controls.Add(Me.txt_vin)
        Me.Tab_other.Controls.Add(Me.Label51)
        Me.Tab_other.Controls.Add(Me.txt_shasi)
        Me.Tab_other.Controls.Add(Me.Label50)
        Me.Tab_other.Controls.Add(Me.txt_motor)
        Me.Tab_other.Controls.Add(Me.Label48)
        Me.Tab_other.Controls.Add(Me.Label49)
        Me.Tab_other.Controls.Add(Me.Label46)
        Me.Tab_other.Controls.Add(Me.cmb_gno)
        Me.Tab_other.Controls.Add(Me.cmb_gsadere)
        Me.Tab_other.Controls.Add(Me.Label44)
        Me.Tab_other.Controls.Add(Me.cmb_khodro)
        Me.Tab_other.Controls.Add(Me.Label45)
        Me.Tab_other.Controls.Add(Me.txt_pekhodro)
        Me.Tab_other.Controls.Add(Me.Label47)
        Me.Tab_other.Controls.Add(Me.txt_gserial)
        Me.Tab_other.Controls.Add(Me.btn_driverpar)
        Me.Tab_other.Location = New System.Drawing.Point(4, 22)
        Me.Tab_other.Name = "Tab_other"
        Me.Tab_other.Size = New System.Drawing.Size(635, 259)
        Me.Tab_other.TabIndex = 6
        Me.Tab_other.Text = "ساير"
        Me.Tab_other.UseVisualStyleBackColor = True
        '
        'txt_tip
        '
        Me.txt_tip.Location = New System.Drawing.Point(182, 66)
        Me.txt_tip.Name = "txt_tip"
        Me.txt_tip.Size = New System.Drawing.Size(58, 21)
        Me.txt_tip.TabIndex = 111
        '
        'txt_datefani
        '
        Me.txt_datefani.Culture = New System.Globalization.CultureInfo("en-US")
        Me.txt_datefani.Location = New System.Drawing.Point(182, 201)
        Me.txt_datefani.Mask = "0000/00/00"
        Me.txt_datefani.Name = "txt_datefani"
        Me.txt_datefani.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_datefani.Size = New System.Drawing.Size(121, 21)
        Me.txt_datefani.SkipLiterals = False
        Me.txt_datefani.TabIndex = 69
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(309, 205)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(73, 13)
        Me.Label80.TabIndex = 110
        Me.Label80.Text = "انقضاء معاینه :"
        '
        'txt_datebime
        '
        Me.txt_datebime.Culture = New System.Globalization.CultureInfo("en-US")
        Me.txt_datebime.Location = New System.Drawing.Point(182, 174)
        Me.txt_datebime.Mask = "0000/00/00"
        Me.txt_datebime.Name = "txt_datebime"
        Me.txt_datebime.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_datebime.Size = New System.Drawing.Size(121, 21)
        Me.txt_datebime.SkipLiterals = False
        Me.txt_datebime.TabIndex = 68
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(309, 178)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(65, 13)
        Me.Label79.TabIndex = 108
        Me.Label79.Text = "انقضاء بیمه :"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(310, 42)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(53, 13)
        Me.Label78.TabIndex = 107
        Me.Label78.Text = "نوع پلاک :"
        '
        'cmb_noepelak
        '
        Me.cmb_noepelak.FormattingEnabled = True
        Me.cmb_noepelak.Items.AddRange(New Object() {"شخصی", "عمومی"})
        Me.cmb_noepelak.Location = New System.Drawing.Point(182, 39)
        Me.cmb_noepelak.Name = "cmb_noepelak"
        Me.cmb_noepelak.Size = New System.Drawing.Size(121, 21)
        Me.cmb_noepelak.TabIndex = 63
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(310, 69)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(60, 13)
        Me.Label77.TabIndex = 105
        Me.Label77.Text = "مدل - تیپ :"
        '
        'txt_model
        '
        Me.txt_model.Location = New System.Drawing.Point(245, 66)
        Me.txt_model.Name = "txt_model"
        Me.txt_model.Size = New System.Drawing.Size(58, 21)
        Me.txt_model.TabIndex = 64
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(310, 15)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(65, 13)
        Me.Label76.TabIndex = 103
        Me.Label76.Text = "نوع سوخت :"
        '
        'cmb_nosokht
        '
        Me.cmb_nosokht.FormattingEnabled = True
        Me.cmb_nosokht.Items.AddRange(New Object() {"بنزین", "گازوئیل", "دوگانه"})
        Me.cmb_nosokht.Location = New System.Drawing.Point(182, 12)
        Me.cmb_nosokht.Name = "cmb_nosokht"
        Me.cmb_nosokht.Size = New System.Drawing.Size(121, 21)
        Me.cmb_nosokht.TabIndex = 62
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(310, 150)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(74, 13)
        Me.Label74.TabIndex = 102
        Me.Label74.Text = "ظرفیت خودرو :"
        '
        'txt_zarfiat
        '
        Me.txt_zarfiat.Location = New System.Drawing.Point(182, 147)
        Me.txt_zarfiat.Name = "txt_zarfiat"
        Me.txt_zarfiat.Size = New System.Drawing.Size(121, 21)
        Me.txt_zarfiat.TabIndex = 67
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(531, 123)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(39, 13)
        Me.Label73.TabIndex = 100
        Me.Label73.Text = "اعتبار :"
        '
        'cmb_getebar
        '
        Me.cmb_getebar.FormattingEnabled = True
        Me.cmb_getebar.Items.AddRange(New Object() {"1", "2", "5", "10"})
        Me.cmb_getebar.Location = New System.Drawing.Point(404, 120)
        Me.cmb_getebar.Name = "cmb_getebar"
        Me.cmb_getebar.Size = New System.Drawing.Size(121, 21)
        Me.cmb_getebar.TabIndex = 54
        '
        'txt_pe4
        '
        Me.txt_pe4.Location = New System.Drawing.Point(503, 175)
        Me.txt_pe4.Name = "txt_pe4"
        Me.txt_pe4.Size = New System.Drawing.Size(22, 21)
        Me.txt_pe4.TabIndex = 59
        Me.txt_pe4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmb_pe2
        '
        Me.cmb_pe2.FormattingEnabled = True
        Me.cmb_pe2.Items.AddRange(New Object() {"", "الف", "ب", "پ", "ت", "ث", "ج", "چ", "ح", "خ", "د", "ذ", "ر", "ز", "ژ", "س", "ش", "ص", "ض", "ط", "ظ", "ع", "غ", "ف", "ق", "ک", "گ", "ل", "م", "ن", "و", "ه", "ی"})
        Me.cmb_pe2.Location = New System.Drawing.Point(427, 175)
        Me.cmb_pe2.Name = "cmb_pe2"
        Me.cmb_pe2.Size = New System.Drawing.Size(37, 21)
        Me.cmb_pe2.TabIndex = 57
        '
        'txt_pe1
        '
        Me.txt_pe1.Location = New System.Drawing.Point(404, 175)
        Me.txt_pe1.Name = "txt_pe1"
        Me.txt_pe1.Size = New System.Drawing.Size(22, 21)
        Me.txt_pe1.TabIndex = 56
        Me.txt_pe1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(60, 190)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(90, 13)
        Me.Label70.TabIndex = 98
        Me.Label70.Text = "تعهدنامه اشتغال :"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(60, 157)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(113, 13)
        Me.Label69.TabIndex = 97
        Me.Label69.Text = "تقاضای پروانه اشتغال :"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(60, 121)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(118, 13)
        Me.Label68.TabIndex = 96
        Me.Label68.Text = "پروانه فعالیت و اشتغال :"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(60, 85)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(90, 13)
        Me.Label67.TabIndex = 95
        Me.Label67.Text = "تعهد نامه فعالیت :"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(60, 49)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(110, 13)
        Me.Label66.TabIndex = 94
        Me.Label66.Text = "تقاضای پروانه فعالیت :"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(60, 15)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(75, 13)
        Me.Label65.TabIndex = 93
        Me.Label65.Text = "اطلاعات اولیه :"
        '
        'btn_form6
        '
        Me.btn_form6.BackColor = System.Drawing.Color.White
        Me.btn_form6.BackgroundImage = My.Resources.Resources.printer
        Me.btn_form6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_form6.FlatAppearance.BorderSize = 0
        Me.btn_form6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_form6.ImageKey = "(none)"
        Me.btn_form6.Location = New System.Drawing.Point(24, 181)
        Me.btn_form6.Name = "btn_form6"
        Me.btn_form6.Size = New System.Drawing.Size(30, 30)
        Me.btn_form6.TabIndex = 75
        Me.btn_form6.UseVisualStyleBackColor = False
        '
        'btn_form5
        '
        Me.btn_form5.BackColor = System.Drawing.Color.White
        Me.btn_form5.BackgroundImage = My.Resources.Resources.printer
        Me.btn_form5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_form5.FlatAppearance.BorderSize = 0
        Me.btn_form5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_form5.ImageKey = "(none)"
        Me.btn_form5.Location = New System.Drawing.Point(24, 148)
        Me.btn_form5.Name = "btn_form5"
        Me.btn_form5.Size = New System.Drawing.Size(30, 30)
        Me.btn_form5.TabIndex = 74
        Me.btn_form5.UseVisualStyleBackColor = False
        '
        'btn_form4
        '
        Me.btn_form4.BackColor = System.Drawing.Color.White
        Me.btn_form4.BackgroundImage = My.Resources.Resources.printer
        Me.btn_form4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_form4.FlatAppearance.BorderSize = 0
        Me.btn_form4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_form4.ImageKey = "(none)"
        Me.btn_form4.Location = New System.Drawing.Point(24, 112)
        Me.btn_form4.Name = "btn_form4"
        Me.btn_form4.Size = New System.Drawing.Size(30, 30)
        Me.btn_form4.TabIndex = 73
        Me.btn_form4.UseVisualStyleBackColor = False
        '
        'btn_form3
        '
        Me.btn_form3.BackColor = System.Drawing.Color.White
        Me.btn_form3.BackgroundImage = My.Resources.Resources.printer
        Me.btn_form3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_form3.FlatAppearance.BorderSize = 0
        Me.btn_form3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_form3.ImageKey = "(none)"
        Me.btn_form3.Location = New System.Drawing.Point(24, 76)
        Me.btn_form3.Name = "btn_form3"
        Me.btn_form3.Size = New System.Drawing.Size(30, 30)
        Me.btn_form3.TabIndex = 72
        Me.btn_form3.UseVisualStyleBackColor = False
        '
        'btn_form2
        '
        Me.btn_form2.BackColor = System.Drawing.Color.White
        Me.btn_form2.BackgroundImage = My.Resources.Resources.printer
        Me.btn_form2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_form2.FlatAppearance.BorderSize = 0
        Me.btn_form2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_form2.ImageKey = "(none)"
        Me.btn_form2.Location = New System.Drawing.Point(24, 40)
        Me.btn_form2.Name = "btn_form2"
        Me.btn_form2.Size = New System.Drawing.Size(30, 30)
        Me.btn_form2.TabIndex = 71
        Me.btn_form2.UseVisualStyleBackColor = False
        '
        'btn_form1
        '
        Me.btn_form1.BackColor = System.Drawing.Color.White
        Me.btn_form1.BackgroundImage = My.Resources.Resources.printer
        Me.btn_form1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_form1.FlatAppearance.BorderSize = 0
        Me.btn_form1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_form1.ImageKey = "(none)"
        Me.btn_form1.Location = New System.Drawing.Point(24, 6)
        Me.btn_form1.Name = "btn_form1"
        Me.btn_form1.Size = New System.Drawing.Size(30, 30)
        Me.btn_form1.TabIndex = 70
        Me.btn_form1.UseVisualStyleBackColor = False
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(60, 226)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(101, 13)
        Me.Label63.TabIndex = 86
        Me.Label63.Text = "پروانه فعالیت راننده :"
        '
        'txt_gdate
        '
        Me.txt_gdate.Culture = New System.Globalization.CultureInfo("en-US")
        Me.txt_gdate.Location = New System.Drawing.Point(404, 93)
        Me.txt_gdate.Mask = "0000/00/00"
        Me.txt_gdate.Name = "txt_gdate"
        Me.txt_gdate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_gdate.Size = New System.Drawing.Size(121, 21)
        Me.txt_gdate.SkipLiterals = False
        Me.txt_gdate.TabIndex = 53
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(310, 123)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(71, 13)
        Me.Label53.TabIndex = 84
        Me.Label53.Text = "کارت سوخت :"
        '
        'txt_cartesokht
        '
        Me.txt_cartesokht.Location = New System.Drawing.Point(182, 120)
        Me.txt_cartesokht.Name = "txt_cartesokht"
        Me.txt_cartesokht.Size = New System.Drawing.Size(121, 21)
        Me.txt_cartesokht.TabIndex = 66
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(310, 96)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(59, 13)
        Me.Label52.TabIndex = 82
        Me.Label52.Text = "وین خودرو :"
        '
        'txt_vin
        '
        Me.txt_vin.Location = New System.Drawing.Point(182, 93)
        Me.txt_vin.Name = "txt_vin"
        Me.txt_vin.Size = New System.Drawing.Size(121, 21)
        Me.txt_vin.TabIndex = 65
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(532, 232)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(83, 13)
        Me.Label51.TabIndex = 80
        Me.Label51.Text = "شماره شاسی :"
        '
        'txt_shasi
        '
        Me.txt_shasi.Location = New System.Drawing.Point(404, 229)
        Me.txt_shasi.Name = "txt_shasi"
        Me.txt_shasi.Size = New System.Drawing.Size(121, 21)
        Me.txt_shasi.TabIndex = 61
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(532, 205)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(70, 13)
        Me.Label50.TabIndex = 78
        Me.Label50.Text = "شماره موتور :"
        '
        'txt_motor
        '
        Me.txt_motor.Location = New System.Drawing.Point(404, 202)
        Me.txt_motor.Name = "txt_motor"
        Me.txt_motor.Size = New System.Drawing.Size(121, 21)
        Me.txt_motor.TabIndex = 60
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(531, 96)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(62, 13)
        Me.Label48.TabIndex = 76
        Me.Label48.Text = "تاریخ صدور :"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(531, 42)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(91, 13)
        Me.Label49.TabIndex = 74
        Me.Label49.Text = "شماره گواهينامه :"
        '
        'btn_driverpar
        '
        Me.btn_driverpar.BackColor = System.Drawing.Color.White
        Me.btn_driverpar.BackgroundImage = My.Resources.Resources.printer
        Me.btn_driverpar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_driverpar.FlatAppearance.BorderSize = 0
        Me.btn_driverpar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_driverpar.ImageKey = "(none)"
        Me.btn_driverpar.Location = New System.Drawing.Point(24, 217)
        Me.btn_driverpar.Name = "btn_driverpar"
        Me.btn_driverpar.Size = New System.Drawing.Size(30, 30)
        Me.btn_driverpar.TabIndex = 76
        Me.btn_driverpar.UseVisualStyleBackColor = False
        '
        'Tab_madarek
        '
        Me.Tab_madarek.Controls.Add(Me.btn_scan_madarek)
        Me.Tab_madarek.Controls.Add(Me.btn_del_madarek)
        Me.Tab_madarek.Controls.Add(Me.btn_upload_madarek)
        Me.Tab_madarek.Controls.Add(Me.list_peyvast)
        Me.Tab_madarek.Controls.Add(Me.chk_selectall)
        Me.Tab_madarek.Controls.Add(Me.list_madarek)
        Me.Tab_madarek.Location = New System.Drawing.Point(4, 22)
        Me.Tab_madarek.Name = "Tab_madarek"
        Me.Tab_madarek.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_madarek.Size = New System.Drawing.Size(635, 259)
        Me.Tab_madarek.TabIndex = 2
        Me.Tab_madarek.Text = "مدارک"
        Me.Tab_madarek.UseVisualStyleBackColor = True
        '
        'btn_scan_madarek
        '
        Me.btn_scan_madarek.BackgroundImage = My.Resources.Resources.scanner
        Me.btn_scan_madarek.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_scan_madarek.FlatAppearance.BorderSize = 0
        Me.btn_scan_madarek.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_scan_madarek.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_scan_madarek.ImageKey = "(none)"
        Me.btn_scan_madarek.Location = New System.Drawing.Point(83, 8)
        Me.btn_scan_madarek.Name = "btn_scan_madarek"
        Me.btn_scan_madarek.Size = New System.Drawing.Size(30, 30)
        Me.btn_scan_madarek.TabIndex = 74
        Me.btn_scan_madarek.UseVisualStyleBackColor = True
        '
        'btn_del_madarek
        '
        Me.btn_del_madarek.BackgroundImage = My.Resources.Resources.del1
        Me.btn_del_madarek.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_del_madarek.FlatAppearance.BorderSize = 0
        Me.btn_del_madarek.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_del_madarek.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_del_madarek.ImageKey = "(none)"
        Me.btn_del_madarek.Location = New System.Drawing.Point(11, 8)
        Me.btn_del_madarek.Name = "btn_del_madarek"
        Me.btn_del_madarek.Size = New System.Drawing.Size(30, 30)
        Me.btn_del_madarek.TabIndex = 76
        Me.btn_del_madarek.UseVisualStyleBackColor = True
        '
        'btn_upload_madarek
        '
        Me.btn_upload_madarek.BackgroundImage = My.Resources.Resources.OpenFolder
        Me.btn_upload_madarek.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_upload_madarek.FlatAppearance.BorderSize = 0
        Me.btn_upload_madarek.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_upload_madarek.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_upload_madarek.ImageKey = "(none)"
        Me.btn_upload_madarek.Location = New System.Drawing.Point(47, 8)
        Me.btn_upload_madarek.Name = "btn_upload_madarek"
        Me.btn_upload_madarek.Size = New System.Drawing.Size(30, 30)
        Me.btn_upload_madarek.TabIndex = 75
        Me.btn_upload_madarek.UseVisualStyleBackColor = True
        '
        'list_peyvast
        '
        Me.list_peyvast.BackColor = System.Drawing.SystemColors.Window
        Me.list_peyvast.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader18})
        Me.list_peyvast.FullRowSelect = True
        Me.list_peyvast.LargeImageList = Me.ImageList1
        Me.list_peyvast.Location = New System.Drawing.Point(7, 41)
        Me.list_peyvast.Name = "list_peyvast"
        Me.list_peyvast.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.list_peyvast.RightToLeftLayout = True
        Me.list_peyvast.Size = New System.Drawing.Size(410, 212)
        Me.list_peyvast.SmallImageList = Me.ImageList1
        Me.list_peyvast.TabIndex = 67
        Me.list_peyvast.UseCompatibleStateImageBehavior = False
        Me.ColumnHeader18.Width = 64
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(91, 128)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'chk_selectall
        '
        Me.chk_selectall.AutoSize = True
        Me.chk_selectall.Location = New System.Drawing.Point(548, 16)
        Me.chk_selectall.Name = "chk_selectall"
        Me.chk_selectall.Size = New System.Drawing.Size(79, 17)
        Me.chk_selectall.TabIndex = 66
        Me.chk_selectall.Text = "انتخاب همه"
        Me.chk_selectall.UseVisualStyleBackColor = True
        '
        'Tab_print
        '
        Me.Tab_print.Controls.Add(Me.chk_bedehi)
        Me.Tab_print.Controls.Add(Me.list_andikator)
        Me.Tab_print.Controls.Add(Me.cmb_noename)
        Me.Tab_print.Controls.Add(Me.btn_addname)
        Me.Tab_print.Location = New System.Drawing.Point(4, 22)
        Me.Tab_print.Name = "Tab_print"
        Me.Tab_print.Size = New System.Drawing.Size(635, 259)
        Me.Tab_print.TabIndex = 4
        Me.Tab_print.Text = "مكاتبات"
        Me.Tab_print.UseVisualStyleBackColor = True
        '
        'chk_bedehi
        '
        Me.chk_bedehi.AutoSize = True
        Me.chk_bedehi.Checked = True
        Me.chk_bedehi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_bedehi.Location = New System.Drawing.Point(14, 14)
        Me.chk_bedehi.Name = "chk_bedehi"
        Me.chk_bedehi.Size = New System.Drawing.Size(90, 17)
        Me.chk_bedehi.TabIndex = 80
        Me.chk_bedehi.Text = "هشدار بدهی"
        Me.chk_bedehi.UseVisualStyleBackColor = True
        '
        'list_andikator
        '
        Me.list_andikator.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader11, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.list_andikator.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.list_andikator.FullRowSelect = True
        Me.list_andikator.HideSelection = False
        Me.list_andikator.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.list_andikator.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem3})
        Me.list_andikator.Location = New System.Drawing.Point(12, 42)
        Me.list_andikator.Name = "list_andikator"
        Me.list_andikator.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.list_andikator.RightToLeftLayout = True
        Me.list_andikator.Size = New System.Drawing.Size(612, 204)
        Me.list_andikator.TabIndex = 79
        Me.list_andikator.UseCompatibleStateImageBehavior = False
        Me.list_andikator.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "ردیف"
        Me.ColumnHeader6.Width = 0
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "نوع"
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "شماره"
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "تاریخ"
        Me.ColumnHeader11.Width = 80
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "صاحب"
        Me.ColumnHeader9.Width = 200
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "موضوع"
        Me.ColumnHeader10.Width = 220
        '
        'cmb_noename
        '
        Me.cmb_noename.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_noename.FormattingEnabled = True
        Me.cmb_noename.Items.AddRange(New Object() {"تقاضانامه", "استعلام شهرداری", "استعلام دارایی", "استعلام بهداشت", "سوء پیشینه", "تست مرفین", "معرفی اماکن", "تعهد اماکن", "سابقه صنفی", "آزمون فنی و حرفه ای", "آموزش احکام تجارت", "گواهی دردست اقدام", "گواهی اصالت پروانه", "گواهی ابطال پروانه", "بخشودگی جرائم بیمه", "اخطار", "تسهیلات مشاغل خانگی", "کارت بهداشت", "تعهد اجاره نامه عادی"})
        Me.cmb_noename.Location = New System.Drawing.Point(488, 12)
        Me.cmb_noename.Name = "cmb_noename"
        Me.cmb_noename.Size = New System.Drawing.Size(136, 21)
        Me.cmb_noename.TabIndex = 20
        '
        'btn_addname
        '
        Me.btn_addname.BackColor = System.Drawing.Color.Transparent
        Me.btn_addname.BackgroundImage = My.Resources.Resources.Add
        Me.btn_addname.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_addname.FlatAppearance.BorderSize = 0
        Me.btn_addname.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_addname.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_addname.ImageKey = "(none)"
        Me.btn_addname.Location = New System.Drawing.Point(450, 6)
        Me.btn_addname.Name = "btn_addname"
        Me.btn_addname.Size = New System.Drawing.Size(30, 30)
        Me.btn_addname.TabIndex = 78
        Me.btn_addname.UseVisualStyleBackColor = False
        '
        'Tab_mali
        '
        Me.Tab_mali.Controls.Add(Me.chk_rais)
        Me.Tab_mali.Controls.Add(Me.Label64)
        Me.Tab_mali.Controls.Add(Me.txt_matnname)
        Me.Tab_mali.Controls.Add(Me.Label62)
        Me.Tab_mali.Controls.Add(Me.cmb_rpt)
        Me.Tab_mali.Controls.Add(Me.txt_sharh)
        Me.Tab_mali.Controls.Add(Me.txt_ghesabdate)
        Me.Tab_mali.Controls.Add(Me.lab_ghesabdate)
        Me.Tab_mali.Controls.Add(Me.list_ghesab)
        Me.Tab_mali.Controls.Add(Me.Label59)
        Me.Tab_mali.Controls.Add(Me.Label58)
        Me.Tab_mali.Controls.Add(Me.Label57)
        Me.Tab_mali.Controls.Add(Me.txt_bedehi)
        Me.Tab_mali.Controls.Add(Me.txt_bestankar)
        Me.Tab_mali.Controls.Add(Me.txt_ghesab)
        Me.Tab_mali.Controls.Add(Me.txt_bedehkar)
        Me.Tab_mali.Controls.Add(Me.Label55)
        Me.Tab_mali.Controls.Add(Me.btn_print)
        Me.Tab_mali.Controls.Add(Me.btn_del)
        Me.Tab_mali.Controls.Add(Me.btn_ins)
        Me.Tab_mali.Location = New System.Drawing.Point(4, 22)
        Me.Tab_mali.Name = "Tab_mali"
        Me.Tab_mali.Size = New System.Drawing.Size(635, 259)
        Me.Tab_mali.TabIndex = 5
        Me.Tab_mali.Text = "امور مالي"
        Me.Tab_mali.UseVisualStyleBackColor = True
        '
        'chk_rais
        '
        Me.chk_rais.AutoSize = True
        Me.chk_rais.Checked = True
        Me.chk_rais.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_rais.Location = New System.Drawing.Point(209, 228)
        Me.chk_rais.Name = "chk_rais"
        Me.chk_rais.Size = New System.Drawing.Size(67, 17)
        Me.chk_rais.TabIndex = 121
        Me.chk_rais.Text = "نام رئیس"
        Me.chk_rais.UseVisualStyleBackColor = True
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(531, 229)
        Me.Label64.Name = "Label64"
        Me.Label64.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label64.Size = New System.Drawing.Size(78, 13)
        Me.Label64.TabIndex = 120
        Me.Label64.Text = "متن پیشفرض :"
        '
        'txt_matnname
        '
        Me.txt_matnname.Location = New System.Drawing.Point(278, 226)
        Me.txt_matnname.Name = "txt_matnname"
        Me.txt_matnname.Size = New System.Drawing.Size(254, 21)
        Me.txt_matnname.TabIndex = 119
        Me.txt_matnname.Text = resources.GetString("txt_matnname.Text")
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(176, 69)
        Me.Label62.Name = "Label62"
        Me.Label62.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label62.Size = New System.Drawing.Size(89, 13)
        Me.Label62.TabIndex = 118
        Me.Label62.Text = "نوع گزارش چاپی :"
        '
        'cmb_rpt
        '
        Me.cmb_rpt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_rpt.ForeColor = System.Drawing.Color.Blue
        Me.cmb_rpt.FormattingEnabled = True
        Me.cmb_rpt.Items.AddRange(New Object() {"گردش حساب", "ابلاغ معوقات-A4", "ابلاغ معوقات-A5"})
        Me.cmb_rpt.Location = New System.Drawing.Point(49, 66)
        Me.cmb_rpt.Name = "cmb_rpt"
        Me.cmb_rpt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmb_rpt.Size = New System.Drawing.Size(121, 21)
        Me.cmb_rpt.TabIndex = 83
        '
        'txt_sharh
        '
        Me.txt_sharh.FormattingEnabled = True
        Me.txt_sharh.Items.AddRange(New Object() {"واریز الکترونیکی", "واریز فیش ", "واگذاری چک ", "پرداخت نقدی", "اعمال تخفیف", "ورودیه", "اتاق اصناف ایران", "اتاق اصناف استان", "نظارت و بازرسی", "بازرگانی", "20%", "هزینه بازرسی", "هزینه آزمون", "حق عضویت سال "})
        Me.txt_sharh.Location = New System.Drawing.Point(278, 12)
        Me.txt_sharh.Name = "txt_sharh"
        Me.txt_sharh.Size = New System.Drawing.Size(247, 21)
        Me.txt_sharh.TabIndex = 69
        '
        'txt_ghesabdate
        '
        Me.txt_ghesabdate.Culture = New System.Globalization.CultureInfo("en-US")
        Me.txt_ghesabdate.Location = New System.Drawing.Point(12, 12)
        Me.txt_ghesabdate.Mask = "0000/00/00"
        Me.txt_ghesabdate.Name = "txt_ghesabdate"
        Me.txt_ghesabdate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_ghesabdate.Size = New System.Drawing.Size(85, 21)
        Me.txt_ghesabdate.SkipLiterals = False
        Me.txt_ghesabdate.TabIndex = 78
        '
        'lab_ghesabdate
        '
        Me.lab_ghesabdate.AutoSize = True
        Me.lab_ghesabdate.Location = New System.Drawing.Point(103, 15)
        Me.lab_ghesabdate.Name = "lab_ghesabdate"
        Me.lab_ghesabdate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lab_ghesabdate.Size = New System.Drawing.Size(35, 13)
        Me.lab_ghesabdate.TabIndex = 79
        Me.lab_ghesabdate.Text = "تاريخ :"
        '
        'list_ghesab
        '
        Me.list_ghesab.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.list_ghesab.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.list_ghesab.FullRowSelect = True
        Me.list_ghesab.HideSelection = False
        Me.list_ghesab.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.list_ghesab.Location = New System.Drawing.Point(12, 94)
        Me.list_ghesab.Name = "list_ghesab"
        Me.list_ghesab.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.list_ghesab.RightToLeftLayout = True
        Me.list_ghesab.Size = New System.Drawing.Size(612, 126)
        Me.list_ghesab.TabIndex = 73
        Me.list_ghesab.UseCompatibleStateImageBehavior = False
        Me.list_ghesab.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ردیف"
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "تاریخ"
        Me.ColumnHeader2.Width = 80
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "شرح"
        Me.ColumnHeader3.Width = 280
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "بدهکار"
        Me.ColumnHeader4.Width = 120
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "بستانکار"
        Me.ColumnHeader5.Width = 120
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(531, 69)
        Me.Label59.Name = "Label59"
        Me.Label59.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label59.Size = New System.Drawing.Size(52, 13)
        Me.Label59.TabIndex = 77
        Me.Label59.Text = "بستانکار :"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(531, 42)
        Me.Label58.Name = "Label58"
        Me.Label58.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label58.Size = New System.Drawing.Size(44, 13)
        Me.Label58.TabIndex = 76
        Me.Label58.Text = "بدهکار :"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(139, 229)
        Me.Label57.Name = "Label57"
        Me.Label57.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label57.Size = New System.Drawing.Size(68, 13)
        Me.Label57.TabIndex = 75
        Me.Label57.Text = "مانده بدهی :"
        '
        'txt_bedehi
        '
        Me.txt_bedehi.Enabled = False
        Me.txt_bedehi.Location = New System.Drawing.Point(12, 226)
        Me.txt_bedehi.Name = "txt_bedehi"
        Me.txt_bedehi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_bedehi.Size = New System.Drawing.Size(121, 21)
        Me.txt_bedehi.TabIndex = 74
        Me.txt_bedehi.Text = "0"
        Me.txt_bedehi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_bestankar
        '
        Me.txt_bestankar.Location = New System.Drawing.Point(404, 66)
        Me.txt_bestankar.MaxLength = 10
        Me.txt_bestankar.Name = "txt_bestankar"
        Me.txt_bestankar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_bestankar.Size = New System.Drawing.Size(121, 21)
        Me.txt_bestankar.TabIndex = 71
        Me.txt_bestankar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_ghesab
        '
        Me.txt_ghesab.Enabled = False
        Me.txt_ghesab.Location = New System.Drawing.Point(12, 94)
        Me.txt_ghesab.Multiline = True
        Me.txt_ghesab.Name = "txt_ghesab"
        Me.txt_ghesab.ReadOnly = True
        Me.txt_ghesab.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txt_ghesab.Size = New System.Drawing.Size(513, 126)
        Me.txt_ghesab.TabIndex = 73
        Me.txt_ghesab.TabStop = False
        '
        'txt_bedehkar
        '
        Me.txt_bedehkar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_bedehkar.Location = New System.Drawing.Point(404, 39)
        Me.txt_bedehkar.MaxLength = 10
        Me.txt_bedehkar.Name = "txt_bedehkar"
        Me.txt_bedehkar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_bedehkar.Size = New System.Drawing.Size(121, 21)
        Me.txt_bedehkar.TabIndex = 70
        Me.txt_bedehkar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(531, 15)
        Me.Label55.Name = "Label55"
        Me.Label55.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label55.Size = New System.Drawing.Size(74, 13)
        Me.Label55.TabIndex = 70
        Me.Label55.Text = "شرح عملکرد :"
        '
        'btn_print
        '
        Me.btn_print.BackColor = System.Drawing.Color.White
        Me.btn_print.BackgroundImage = My.Resources.Resources.printer
        Me.btn_print.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_print.FlatAppearance.BorderSize = 0
        Me.btn_print.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_print.ImageKey = "(none)"
        Me.btn_print.Location = New System.Drawing.Point(12, 60)
        Me.btn_print.Name = "btn_print"
        Me.btn_print.Size = New System.Drawing.Size(30, 30)
        Me.btn_print.TabIndex = 82
        Me.btn_print.UseVisualStyleBackColor = False
        '
        'btn_del
        '
        Me.btn_del.BackgroundImage = CType(resources.GetObject("btn_del.BackgroundImage"), System.Drawing.Image)
        Me.btn_del.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_del.FlatAppearance.BorderSize = 0
        Me.btn_del.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_del.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_del.ImageKey = "(none)"
        Me.btn_del.Location = New System.Drawing.Point(199, 6)
        Me.btn_del.Name = "btn_del"
        Me.btn_del.Size = New System.Drawing.Size(30, 30)
        Me.btn_del.TabIndex = 80
        Me.btn_del.UseVisualStyleBackColor = True
        '
        'btn_ins
        '
        Me.btn_ins.BackgroundImage = My.Resources.Resources.Add
        Me.btn_ins.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_ins.FlatAppearance.BorderSize = 0
        Me.btn_ins.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ins.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_ins.ImageKey = "(none)"
        Me.btn_ins.Location = New System.Drawing.Point(235, 6)
        Me.btn_ins.Name = "btn_ins"
        Me.btn_ins.Size = New System.Drawing.Size(30, 30)
        Me.btn_ins.TabIndex = 72
        Me.btn_ins.UseVisualStyleBackColor = True
        '
        'Tab_mobasherin
        '
        Me.Tab_mobasherin.Controls.Add(Me.btn_add)
        Me.Tab_mobasherin.Controls.Add(Me.cmb_semat)
        Me.Tab_mobasherin.Controls.Add(Me.list_shagelin)
        Me.Tab_mobasherin.Location = New System.Drawing.Point(4, 22)
        Me.Tab_mobasherin.Name = "Tab_mobasherin"
        Me.Tab_mobasherin.Size = New System.Drawing.Size(635, 259)
        Me.Tab_mobasherin.TabIndex = 8
        Me.Tab_mobasherin.Text = "مباشر و شرکا"
        Me.Tab_mobasherin.UseVisualStyleBackColor = True
        '
        'btn_add
        '
        Me.btn_add.BackColor = System.Drawing.Color.Transparent
        Me.btn_add.BackgroundImage = My.Resources.Resources.Add
        Me.btn_add.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_add.FlatAppearance.BorderSize = 0
        Me.btn_add.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_add.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_add.ImageKey = "(none)"
        Me.btn_add.Location = New System.Drawing.Point(450, 6)
        Me.btn_add.Name = "btn_add"
        Me.btn_add.Size = New System.Drawing.Size(30, 30)
        Me.btn_add.TabIndex = 77
        Me.btn_add.UseVisualStyleBackColor = False
        '
        'cmb_semat
        '
        Me.cmb_semat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_semat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_semat.FormattingEnabled = True
        Me.cmb_semat.Items.AddRange(New Object() {"شریک", "مباشر", "راننده"})
        Me.cmb_semat.Location = New System.Drawing.Point(488, 12)
        Me.cmb_semat.Name = "cmb_semat"
        Me.cmb_semat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmb_semat.Size = New System.Drawing.Size(136, 21)
        Me.cmb_semat.TabIndex = 76
        '
        'list_shagelin
        '
        Me.list_shagelin.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader15, Me.ColumnHeader14, Me.ColumnHeader16, Me.ColumnHeader17})
        Me.list_shagelin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.list_shagelin.FullRowSelect = True
        Me.list_shagelin.HideSelection = False
        Me.list_shagelin.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.list_shagelin.Location = New System.Drawing.Point(12, 42)
        Me.list_shagelin.Name = "list_shagelin"
        Me.list_shagelin.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.list_shagelin.RightToLeftLayout = True
        Me.list_shagelin.Size = New System.Drawing.Size(612, 204)
        Me.list_shagelin.TabIndex = 79
        Me.list_shagelin.UseCompatibleStateImageBehavior = False
        Me.list_shagelin.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "شماره"
        Me.ColumnHeader12.Width = 0
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "سمت"
        Me.ColumnHeader13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader13.Width = 0
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.DisplayIndex = 3
        Me.ColumnHeader15.Text = "پرونده"
        Me.ColumnHeader15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader15.Width = 0
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.DisplayIndex = 2
        Me.ColumnHeader14.Text = "سمت"
        Me.ColumnHeader14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "نام و نام خانوادگی"
        Me.ColumnHeader16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader16.Width = 160
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "نام پدر"
        Me.ColumnHeader17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader17.Width = 80
        '
        'Tab_tozih
        '
        Me.Tab_tozih.Controls.Add(Me.Label81)
        Me.Tab_tozih.Controls.Add(Me.txt_tozih)
        Me.Tab_tozih.Controls.Add(Me.Label56)
        Me.Tab_tozih.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Tab_tozih.Location = New System.Drawing.Point(4, 22)
        Me.Tab_tozih.Name = "Tab_tozih"
        Me.Tab_tozih.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Tab_tozih.Size = New System.Drawing.Size(635, 259)
        Me.Tab_tozih.TabIndex = 10
        Me.Tab_tozih.Text = "توضیحات"
        Me.Tab_tozih.UseVisualStyleBackColor = True
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.ForeColor = System.Drawing.Color.Green
        Me.Label81.Location = New System.Drawing.Point(16, 235)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(504, 13)
        Me.Label81.TabIndex = 118
        Me.Label81.Text = "توجه ...! زمانیکه برای موضوعی نیاز به یادآوری دارید تاریخ را بطور مثال : 1400/02" & _
            "/08 در متن توضیح ثبت نمایید "
        '
        'txt_tozih
        '
        Me.txt_tozih.Location = New System.Drawing.Point(15, 12)
        Me.txt_tozih.Multiline = True
        Me.txt_tozih.Name = "txt_tozih"
        Me.txt_tozih.Size = New System.Drawing.Size(510, 216)
        Me.txt_tozih.TabIndex = 80
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(531, 15)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(54, 13)
        Me.Label56.TabIndex = 65
        Me.Label56.Text = "توضیحات :"
        '
        'cmd_Preview
        '
        Me.cmd_Preview.BackgroundImage = My.Resources.Resources.Find
        Me.cmd_Preview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmd_Preview.Location = New System.Drawing.Point(462, 292)
        Me.cmd_Preview.Name = "cmd_Preview"
        Me.cmd_Preview.Size = New System.Drawing.Size(38, 38)
        Me.cmd_Preview.TabIndex = 64
        Me.cmd_Preview.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.cmd_Preview.UseVisualStyleBackColor = True
        Me.cmd_Preview.Visible = False
        '
        'btn_ebtal
        '
        Me.btn_ebtal.Location = New System.Drawing.Point(207, 301)
        Me.btn_ebtal.Name = "btn_ebtal"
        Me.btn_ebtal.Size = New System.Drawing.Size(91, 26)
        Me.btn_ebtal.TabIndex = 3
        Me.btn_ebtal.Text = "ابطال پروانه"
        Me.btn_ebtal.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btn_ebtal.UseVisualStyleBackColor = True
        '
        'btn_sodor
        '
        Me.btn_sodor.Location = New System.Drawing.Point(110, 301)
        Me.btn_sodor.Name = "btn_sodor"
        Me.btn_sodor.Size = New System.Drawing.Size(91, 26)
        Me.btn_sodor.TabIndex = 4
        Me.btn_sodor.Text = "صدور پروانه"
        Me.btn_sodor.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btn_sodor.UseVisualStyleBackColor = True
        '
        'btn_tamdid
        '
        Me.btn_tamdid.Location = New System.Drawing.Point(304, 301)
        Me.btn_tamdid.Name = "btn_tamdid"
        Me.btn_tamdid.Size = New System.Drawing.Size(91, 26)
        Me.btn_tamdid.TabIndex = 2
        Me.btn_tamdid.Text = "تمدید / تغییر"
        Me.btn_tamdid.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btn_tamdid.UseVisualStyleBackColor = True
        '
        'btn_parvane
        '
        Me.btn_parvane.Location = New System.Drawing.Point(13, 301)
        Me.btn_parvane.Name = "btn_parvane"
        Me.btn_parvane.Size = New System.Drawing.Size(91, 26)
        Me.btn_parvane.TabIndex = 5
        Me.btn_parvane.Text = "مشاهده پروانه"
        Me.btn_parvane.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btn_parvane.UseVisualStyleBackColor = True
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(561, 301)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(91, 26)
        Me.btn_save.TabIndex = 1
        Me.btn_save.Text = "ذخيره"
        Me.btn_save.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "temp.jpg"
        Me.OpenFileDialog1.Filter = "Image Files(*.jpg)|*.jpg"
        '
        'BackgroundWorker2
        '
        Me.BackgroundWorker2.WorkerReportsProgress = True
        Me.BackgroundWorker2.WorkerSupportsCancellation = True
        '
        'lab_notification
        '
        Me.lab_notification.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_notification.BackColor = System.Drawing.Color.Red
        Me.lab_notification.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_notification.ForeColor = System.Drawing.SystemColors.Window
        Me.lab_notification.Location = New System.Drawing.Point(24, 4)
        Me.lab_notification.Margin = New System.Windows.Forms.Padding(0)
        Me.lab_notification.Name = "lab_notification"
        Me.lab_notification.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lab_notification.Size = New System.Drawing.Size(17, 17)
        Me.lab_notification.TabIndex = 64
        Me.lab_notification.Text = "1"
        Me.lab_notification.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lab_notification.Visible = False
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(79, 150)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(66, 13)
        Me.Label82.TabIndex = 66
        Me.Label82.Text = "نوع سهمیه :"
        '
        'frm_new
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(664, 332)
        Me.Controls.Add(Me.lab_notification)
        Me.Controls.Add(Me.btn_tamdid)
        Me.Controls.Add(Me.btn_ebtal)
        Me.Controls.Add(Me.cmd_Preview)
        Me.Controls.Add(Me.btn_save)
        Me.Controls.Add(Me.btn_sodor)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btn_parvane)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frm_new"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TabControl1.ResumeLayout(False)
        Me.Tab_fardi.ResumeLayout(False)
        Me.Tab_fardi.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_vahed.ResumeLayout(False)
        Me.Tab_vahed.PerformLayout()
        Me.Tab_manzel.ResumeLayout(False)
        Me.Tab_manzel.PerformLayout()
        Me.Tab_par.ResumeLayout(False)
        Me.Tab_par.PerformLayout()
        Me.Tab_other.ResumeLayout(False)
        Me.Tab_other.PerformLayout()
        Me.Tab_madarek.ResumeLayout(False)
        Me.Tab_madarek.PerformLayout()
        Me.Tab_print.ResumeLayout(False)
        Me.Tab_print.PerformLayout()
        Me.Tab_mali.ResumeLayout(False)
        Me.Tab_mali.PerformLayout()
        Me.Tab_mobasherin.ResumeLayout(False)
        Me.Tab_tozih.ResumeLayout(False)
        Me.Tab_tozih.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
