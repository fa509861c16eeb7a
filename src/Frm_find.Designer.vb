Partial Class Frm_find
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.cmb_tahsil = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmb_sex = New System.Windows.Forms.ComboBox
        Me.lab_cunt = New System.Windows.Forms.Label
        Me.lab_cuntt = New System.Windows.Forms.Label
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.Label32 = New System.Windows.Forms.Label
        Me.cmb_raste = New System.Windows.Forms.ComboBox
        Me.lab_shenase = New System.Windows.Forms.Label
        Me.cmb_daraje = New System.Windows.Forms.ComboBox
        Me.txt_shenase = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.cmb_etebar = New System.Windows.Forms.ComboBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.cmb_noepar = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.rbtn_sodor = New System.Windows.Forms.RadioButton
        Me.rbtn_engeza = New System.Windows.Forms.RadioButton
        Me.rbtn_egdam = New System.Windows.Forms.RadioButton
        Me.Label7 = New System.Windows.Forms.Label
        Me.txt_tarikh1 = New System.Windows.Forms.MaskedTextBox
        Me.txt_tarikh2 = New System.Windows.Forms.MaskedTextBox
        Me.cmb_vazyat = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Tab_vahed = New System.Windows.Forms.TabPage
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.cmb_tatil = New System.Windows.Forms.ComboBox
        Me.cmb_ahkam = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.cmb_behdasht = New System.Windows.Forms.ComboBox
        Me.cmb_azmon = New System.Windows.Forms.ComboBox
        Me.cmb_amaken = New System.Windows.Forms.ComboBox
        Me.cmb_daray = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.lab_isic = New System.Windows.Forms.Label
        Me.cmb_bedehi = New System.Windows.Forms.ComboBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.txt_bedehi = New System.Windows.Forms.TextBox
        Me.txt_shenasemahal = New System.Windows.Forms.TextBox
        Me.cmb_melk = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txt_advahed = New System.Windows.Forms.TextBox
        Me.Tab_fardi = New System.Windows.Forms.TabPage
        Me.cmb_noebimeh = New System.Windows.Forms.ComboBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.cmb_noeserch = New System.Windows.Forms.ComboBox
        Me.txt_namvahed = New System.Windows.Forms.TextBox
        Me.txt_id = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.cmb_tahol = New System.Windows.Forms.ComboBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.txt_telvahed = New System.Windows.Forms.TextBox
        Me.txt_codemeli = New System.Windows.Forms.TextBox
        Me.txt_nam = New System.Windows.Forms.TextBox
        Me.txt_namkha = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.id0 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.mark = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.id2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.semat = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.nam = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.namped = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.raste = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.advahed = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btn_sms = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmb_order = New System.Windows.Forms.ComboBox
        Me.btn_excel = New System.Windows.Forms.Button
        Me.btn_print = New System.Windows.Forms.Button
        Me.btn_serch = New System.Windows.Forms.Button
        Me.cmb_rpt = New System.Windows.Forms.ComboBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.cmb_Count = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.cmb_free = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Tab_vahed.SuspendLayout()
        Me.Tab_fardi.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(195, 410)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(10, 10)
        Me.Button1.TabIndex = 71
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(179, 410)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(10, 10)
        Me.Button2.TabIndex = 72
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(163, 410)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(10, 10)
        Me.Button3.TabIndex = 73
        Me.Button3.Text = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(147, 410)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(10, 10)
        Me.Button4.TabIndex = 74
        Me.Button4.Text = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'cmb_tahsil
        '
        Me.cmb_tahsil.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_tahsil.FormattingEnabled = True
        Me.cmb_tahsil.Items.AddRange(New Object() {"ابتدائی", "راهنمائی", "سیکل", "متوسطه", "دیپلم", "فوق دیپلم", "لیسانس", "فوق لیسانس", "دکتری"})
        Me.cmb_tahsil.Location = New System.Drawing.Point(21, 97)
        Me.cmb_tahsil.Name = "cmb_tahsil"
        Me.cmb_tahsil.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmb_tahsil.Size = New System.Drawing.Size(121, 21)
        Me.cmb_tahsil.TabIndex = 10
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(148, 100)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label29.Size = New System.Drawing.Size(82, 13)
        Me.Label29.TabIndex = 35
        Me.Label29.Text = "ميزان تحصيلات :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(148, 73)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "جنسیت :"
        '
        'cmb_sex
        '
        Me.cmb_sex.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_sex.FormattingEnabled = True
        Me.cmb_sex.Items.AddRange(New Object() {"آقا", "خانم"})
        Me.cmb_sex.Location = New System.Drawing.Point(21, 70)
        Me.cmb_sex.Name = "cmb_sex"
        Me.cmb_sex.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmb_sex.Size = New System.Drawing.Size(121, 21)
        Me.cmb_sex.TabIndex = 9
        '
        'lab_cunt
        '
        Me.lab_cunt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_cunt.Location = New System.Drawing.Point(25, 402)
        Me.lab_cunt.Name = "lab_cunt"
        Me.lab_cunt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lab_cunt.Size = New System.Drawing.Size(64, 13)
        Me.lab_cunt.TabIndex = 114
        Me.lab_cunt.Text = "0"
        Me.lab_cunt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lab_cuntt
        '
        Me.lab_cuntt.AutoSize = True
        Me.lab_cuntt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_cuntt.Location = New System.Drawing.Point(95, 402)
        Me.lab_cuntt.Name = "lab_cuntt"
        Me.lab_cuntt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lab_cuntt.Size = New System.Drawing.Size(46, 13)
        Me.lab_cuntt.TabIndex = 113
        Me.lab_cuntt.Text = "مجموع :"
        Me.lab_cuntt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(365, 46)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(72, 13)
        Me.Label32.TabIndex = 27
        Me.Label32.Text = "رسته صنفي :"
        '
        'cmb_raste
        '
        Me.cmb_raste.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_raste.FormattingEnabled = True
        Me.cmb_raste.Location = New System.Drawing.Point(238, 43)
        Me.cmb_raste.Name = "cmb_raste"
        Me.cmb_raste.Size = New System.Drawing.Size(121, 21)
        Me.cmb_raste.TabIndex = 25
        '
        'lab_shenase
        '
        Me.lab_shenase.AutoSize = True
        Me.lab_shenase.Location = New System.Drawing.Point(365, 73)
        Me.lab_shenase.Name = "lab_shenase"
        Me.lab_shenase.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lab_shenase.Size = New System.Drawing.Size(82, 13)
        Me.lab_shenase.TabIndex = 25
        Me.lab_shenase.Text = "شناسه صنفی :"
        '
        'cmb_daraje
        '
        Me.cmb_daraje.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_daraje.FormattingEnabled = True
        Me.cmb_daraje.Items.AddRange(New Object() {"3", "2", "1", "ممتاز", "لوكس"})
        Me.cmb_daraje.Location = New System.Drawing.Point(461, 43)
        Me.cmb_daraje.Name = "cmb_daraje"
        Me.cmb_daraje.Size = New System.Drawing.Size(121, 21)
        Me.cmb_daraje.TabIndex = 17
        '
        'txt_shenase
        '
        Me.txt_shenase.Location = New System.Drawing.Point(238, 70)
        Me.txt_shenase.MaxLength = 10
        Me.txt_shenase.Name = "txt_shenase"
        Me.txt_shenase.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_shenase.Size = New System.Drawing.Size(121, 21)
        Me.txt_shenase.TabIndex = 5
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(588, 46)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(69, 13)
        Me.Label39.TabIndex = 31
        Me.Label39.Text = "درجه صنفي :"
        '
        'cmb_etebar
        '
        Me.cmb_etebar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_etebar.FormatString = "N0"
        Me.cmb_etebar.FormattingEnabled = True
        Me.cmb_etebar.Items.AddRange(New Object() {"10", "5", "3", "2", "1"})
        Me.cmb_etebar.Location = New System.Drawing.Point(461, 70)
        Me.cmb_etebar.Name = "cmb_etebar"
        Me.cmb_etebar.Size = New System.Drawing.Size(121, 21)
        Me.cmb_etebar.TabIndex = 18
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(588, 73)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(39, 13)
        Me.Label42.TabIndex = 35
        Me.Label42.Text = "اعتبار :"
        '
        'cmb_noepar
        '
        Me.cmb_noepar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_noepar.FormattingEnabled = True
        Me.cmb_noepar.Items.AddRange(New Object() {"تولیدی", "خدمات فنی", "توزیعی", "خدمات", "سیار", "کارت شهری", "کارت فنی"})
        Me.cmb_noepar.Location = New System.Drawing.Point(461, 16)
        Me.cmb_noepar.Name = "cmb_noepar"
        Me.cmb_noepar.Size = New System.Drawing.Size(121, 21)
        Me.cmb_noepar.TabIndex = 16
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(588, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "نوع مجوز :"
        '
        'rbtn_sodor
        '
        Me.rbtn_sodor.AutoSize = True
        Me.rbtn_sodor.Checked = True
        Me.rbtn_sodor.Location = New System.Drawing.Point(600, 125)
        Me.rbtn_sodor.Name = "rbtn_sodor"
        Me.rbtn_sodor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtn_sodor.Size = New System.Drawing.Size(76, 17)
        Me.rbtn_sodor.TabIndex = 20
        Me.rbtn_sodor.TabStop = True
        Me.rbtn_sodor.Text = "تاریخ صدور "
        Me.rbtn_sodor.UseVisualStyleBackColor = True
        '
        'rbtn_engeza
        '
        Me.rbtn_engeza.AutoSize = True
        Me.rbtn_engeza.Location = New System.Drawing.Point(600, 140)
        Me.rbtn_engeza.Name = "rbtn_engeza"
        Me.rbtn_engeza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtn_engeza.Size = New System.Drawing.Size(49, 17)
        Me.rbtn_engeza.TabIndex = 21
        Me.rbtn_engeza.Text = "انقضا"
        Me.rbtn_engeza.UseVisualStyleBackColor = True
        '
        'rbtn_egdam
        '
        Me.rbtn_egdam.AutoSize = True
        Me.rbtn_egdam.Location = New System.Drawing.Point(600, 155)
        Me.rbtn_egdam.Name = "rbtn_egdam"
        Me.rbtn_egdam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtn_egdam.Size = New System.Drawing.Size(49, 17)
        Me.rbtn_egdam.TabIndex = 22
        Me.rbtn_egdam.Text = "اقدام"
        Me.rbtn_egdam.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(588, 127)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(11, 13)
        Me.Label7.TabIndex = 85
        Me.Label7.Text = ":"
        '
        'txt_tarikh1
        '
        Me.txt_tarikh1.Culture = New System.Globalization.CultureInfo("en-US")
        Me.txt_tarikh1.Location = New System.Drawing.Point(461, 124)
        Me.txt_tarikh1.Mask = "0000/00/00"
        Me.txt_tarikh1.Name = "txt_tarikh1"
        Me.txt_tarikh1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_tarikh1.Size = New System.Drawing.Size(121, 21)
        Me.txt_tarikh1.SkipLiterals = False
        Me.txt_tarikh1.TabIndex = 23
        '
        'txt_tarikh2
        '
        Me.txt_tarikh2.Culture = New System.Globalization.CultureInfo("en-US")
        Me.txt_tarikh2.Location = New System.Drawing.Point(238, 124)
        Me.txt_tarikh2.Mask = "0000/00/00"
        Me.txt_tarikh2.Name = "txt_tarikh2"
        Me.txt_tarikh2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_tarikh2.Size = New System.Drawing.Size(121, 21)
        Me.txt_tarikh2.SkipLiterals = False
        Me.txt_tarikh2.TabIndex = 28
        '
        'cmb_vazyat
        '
        Me.cmb_vazyat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_vazyat.FormattingEnabled = True
        Me.cmb_vazyat.Items.AddRange(New Object() {"", "فعال", "اقدام", "تمدید", "تغییرمحل", "باطل", "غیرازباطل ها", "حذف"})
        Me.cmb_vazyat.Location = New System.Drawing.Point(238, 16)
        Me.cmb_vazyat.Name = "cmb_vazyat"
        Me.cmb_vazyat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmb_vazyat.Size = New System.Drawing.Size(121, 21)
        Me.cmb_vazyat.TabIndex = 24
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(365, 19)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 13)
        Me.Label9.TabIndex = 92
        Me.Label9.Text = "وضعیت پرونده :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(365, 127)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(44, 13)
        Me.Label10.TabIndex = 93
        Me.Label10.Text = "تا تاریخ :"
        '
        'Tab_vahed
        '
        Me.Tab_vahed.Controls.Add(Me.Label22)
        Me.Tab_vahed.Controls.Add(Me.cmb_free)
        Me.Tab_vahed.Controls.Add(Me.Label11)
        Me.Tab_vahed.Controls.Add(Me.Label71)
        Me.Tab_vahed.Controls.Add(Me.cmb_tatil)
        Me.Tab_vahed.Controls.Add(Me.cmb_ahkam)
        Me.Tab_vahed.Controls.Add(Me.Label19)
        Me.Tab_vahed.Controls.Add(Me.cmb_behdasht)
        Me.Tab_vahed.Controls.Add(Me.cmb_azmon)
        Me.Tab_vahed.Controls.Add(Me.cmb_amaken)
        Me.Tab_vahed.Controls.Add(Me.cmb_daray)
        Me.Tab_vahed.Controls.Add(Me.Label18)
        Me.Tab_vahed.Controls.Add(Me.Label16)
        Me.Tab_vahed.Controls.Add(Me.Label15)
        Me.Tab_vahed.Controls.Add(Me.Label14)
        Me.Tab_vahed.Controls.Add(Me.cmb_raste)
        Me.Tab_vahed.Controls.Add(Me.lab_isic)
        Me.Tab_vahed.Controls.Add(Me.Label10)
        Me.Tab_vahed.Controls.Add(Me.cmb_bedehi)
        Me.Tab_vahed.Controls.Add(Me.Label57)
        Me.Tab_vahed.Controls.Add(Me.Label9)
        Me.Tab_vahed.Controls.Add(Me.cmb_vazyat)
        Me.Tab_vahed.Controls.Add(Me.txt_bedehi)
        Me.Tab_vahed.Controls.Add(Me.txt_tarikh2)
        Me.Tab_vahed.Controls.Add(Me.txt_tarikh1)
        Me.Tab_vahed.Controls.Add(Me.txt_shenasemahal)
        Me.Tab_vahed.Controls.Add(Me.Label7)
        Me.Tab_vahed.Controls.Add(Me.cmb_melk)
        Me.Tab_vahed.Controls.Add(Me.Label21)
        Me.Tab_vahed.Controls.Add(Me.rbtn_egdam)
        Me.Tab_vahed.Controls.Add(Me.cmb_daraje)
        Me.Tab_vahed.Controls.Add(Me.rbtn_engeza)
        Me.Tab_vahed.Controls.Add(Me.rbtn_sodor)
        Me.Tab_vahed.Controls.Add(Me.Label39)
        Me.Tab_vahed.Controls.Add(Me.Label32)
        Me.Tab_vahed.Controls.Add(Me.Label1)
        Me.Tab_vahed.Controls.Add(Me.cmb_etebar)
        Me.Tab_vahed.Controls.Add(Me.Label42)
        Me.Tab_vahed.Controls.Add(Me.cmb_noepar)
        Me.Tab_vahed.Location = New System.Drawing.Point(4, 22)
        Me.Tab_vahed.Name = "Tab_vahed"
        Me.Tab_vahed.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_vahed.Size = New System.Drawing.Size(680, 365)
        Me.Tab_vahed.TabIndex = 1
        Me.Tab_vahed.Text = "جستجوی پیشرفته"
        Me.Tab_vahed.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(365, 100)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 13)
        Me.Label11.TabIndex = 105
        Me.Label11.Text = "شناسه محل:"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(587, 100)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(59, 13)
        Me.Label71.TabIndex = 104
        Me.Label71.Text = "روز تعطیل :"
        '
        'cmb_tatil
        '
        Me.cmb_tatil.FormattingEnabled = True
        Me.cmb_tatil.Items.AddRange(New Object() {"شنبه", "یکشنبه", "دوشنبه", "سه شنبه", "چهارشنبه", "پنجشنبه", "جمعه"})
        Me.cmb_tatil.Location = New System.Drawing.Point(461, 97)
        Me.cmb_tatil.Name = "cmb_tatil"
        Me.cmb_tatil.Size = New System.Drawing.Size(121, 21)
        Me.cmb_tatil.TabIndex = 19
        '
        'cmb_ahkam
        '
        Me.cmb_ahkam.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_ahkam.FormattingEnabled = True
        Me.cmb_ahkam.Items.AddRange(New Object() {"کامل", "ناقص"})
        Me.cmb_ahkam.Location = New System.Drawing.Point(22, 124)
        Me.cmb_ahkam.Name = "cmb_ahkam"
        Me.cmb_ahkam.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmb_ahkam.Size = New System.Drawing.Size(121, 21)
        Me.cmb_ahkam.TabIndex = 35
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(149, 127)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label19.Size = New System.Drawing.Size(69, 13)
        Me.Label19.TabIndex = 102
        Me.Label19.Text = "احکام تجارت :"
        '
        'cmb_behdasht
        '
        Me.cmb_behdasht.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_behdasht.FormattingEnabled = True
        Me.cmb_behdasht.Items.AddRange(New Object() {"کامل", "ناقص"})
        Me.cmb_behdasht.Location = New System.Drawing.Point(22, 97)
        Me.cmb_behdasht.Name = "cmb_behdasht"
        Me.cmb_behdasht.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmb_behdasht.Size = New System.Drawing.Size(121, 21)
        Me.cmb_behdasht.TabIndex = 34
        '
        'cmb_azmon
        '
        Me.cmb_azmon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_azmon.FormattingEnabled = True
        Me.cmb_azmon.Items.AddRange(New Object() {"کامل", "ناقص"})
        Me.cmb_azmon.Location = New System.Drawing.Point(22, 70)
        Me.cmb_azmon.Name = "cmb_azmon"
        Me.cmb_azmon.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmb_azmon.Size = New System.Drawing.Size(121, 21)
        Me.cmb_azmon.TabIndex = 33
        '
        'cmb_amaken
        '
        Me.cmb_amaken.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_amaken.FormattingEnabled = True
        Me.cmb_amaken.Items.AddRange(New Object() {"کامل", "ناقص"})
        Me.cmb_amaken.Location = New System.Drawing.Point(22, 43)
        Me.cmb_amaken.Name = "cmb_amaken"
        Me.cmb_amaken.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmb_amaken.Size = New System.Drawing.Size(121, 21)
        Me.cmb_amaken.TabIndex = 32
        '
        'cmb_daray
        '
        Me.cmb_daray.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_daray.FormattingEnabled = True
        Me.cmb_daray.Items.AddRange(New Object() {"کامل", "ناقص"})
        Me.cmb_daray.Location = New System.Drawing.Point(22, 16)
        Me.cmb_daray.Name = "cmb_daray"
        Me.cmb_daray.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmb_daray.Size = New System.Drawing.Size(121, 21)
        Me.cmb_daray.TabIndex = 31
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(149, 100)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label18.Size = New System.Drawing.Size(53, 13)
        Me.Label18.TabIndex = 100
        Me.Label18.Text = "بهداشت :"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(149, 73)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label16.Size = New System.Drawing.Size(62, 13)
        Me.Label16.TabIndex = 99
        Me.Label16.Text = "آزمون فنی :"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(149, 46)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label15.Size = New System.Drawing.Size(67, 13)
        Me.Label15.TabIndex = 98
        Me.Label15.Text = "نظریه اماکن :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(149, 19)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label14.Size = New System.Drawing.Size(89, 13)
        Me.Label14.TabIndex = 97
        Me.Label14.Text = "استعلام مالیاتی :"
        '
        'lab_isic
        '
        Me.lab_isic.Location = New System.Drawing.Point(266, 47)
        Me.lab_isic.Name = "lab_isic"
        Me.lab_isic.Size = New System.Drawing.Size(72, 13)
        Me.lab_isic.TabIndex = 94
        '
        'cmb_bedehi
        '
        Me.cmb_bedehi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_bedehi.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_bedehi.FormattingEnabled = True
        Me.cmb_bedehi.Items.AddRange(New Object() {"بیشتر از", "کمتر از"})
        Me.cmb_bedehi.Location = New System.Drawing.Point(305, 151)
        Me.cmb_bedehi.Name = "cmb_bedehi"
        Me.cmb_bedehi.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmb_bedehi.Size = New System.Drawing.Size(54, 21)
        Me.cmb_bedehi.TabIndex = 29
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(365, 154)
        Me.Label57.Name = "Label57"
        Me.Label57.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label57.Size = New System.Drawing.Size(68, 13)
        Me.Label57.TabIndex = 77
        Me.Label57.Text = "مانده بدهی :"
        '
        'txt_bedehi
        '
        Me.txt_bedehi.Location = New System.Drawing.Point(238, 151)
        Me.txt_bedehi.Name = "txt_bedehi"
        Me.txt_bedehi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_bedehi.Size = New System.Drawing.Size(61, 21)
        Me.txt_bedehi.TabIndex = 30
        Me.txt_bedehi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_shenasemahal
        '
        Me.txt_shenasemahal.Location = New System.Drawing.Point(238, 97)
        Me.txt_shenasemahal.MaxLength = 4
        Me.txt_shenasemahal.Name = "txt_shenasemahal"
        Me.txt_shenasemahal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_shenasemahal.Size = New System.Drawing.Size(121, 21)
        Me.txt_shenasemahal.TabIndex = 27
        '
        'cmb_melk
        '
        Me.cmb_melk.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_melk.FormattingEnabled = True
        Me.cmb_melk.Items.AddRange(New Object() {"استيجاري", "ملكي"})
        Me.cmb_melk.Location = New System.Drawing.Point(238, 70)
        Me.cmb_melk.Name = "cmb_melk"
        Me.cmb_melk.Size = New System.Drawing.Size(121, 21)
        Me.cmb_melk.TabIndex = 26
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(365, 73)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(76, 13)
        Me.Label21.TabIndex = 37
        Me.Label21.Text = "وضعيت تملک :"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(366, 100)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label17.Size = New System.Drawing.Size(84, 13)
        Me.Label17.TabIndex = 29
        Me.Label17.Text = "آدرس/کدپستی :"
        '
        'txt_advahed
        '
        Me.txt_advahed.Location = New System.Drawing.Point(238, 97)
        Me.txt_advahed.Name = "txt_advahed"
        Me.txt_advahed.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_advahed.Size = New System.Drawing.Size(121, 21)
        Me.txt_advahed.TabIndex = 6
        '
        'Tab_fardi
        '
        Me.Tab_fardi.Controls.Add(Me.cmb_noebimeh)
        Me.Tab_fardi.Controls.Add(Me.Label43)
        Me.Tab_fardi.Controls.Add(Me.Label41)
        Me.Tab_fardi.Controls.Add(Me.cmb_noeserch)
        Me.Tab_fardi.Controls.Add(Me.txt_namvahed)
        Me.Tab_fardi.Controls.Add(Me.txt_id)
        Me.Tab_fardi.Controls.Add(Me.cmb_sex)
        Me.Tab_fardi.Controls.Add(Me.cmb_tahsil)
        Me.Tab_fardi.Controls.Add(Me.Label27)
        Me.Tab_fardi.Controls.Add(Me.Label2)
        Me.Tab_fardi.Controls.Add(Me.cmb_tahol)
        Me.Tab_fardi.Controls.Add(Me.txt_shenase)
        Me.Tab_fardi.Controls.Add(Me.Label54)
        Me.Tab_fardi.Controls.Add(Me.lab_shenase)
        Me.Tab_fardi.Controls.Add(Me.Label29)
        Me.Tab_fardi.Controls.Add(Me.txt_advahed)
        Me.Tab_fardi.Controls.Add(Me.Label17)
        Me.Tab_fardi.Controls.Add(Me.txt_telvahed)
        Me.Tab_fardi.Controls.Add(Me.txt_codemeli)
        Me.Tab_fardi.Controls.Add(Me.txt_nam)
        Me.Tab_fardi.Controls.Add(Me.txt_namkha)
        Me.Tab_fardi.Controls.Add(Me.Label12)
        Me.Tab_fardi.Controls.Add(Me.Label40)
        Me.Tab_fardi.Controls.Add(Me.Label3)
        Me.Tab_fardi.Controls.Add(Me.Label5)
        Me.Tab_fardi.Controls.Add(Me.Label6)
        Me.Tab_fardi.Location = New System.Drawing.Point(4, 22)
        Me.Tab_fardi.Name = "Tab_fardi"
        Me.Tab_fardi.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_fardi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tab_fardi.Size = New System.Drawing.Size(680, 365)
        Me.Tab_fardi.TabIndex = 0
        Me.Tab_fardi.Text = "جستجوی ساده "
        Me.Tab_fardi.UseVisualStyleBackColor = True
        '
        'cmb_noebimeh
        '
        Me.cmb_noebimeh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_noebimeh.FormattingEnabled = True
        Me.cmb_noebimeh.Items.AddRange(New Object() {"ندارد", "تامین اجتماعی", "خدمات درمانی", "سازمانهای بیمه ای"})
        Me.cmb_noebimeh.Location = New System.Drawing.Point(21, 151)
        Me.cmb_noebimeh.Name = "cmb_noebimeh"
        Me.cmb_noebimeh.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmb_noebimeh.Size = New System.Drawing.Size(121, 21)
        Me.cmb_noebimeh.TabIndex = 12
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(365, 127)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label43.Size = New System.Drawing.Size(84, 13)
        Me.Label43.TabIndex = 60
        Me.Label43.Text = "نام واحد صنفی :"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(588, 19)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label41.Size = New System.Drawing.Size(67, 13)
        Me.Label41.TabIndex = 83
        Me.Label41.Text = "نوع جستجو :"
        '
        'cmb_noeserch
        '
        Me.cmb_noeserch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_noeserch.FormattingEnabled = True
        Me.cmb_noeserch.Items.AddRange(New Object() {"همه اعضاء", "دارای اعتبار", "منقضی شده", "در دست اقدام", "تمديد", "تغييرمحل", "باطل شده", "غیراز باطل شده", "حذف شده", "علامتگذاری شده"})
        Me.cmb_noeserch.Location = New System.Drawing.Point(461, 16)
        Me.cmb_noeserch.Name = "cmb_noeserch"
        Me.cmb_noeserch.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmb_noeserch.Size = New System.Drawing.Size(121, 21)
        Me.cmb_noeserch.TabIndex = 0
        '
        'txt_namvahed
        '
        Me.txt_namvahed.Location = New System.Drawing.Point(238, 124)
        Me.txt_namvahed.Name = "txt_namvahed"
        Me.txt_namvahed.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_namvahed.Size = New System.Drawing.Size(121, 21)
        Me.txt_namvahed.TabIndex = 7
        '
        'txt_id
        '
        Me.txt_id.BackColor = System.Drawing.SystemColors.Window
        Me.txt_id.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txt_id.Location = New System.Drawing.Point(461, 70)
        Me.txt_id.Name = "txt_id"
        Me.txt_id.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_id.Size = New System.Drawing.Size(120, 21)
        Me.txt_id.TabIndex = 1
        Me.txt_id.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(148, 127)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label27.Size = New System.Drawing.Size(73, 13)
        Me.Label27.TabIndex = 25
        Me.Label27.Text = "وضعيت تاهل :"
        '
        'cmb_tahol
        '
        Me.cmb_tahol.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_tahol.FormattingEnabled = True
        Me.cmb_tahol.Items.AddRange(New Object() {"متاهل", "مجرد"})
        Me.cmb_tahol.Location = New System.Drawing.Point(21, 124)
        Me.cmb_tahol.Name = "cmb_tahol"
        Me.cmb_tahol.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmb_tahol.Size = New System.Drawing.Size(121, 21)
        Me.cmb_tahol.TabIndex = 11
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(148, 154)
        Me.Label54.Name = "Label54"
        Me.Label54.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label54.Size = New System.Drawing.Size(71, 13)
        Me.Label54.TabIndex = 76
        Me.Label54.Text = "وضعیت بیمه :"
        '
        'txt_telvahed
        '
        Me.txt_telvahed.Location = New System.Drawing.Point(238, 151)
        Me.txt_telvahed.MaxLength = 11
        Me.txt_telvahed.Name = "txt_telvahed"
        Me.txt_telvahed.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_telvahed.Size = New System.Drawing.Size(121, 21)
        Me.txt_telvahed.TabIndex = 8
        '
        'txt_codemeli
        '
        Me.txt_codemeli.Location = New System.Drawing.Point(461, 97)
        Me.txt_codemeli.MaxLength = 10
        Me.txt_codemeli.Name = "txt_codemeli"
        Me.txt_codemeli.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_codemeli.Size = New System.Drawing.Size(121, 21)
        Me.txt_codemeli.TabIndex = 1
        '
        'txt_nam
        '
        Me.txt_nam.Location = New System.Drawing.Point(461, 124)
        Me.txt_nam.Name = "txt_nam"
        Me.txt_nam.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_nam.Size = New System.Drawing.Size(121, 21)
        Me.txt_nam.TabIndex = 3
        '
        'txt_namkha
        '
        Me.txt_namkha.Location = New System.Drawing.Point(461, 151)
        Me.txt_namkha.Name = "txt_namkha"
        Me.txt_namkha.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_namkha.Size = New System.Drawing.Size(121, 21)
        Me.txt_namkha.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(365, 154)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label12.Size = New System.Drawing.Size(75, 13)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "تلفن یا همراه :"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(588, 73)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label40.Size = New System.Drawing.Size(74, 13)
        Me.Label40.TabIndex = 68
        Me.Label40.Text = "شماره پرونده :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(588, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "کد ملی :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(588, 127)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "نام :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(588, 154)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(72, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "نام خانوادگی :"
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.id0, Me.mark, Me.id2, Me.semat, Me.nam, Me.namped, Me.raste, Me.advahed})
        Me.ListView1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ListView1.Location = New System.Drawing.Point(25, 256)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ListView1.RightToLeftLayout = True
        Me.ListView1.Size = New System.Drawing.Size(660, 129)
        Me.ListView1.TabIndex = 18
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'id0
        '
        Me.id0.Text = ""
        Me.id0.Width = 0
        '
        'mark
        '
        Me.mark.Text = ""
        Me.mark.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.mark.Width = 20
        '
        'id2
        '
        Me.id2.Text = "پرونده"
        Me.id2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.id2.Width = 70
        '
        'semat
        '
        Me.semat.Text = "سمت"
        Me.semat.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.semat.Width = 45
        '
        'nam
        '
        Me.nam.Text = "نام و نام خانوادگی"
        Me.nam.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nam.Width = 130
        '
        'namped
        '
        Me.namped.Text = "نام پدر"
        Me.namped.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.namped.Width = 70
        '
        'raste
        '
        Me.raste.Text = "رسته"
        Me.raste.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.raste.Width = 100
        '
        'advahed
        '
        Me.advahed.Text = "آدرس"
        Me.advahed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.advahed.Width = 200
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.btn_sms)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cmb_order)
        Me.GroupBox1.Controls.Add(Me.btn_excel)
        Me.GroupBox1.Controls.Add(Me.btn_print)
        Me.GroupBox1.Controls.Add(Me.btn_serch)
        Me.GroupBox1.Controls.Add(Me.cmb_rpt)
        Me.GroupBox1.Location = New System.Drawing.Point(25, 205)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(660, 45)
        Me.GroupBox1.TabIndex = 112
        Me.GroupBox1.TabStop = False
        '
        'btn_sms
        '
        Me.btn_sms.BackColor = System.Drawing.Color.White
        Me.btn_sms.BackgroundImage = My.Resources.sms
        Me.btn_sms.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_sms.FlatAppearance.BorderSize = 0
        Me.btn_sms.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_sms.ImageKey = "(none)"
        Me.btn_sms.Location = New System.Drawing.Point(12, 11)
        Me.btn_sms.Name = "btn_sms"
        Me.btn_sms.Size = New System.Drawing.Size(30, 30)
        Me.btn_sms.TabIndex = 18
        Me.btn_sms.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(355, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(89, 13)
        Me.Label8.TabIndex = 117
        Me.Label8.Text = "نوع گزارش چاپی :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(578, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(78, 13)
        Me.Label4.TabIndex = 85
        Me.Label4.Text = "مرتب سازی با :"
        '
        'cmb_order
        '
        Me.cmb_order.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_order.FormattingEnabled = True
        Me.cmb_order.Items.AddRange(New Object() {"شماره پرونده", "نام خانوادگی", "آدرس واحد صنفی", "پلاک واحد صنفی", "تاریخ صدور", "تاریخ انقضاء"})
        Me.cmb_order.Location = New System.Drawing.Point(451, 15)
        Me.cmb_order.Name = "cmb_order"
        Me.cmb_order.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmb_order.Size = New System.Drawing.Size(121, 21)
        Me.cmb_order.TabIndex = 13
        '
        'btn_excel
        '
        Me.btn_excel.BackgroundImage = My.Resources.exel
        Me.btn_excel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_excel.FlatAppearance.BorderSize = 0
        Me.btn_excel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_excel.ImageKey = "(none)"
        Me.btn_excel.Location = New System.Drawing.Point(47, 11)
        Me.btn_excel.Name = "btn_excel"
        Me.btn_excel.Size = New System.Drawing.Size(30, 30)
        Me.btn_excel.TabIndex = 17
        Me.btn_excel.UseVisualStyleBackColor = True
        '
        'btn_print
        '
        Me.btn_print.BackColor = System.Drawing.Color.White
        Me.btn_print.BackgroundImage = My.Resources.printer
        Me.btn_print.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_print.FlatAppearance.BorderSize = 0
        Me.btn_print.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_print.ImageKey = "(none)"
        Me.btn_print.Location = New System.Drawing.Point(192, 11)
        Me.btn_print.Name = "btn_print"
        Me.btn_print.Size = New System.Drawing.Size(30, 30)
        Me.btn_print.TabIndex = 15
        Me.btn_print.UseVisualStyleBackColor = False
        '
        'btn_serch
        '
        Me.btn_serch.BackColor = System.Drawing.Color.White
        Me.btn_serch.BackgroundImage = My.Resources.search
        Me.btn_serch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_serch.FlatAppearance.BorderSize = 0
        Me.btn_serch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_serch.ImageKey = "(none)"
        Me.btn_serch.Location = New System.Drawing.Point(83, 11)
        Me.btn_serch.Name = "btn_serch"
        Me.btn_serch.Size = New System.Drawing.Size(30, 30)
        Me.btn_serch.TabIndex = 16
        Me.btn_serch.UseVisualStyleBackColor = False
        '
        'cmb_rpt
        '
        Me.cmb_rpt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_rpt.ForeColor = System.Drawing.Color.Blue
        Me.cmb_rpt.FormattingEnabled = True
        Me.cmb_rpt.Items.AddRange(New Object() {"لیست بازرسی", "لیست انتخابات", "لیست پیگیری"})
        Me.cmb_rpt.Location = New System.Drawing.Point(228, 15)
        Me.cmb_rpt.Name = "cmb_rpt"
        Me.cmb_rpt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmb_rpt.Size = New System.Drawing.Size(121, 21)
        Me.cmb_rpt.TabIndex = 14
        '
        'TabControl1
        '
        Me.TabControl1.AllowDrop = True
        Me.TabControl1.Controls.Add(Me.Tab_fardi)
        Me.TabControl1.Controls.Add(Me.Tab_vahed)
        Me.TabControl1.Location = New System.Drawing.Point(11, 8)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(688, 391)
        Me.TabControl1.TabIndex = 109
        '
        'cmb_Count
        '
        Me.cmb_Count.FormattingEnabled = True
        Me.cmb_Count.Items.AddRange(New Object() {"50", "100", "500", "1000", "5000", "10000"})
        Me.cmb_Count.Location = New System.Drawing.Point(476, 399)
        Me.cmb_Count.Name = "cmb_Count"
        Me.cmb_Count.Size = New System.Drawing.Size(121, 21)
        Me.cmb_Count.TabIndex = 115
        Me.cmb_Count.Text = "50"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(603, 402)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label13.Size = New System.Drawing.Size(70, 13)
        Me.Label13.TabIndex = 116
        Me.Label13.Text = "تعداد نمایش :"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Green
        Me.Label20.Location = New System.Drawing.Point(142, 403)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(329, 13)
        Me.Label20.TabIndex = 117
        Me.Label20.Text = "برای انتخاب چندگانه Ctrl و برای علامتگذاری Ctrl + Enter را فشار دهید"
        '
        'cmb_free
        '
        Me.cmb_free.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_free.FormattingEnabled = True
        Me.cmb_free.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.cmb_free.Location = New System.Drawing.Point(22, 151)
        Me.cmb_free.Name = "cmb_free"
        Me.cmb_free.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmb_free.Size = New System.Drawing.Size(121, 21)
        Me.cmb_free.TabIndex = 36
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(149, 154)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label22.Size = New System.Drawing.Size(48, 13)
        Me.Label22.TabIndex = 106
        Me.Label22.Text = "سهمیه :"
        '
        'Frm_find
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(711, 423)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cmb_Count)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lab_cunt)
        Me.Controls.Add(Me.lab_cuntt)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_find"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tab_vahed.ResumeLayout(False)
        Me.Tab_vahed.PerformLayout()
        Me.Tab_fardi.ResumeLayout(False)
        Me.Tab_fardi.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
