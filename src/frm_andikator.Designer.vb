<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_andikator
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_andikator))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lab_date = New System.Windows.Forms.Label()
        Me.lab_id = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.txt_shomare = New System.Windows.Forms.TextBox()
        Me.txt_tarikh = New System.Windows.Forms.MaskedTextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.txt_mozo = New System.Windows.Forms.TextBox()
        Me.txt_matn = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_parvande = New System.Windows.Forms.TextBox()
        Me.cmb_noename = New System.Windows.Forms.ComboBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.list_peyvast = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chk_back = New System.Windows.Forms.CheckBox()
        Me.chk_A4 = New System.Windows.Forms.CheckBox()
        Me.chk_pic = New System.Windows.Forms.CheckBox()
        Me.txt_saheb = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btn_print = New System.Windows.Forms.Button()
        Me.btn_word = New System.Windows.Forms.Button()
        Me.btn_serch = New System.Windows.Forms.Button()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btn_del = New System.Windows.Forms.Button()
        Me.btn_scanpic = New System.Windows.Forms.Button()
        Me.btn_uploadpic = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.lab_date)
        Me.Panel2.Controls.Add(Me.lab_id)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(524, 52)
        Me.Panel2.TabIndex = 21
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(99, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 46
        Me.Label5.Text = "تاریخ :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(99, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 46
        Me.Label3.Text = "شماره :"
        '
        'lab_date
        '
        Me.lab_date.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lab_date.ForeColor = System.Drawing.SystemColors.Window
        Me.lab_date.Location = New System.Drawing.Point(23, 26)
        Me.lab_date.Name = "lab_date"
        Me.lab_date.Size = New System.Drawing.Size(70, 20)
        Me.lab_date.TabIndex = 47
        Me.lab_date.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_id
        '
        Me.lab_id.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lab_id.ForeColor = System.Drawing.SystemColors.Window
        Me.lab_id.Location = New System.Drawing.Point(23, 4)
        Me.lab_id.Name = "lab_id"
        Me.lab_id.Size = New System.Drawing.Size(70, 20)
        Me.lab_id.TabIndex = 46
        Me.lab_id.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(382, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 23)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "مکاتبات"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.xfmail
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(457, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(45, 42)
        Me.PictureBox1.TabIndex = 19
        Me.PictureBox1.TabStop = False
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(84, 20)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(35, 13)
        Me.Label65.TabIndex = 41
        Me.Label65.Text = "تاریخ :"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(201, 20)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(44, 13)
        Me.Label66.TabIndex = 40
        Me.Label66.Text = "شماره :"
        '
        'txt_shomare
        '
        Me.txt_shomare.Location = New System.Drawing.Point(125, 17)
        Me.txt_shomare.Name = "txt_shomare"
        Me.txt_shomare.Size = New System.Drawing.Size(70, 21)
        Me.txt_shomare.TabIndex = 1
        Me.txt_shomare.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_tarikh
        '
        Me.txt_tarikh.Culture = New System.Globalization.CultureInfo("en-US")
        Me.txt_tarikh.Location = New System.Drawing.Point(10, 17)
        Me.txt_tarikh.Mask = "0000/00/00"
        Me.txt_tarikh.Name = "txt_tarikh"
        Me.txt_tarikh.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_tarikh.Size = New System.Drawing.Size(70, 21)
        Me.txt_tarikh.SkipLiterals = False
        Me.txt_tarikh.TabIndex = 2
        Me.txt_tarikh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(412, 101)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(37, 13)
        Me.Label64.TabIndex = 36
        Me.Label64.Text = "شرح :"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(412, 20)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(50, 13)
        Me.Label63.TabIndex = 35
        Me.Label63.Text = "نوع نامه :"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(412, 74)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(46, 13)
        Me.Label62.TabIndex = 33
        Me.Label62.Text = "موضوع :"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(412, 47)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(64, 13)
        Me.Label61.TabIndex = 32
        Me.Label61.Text = "صاحب نامه :"
        '
        'txt_mozo
        '
        Me.txt_mozo.Location = New System.Drawing.Point(10, 71)
        Me.txt_mozo.Name = "txt_mozo"
        Me.txt_mozo.Size = New System.Drawing.Size(396, 21)
        Me.txt_mozo.TabIndex = 4
        '
        'txt_matn
        '
        Me.txt_matn.Location = New System.Drawing.Point(10, 98)
        Me.txt_matn.Multiline = True
        Me.txt_matn.Name = "txt_matn"
        Me.txt_matn.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txt_matn.Size = New System.Drawing.Size(396, 176)
        Me.txt_matn.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(412, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "پرونده :"
        '
        'txt_parvande
        '
        Me.txt_parvande.Location = New System.Drawing.Point(336, 18)
        Me.txt_parvande.Name = "txt_parvande"
        Me.txt_parvande.Size = New System.Drawing.Size(70, 21)
        Me.txt_parvande.TabIndex = 0
        Me.txt_parvande.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmb_noename
        '
        Me.cmb_noename.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_noename.FormattingEnabled = True
        Me.cmb_noename.Items.AddRange(New Object() {"ارسالی", "رسیده"})
        Me.cmb_noename.Location = New System.Drawing.Point(336, 17)
        Me.cmb_noename.Name = "cmb_noename"
        Me.cmb_noename.Size = New System.Drawing.Size(70, 21)
        Me.cmb_noename.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(91, 128)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'list_peyvast
        '
        Me.list_peyvast.BackColor = System.Drawing.SystemColors.Window
        Me.list_peyvast.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.list_peyvast.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.list_peyvast.FullRowSelect = True
        Me.list_peyvast.LargeImageList = Me.ImageList1
        Me.list_peyvast.Location = New System.Drawing.Point(6, 20)
        Me.list_peyvast.Name = "list_peyvast"
        Me.list_peyvast.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.list_peyvast.RightToLeftLayout = True
        Me.list_peyvast.Size = New System.Drawing.Size(458, 246)
        Me.list_peyvast.SmallImageList = Me.ImageList1
        Me.list_peyvast.TabIndex = 55
        Me.list_peyvast.UseCompatibleStateImageBehavior = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 64
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(7, 58)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(508, 376)
        Me.TabControl1.TabIndex = 57
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(500, 350)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "آیتم های اصلی"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chk_back)
        Me.GroupBox2.Controls.Add(Me.chk_A4)
        Me.GroupBox2.Controls.Add(Me.chk_pic)
        Me.GroupBox2.Controls.Add(Me.txt_saheb)
        Me.GroupBox2.Controls.Add(Me.Label63)
        Me.GroupBox2.Controls.Add(Me.Label61)
        Me.GroupBox2.Controls.Add(Me.Label62)
        Me.GroupBox2.Controls.Add(Me.txt_matn)
        Me.GroupBox2.Controls.Add(Me.Label64)
        Me.GroupBox2.Controls.Add(Me.cmb_noename)
        Me.GroupBox2.Controls.Add(Me.txt_mozo)
        Me.GroupBox2.Controls.Add(Me.Label65)
        Me.GroupBox2.Controls.Add(Me.txt_tarikh)
        Me.GroupBox2.Controls.Add(Me.Label66)
        Me.GroupBox2.Controls.Add(Me.txt_shomare)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 60)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(483, 280)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'chk_back
        '
        Me.chk_back.AutoSize = True
        Me.chk_back.Checked = True
        Me.chk_back.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_back.Location = New System.Drawing.Point(416, 257)
        Me.chk_back.Name = "chk_back"
        Me.chk_back.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_back.Size = New System.Drawing.Size(57, 17)
        Me.chk_back.TabIndex = 8
        Me.chk_back.Text = "دو برگ"
        Me.chk_back.UseVisualStyleBackColor = True
        '
        'chk_A4
        '
        Me.chk_A4.AutoSize = True
        Me.chk_A4.Location = New System.Drawing.Point(416, 211)
        Me.chk_A4.Name = "chk_A4"
        Me.chk_A4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_A4.Size = New System.Drawing.Size(39, 17)
        Me.chk_A4.TabIndex = 6
        Me.chk_A4.Text = "A4"
        Me.chk_A4.UseVisualStyleBackColor = True
        '
        'chk_pic
        '
        Me.chk_pic.AutoSize = True
        Me.chk_pic.Checked = True
        Me.chk_pic.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_pic.Location = New System.Drawing.Point(416, 234)
        Me.chk_pic.Name = "chk_pic"
        Me.chk_pic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_pic.Size = New System.Drawing.Size(53, 17)
        Me.chk_pic.TabIndex = 7
        Me.chk_pic.Text = "عکس"
        Me.chk_pic.UseVisualStyleBackColor = True
        '
        'txt_saheb
        '
        Me.txt_saheb.FormattingEnabled = True
        Me.txt_saheb.Items.AddRange(New Object() {"ریاست محترم اتاق اصناف", "ریاست محترم اتاق اصناف - ستاد اجرایی", "ریاست محترم اتاق اصناف - بازرسی و نظارت", "ریاست محترم اداره امور اصناف", "ریاست محترم اداره امور مالیاتی", "ریاست محترم شهرداری منطقه مربوطه", "ریاست محترم سازمان تامین اجتماعی شعبه مربوطه", "ریاست محترم بانک", "ریاست محترم اداره نظارت بر اماکن عمومی ", "ریاست محترم غله و خدمات بازرگانی", "مدیرعامل محترم شرکت غله و خدمات بازرگانی"})
        Me.txt_saheb.Location = New System.Drawing.Point(10, 45)
        Me.txt_saheb.Name = "txt_saheb"
        Me.txt_saheb.Size = New System.Drawing.Size(395, 21)
        Me.txt_saheb.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn_print)
        Me.GroupBox1.Controls.Add(Me.btn_word)
        Me.GroupBox1.Controls.Add(Me.txt_parvande)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btn_serch)
        Me.GroupBox1.Controls.Add(Me.btn_save)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(483, 50)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'btn_print
        '
        Me.btn_print.BackColor = System.Drawing.Color.White
        Me.btn_print.BackgroundImage = My.Resources.Resources.printer
        Me.btn_print.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_print.FlatAppearance.BorderSize = 0
        Me.btn_print.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_print.ImageKey = "(none)"
        Me.btn_print.Location = New System.Drawing.Point(10, 14)
        Me.btn_print.Name = "btn_print"
        Me.btn_print.Size = New System.Drawing.Size(30, 30)
        Me.btn_print.TabIndex = 4
        Me.btn_print.UseVisualStyleBackColor = False
        '
        'btn_word
        '
        Me.btn_word.BackColor = System.Drawing.Color.White
        Me.btn_word.BackgroundImage = My.Resources.Resources.word
        Me.btn_word.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_word.FlatAppearance.BorderSize = 0
        Me.btn_word.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_word.ImageKey = "(none)"
        Me.btn_word.Location = New System.Drawing.Point(46, 14)
        Me.btn_word.Name = "btn_word"
        Me.btn_word.Size = New System.Drawing.Size(30, 30)
        Me.btn_word.TabIndex = 3
        Me.btn_word.UseVisualStyleBackColor = False
        '
        'btn_serch
        '
        Me.btn_serch.BackColor = System.Drawing.Color.White
        Me.btn_serch.BackgroundImage = CType(resources.GetObject("btn_serch.BackgroundImage"), System.Drawing.Image)
        Me.btn_serch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_serch.FlatAppearance.BorderSize = 0
        Me.btn_serch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_serch.ImageKey = "(none)"
        Me.btn_serch.Location = New System.Drawing.Point(118, 14)
        Me.btn_serch.Name = "btn_serch"
        Me.btn_serch.Size = New System.Drawing.Size(30, 30)
        Me.btn_serch.TabIndex = 1
        Me.btn_serch.UseVisualStyleBackColor = False
        '
        'btn_save
        '
        Me.btn_save.BackColor = System.Drawing.Color.White
        Me.btn_save.BackgroundImage = CType(resources.GetObject("btn_save.BackgroundImage"), System.Drawing.Image)
        Me.btn_save.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_save.FlatAppearance.BorderSize = 0
        Me.btn_save.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_save.ImageKey = "(none)"
        Me.btn_save.Location = New System.Drawing.Point(82, 14)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(30, 30)
        Me.btn_save.TabIndex = 2
        Me.btn_save.UseVisualStyleBackColor = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(500, 350)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "پیوست ها"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.list_peyvast)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 60)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(476, 280)
        Me.GroupBox4.TabIndex = 77
        Me.GroupBox4.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btn_del)
        Me.GroupBox3.Controls.Add(Me.btn_scanpic)
        Me.GroupBox3.Controls.Add(Me.btn_uploadpic)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(476, 50)
        Me.GroupBox3.TabIndex = 76
        Me.GroupBox3.TabStop = False
        '
        'btn_del
        '
        Me.btn_del.BackgroundImage = My.Resources.Resources.del1
        Me.btn_del.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_del.FlatAppearance.BorderSize = 0
        Me.btn_del.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_del.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_del.ImageKey = "(none)"
        Me.btn_del.Location = New System.Drawing.Point(6, 14)
        Me.btn_del.Name = "btn_del"
        Me.btn_del.Size = New System.Drawing.Size(30, 30)
        Me.btn_del.TabIndex = 76
        Me.btn_del.UseVisualStyleBackColor = True
        '
        'btn_scanpic
        '
        Me.btn_scanpic.BackgroundImage = My.Resources.Resources.scanner
        Me.btn_scanpic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_scanpic.FlatAppearance.BorderSize = 0
        Me.btn_scanpic.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_scanpic.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_scanpic.ImageKey = "(none)"
        Me.btn_scanpic.Location = New System.Drawing.Point(78, 14)
        Me.btn_scanpic.Name = "btn_scanpic"
        Me.btn_scanpic.Size = New System.Drawing.Size(30, 30)
        Me.btn_scanpic.TabIndex = 74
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
        Me.btn_uploadpic.Location = New System.Drawing.Point(42, 14)
        Me.btn_uploadpic.Name = "btn_uploadpic"
        Me.btn_uploadpic.Size = New System.Drawing.Size(30, 30)
        Me.btn_uploadpic.TabIndex = 75
        Me.btn_uploadpic.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "temp.jpg"
        Me.OpenFileDialog1.Filter = "Image Files(*.jpg)|*.jpg"
        '
        'frm_andikator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(524, 440)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frm_andikator"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents txt_shomare As System.Windows.Forms.TextBox
    Friend WithEvents txt_tarikh As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents txt_mozo As System.Windows.Forms.TextBox
    Friend WithEvents txt_matn As System.Windows.Forms.TextBox
    Friend WithEvents btn_word As System.Windows.Forms.Button
    Friend WithEvents btn_print As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_parvande As System.Windows.Forms.TextBox
    Friend WithEvents cmb_noename As System.Windows.Forms.ComboBox
    Friend WithEvents btn_save As System.Windows.Forms.Button
    Friend WithEvents lab_id As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lab_date As System.Windows.Forms.Label
    Friend WithEvents btn_serch As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents list_peyvast As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents btn_scanpic As System.Windows.Forms.Button
    Friend WithEvents btn_uploadpic As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_del As System.Windows.Forms.Button
    Friend WithEvents txt_saheb As System.Windows.Forms.ComboBox
    Friend WithEvents chk_A4 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_pic As System.Windows.Forms.CheckBox
    Friend WithEvents chk_back As System.Windows.Forms.CheckBox
End Class
