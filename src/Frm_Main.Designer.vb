<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Main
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
        Me.BottomToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.TopToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.RightToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.LeftToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.ContentPanel = New System.Windows.Forms.ToolStripContentPanel()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mno_file = New System.Windows.Forms.ToolStripMenuItem()
        Me.mno_new = New System.Windows.Forms.ToolStripMenuItem()
        Me.mno_find = New System.Windows.Forms.ToolStripMenuItem()
        Me.mno_savabeg = New System.Windows.Forms.ToolStripMenuItem()
        Me.mno_andikator = New System.Windows.Forms.ToolStripMenuItem()
        Me.mno_addname = New System.Windows.Forms.ToolStripMenuItem()
        Me.mno_findname = New System.Windows.Forms.ToolStripMenuItem()
        Me.mno_hesab = New System.Windows.Forms.ToolStripMenuItem()
        Me.mno_printfish = New System.Windows.Forms.ToolStripMenuItem()
        Me.mno_hesabaza = New System.Windows.Forms.ToolStripMenuItem()
        Me.mno_grouphesab = New System.Windows.Forms.ToolStripMenuItem()
        Me.mno_options = New System.Windows.Forms.ToolStripMenuItem()
        Me.mno_base = New System.Windows.Forms.ToolStripMenuItem()
        Me.mno_background = New System.Windows.Forms.ToolStripMenuItem()
        Me.mno_import = New System.Windows.Forms.ToolStripMenuItem()
        Me.mno_users = New System.Windows.Forms.ToolStripMenuItem()
        Me.mno_user = New System.Windows.Forms.ToolStripMenuItem()
        Me.mno_raste = New System.Windows.Forms.ToolStripMenuItem()
        Me.mno_selectscaner = New System.Windows.Forms.ToolStripMenuItem()
        Me.mno_amar = New System.Windows.Forms.ToolStripMenuItem()
        Me.پروانههایمعتبرToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mno_sms = New System.Windows.Forms.ToolStripMenuItem()
        Me.mno_sendsms = New System.Windows.Forms.ToolStripMenuItem()
        Me.mno_rptsms = New System.Windows.Forms.ToolStripMenuItem()
        Me.mno_charje = New System.Windows.Forms.ToolStripMenuItem()
        Me.mno_smsman = New System.Windows.Forms.ToolStripMenuItem()
        Me.mno_tools = New System.Windows.Forms.ToolStripMenuItem()
        Me.mno_scan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mno_backup = New System.Windows.Forms.ToolStripMenuItem()
        Me.تهیهنسخهپشتیبانToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.بازگردانینسخهپشتیبانToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mno_help = New System.Windows.Forms.ToolStripMenuItem()
        Me.راهنماToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.دربارهاصنافToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mno_exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lab_version = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btn_new = New System.Windows.Forms.ToolStripButton()
        Me.btn_find = New System.Windows.Forms.ToolStripButton()
        Me.btn_andikator = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_scan = New System.Windows.Forms.ToolStripButton()
        Me.btn_user = New System.Windows.Forms.ToolStripButton()
        Me.btn_base = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.btn_exit = New System.Windows.Forms.ToolStripButton()
        Me.lab_valdara = New System.Windows.Forms.ToolStripLabel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lab_date = New System.Windows.Forms.Label()
        Me.lab_time = New System.Windows.Forms.Label()
        Me.lab_day = New System.Windows.Forms.Label()
        Me.lab_amlak = New System.Windows.Forms.Label()
        Me.pic_amlak = New System.Windows.Forms.PictureBox()
        Me.lab_post = New System.Windows.Forms.Label()
        Me.pic_post = New System.Windows.Forms.PictureBox()
        Me.lab_auto = New System.Windows.Forms.Label()
        Me.Pic_auto = New System.Windows.Forms.PictureBox()
        Me.lab_iranianasnaf = New System.Windows.Forms.Label()
        Me.lab_sms = New System.Windows.Forms.Label()
        Me.Pic_iranianasnaf = New System.Windows.Forms.PictureBox()
        Me.Pic_sms = New System.Windows.Forms.PictureBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lab_user = New System.Windows.Forms.Label()
        Me.pic_usericon = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.pic_amlak, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_post, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_auto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_iranianasnaf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_sms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_usericon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BottomToolStripPanel
        '
        Me.BottomToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.BottomToolStripPanel.Name = "BottomToolStripPanel"
        Me.BottomToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.BottomToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.BottomToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'TopToolStripPanel
        '
        Me.TopToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.TopToolStripPanel.Name = "TopToolStripPanel"
        Me.TopToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.TopToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.TopToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'RightToolStripPanel
        '
        Me.RightToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.RightToolStripPanel.Name = "RightToolStripPanel"
        Me.RightToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.RightToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.RightToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'LeftToolStripPanel
        '
        Me.LeftToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.LeftToolStripPanel.Name = "LeftToolStripPanel"
        Me.LeftToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.LeftToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.LeftToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'ContentPanel
        '
        Me.ContentPanel.AutoScroll = True
        Me.ContentPanel.Size = New System.Drawing.Size(678, 562)
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.MenuStrip1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mno_file, Me.mno_andikator, Me.mno_hesab, Me.mno_options, Me.mno_amar, Me.mno_sms, Me.mno_tools, Me.mno_backup, Me.mno_help, Me.mno_exit})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(3, 5, 0, 5)
        Me.MenuStrip1.Size = New System.Drawing.Size(904, 32)
        Me.MenuStrip1.Stretch = False
        Me.MenuStrip1.TabIndex = 74
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mno_file
        '
        Me.mno_file.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mno_new, Me.mno_find, Me.mno_savabeg})
        Me.mno_file.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.mno_file.ForeColor = System.Drawing.Color.Gray
        Me.mno_file.Name = "mno_file"
        Me.mno_file.Size = New System.Drawing.Size(55, 22)
        Me.mno_file.Text = "پرونده"
        '
        'mno_new
        '
        Me.mno_new.Name = "mno_new"
        Me.mno_new.Size = New System.Drawing.Size(177, 22)
        Me.mno_new.Text = "متقاضی جدید"
        '
        'mno_find
        '
        Me.mno_find.Name = "mno_find"
        Me.mno_find.Size = New System.Drawing.Size(177, 22)
        Me.mno_find.Text = "جستجوی پرونده"
        '
        'mno_savabeg
        '
        Me.mno_savabeg.Name = "mno_savabeg"
        Me.mno_savabeg.Size = New System.Drawing.Size(177, 22)
        Me.mno_savabeg.Text = "سوابق متفرقه"
        '
        'mno_andikator
        '
        Me.mno_andikator.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mno_andikator.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mno_addname, Me.mno_findname})
        Me.mno_andikator.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.mno_andikator.ForeColor = System.Drawing.Color.Gray
        Me.mno_andikator.Image = My.Resources.Resources.xfmail
        Me.mno_andikator.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mno_andikator.Name = "mno_andikator"
        Me.mno_andikator.Size = New System.Drawing.Size(65, 22)
        Me.mno_andikator.Text = "مکاتبات"
        Me.mno_andikator.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'mno_addname
        '
        Me.mno_addname.Name = "mno_addname"
        Me.mno_addname.Size = New System.Drawing.Size(167, 22)
        Me.mno_addname.Text = "ثبت نامه"
        '
        'mno_findname
        '
        Me.mno_findname.Name = "mno_findname"
        Me.mno_findname.Size = New System.Drawing.Size(167, 22)
        Me.mno_findname.Text = "جستجوی نامه"
        '
        'mno_hesab
        '
        Me.mno_hesab.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mno_printfish, Me.mno_hesabaza, Me.mno_grouphesab})
        Me.mno_hesab.ForeColor = System.Drawing.Color.Gray
        Me.mno_hesab.Name = "mno_hesab"
        Me.mno_hesab.Size = New System.Drawing.Size(69, 22)
        Me.mno_hesab.Text = "امورمالی"
        '
        'mno_printfish
        '
        Me.mno_printfish.Name = "mno_printfish"
        Me.mno_printfish.Size = New System.Drawing.Size(209, 22)
        Me.mno_printfish.Text = "چاپ فیش بانکی"
        '
        'mno_hesabaza
        '
        Me.mno_hesabaza.Name = "mno_hesabaza"
        Me.mno_hesabaza.Size = New System.Drawing.Size(209, 22)
        Me.mno_hesabaza.Text = "گزارش حساب اعضاء"
        '
        'mno_grouphesab
        '
        Me.mno_grouphesab.Name = "mno_grouphesab"
        Me.mno_grouphesab.Size = New System.Drawing.Size(209, 22)
        Me.mno_grouphesab.Text = "ثبت عضویت های سالانه"
        '
        'mno_options
        '
        Me.mno_options.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mno_options.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mno_base, Me.mno_background, Me.mno_import, Me.mno_users, Me.mno_user, Me.mno_raste, Me.mno_selectscaner})
        Me.mno_options.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.mno_options.ForeColor = System.Drawing.Color.Gray
        Me.mno_options.Image = My.Resources.Resources.advancedsettings
        Me.mno_options.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mno_options.Name = "mno_options"
        Me.mno_options.Size = New System.Drawing.Size(70, 22)
        Me.mno_options.Text = "تنظیمات"
        Me.mno_options.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'mno_base
        '
        Me.mno_base.Name = "mno_base"
        Me.mno_base.Size = New System.Drawing.Size(187, 22)
        Me.mno_base.Text = "اطلاعات پایه"
        '
        'mno_background
        '
        Me.mno_background.Name = "mno_background"
        Me.mno_background.Size = New System.Drawing.Size(187, 22)
        Me.mno_background.Text = "تصویر زمینه"
        '
        'mno_import
        '
        Me.mno_import.Name = "mno_import"
        Me.mno_import.Size = New System.Drawing.Size(187, 22)
        Me.mno_import.Text = "ورود انبوه داده"
        Me.mno_import.Visible = False
        '
        'mno_users
        '
        Me.mno_users.Name = "mno_users"
        Me.mno_users.Size = New System.Drawing.Size(187, 22)
        Me.mno_users.Text = "مدیریت کاربران"
        Me.mno_users.Visible = False
        '
        'mno_user
        '
        Me.mno_user.Name = "mno_user"
        Me.mno_user.Size = New System.Drawing.Size(187, 22)
        Me.mno_user.Text = "اطلاعات کاربر"
        '
        'mno_raste
        '
        Me.mno_raste.Name = "mno_raste"
        Me.mno_raste.Size = New System.Drawing.Size(187, 22)
        Me.mno_raste.Text = "رسته های صنفی"
        '
        'mno_selectscaner
        '
        Me.mno_selectscaner.Name = "mno_selectscaner"
        Me.mno_selectscaner.Size = New System.Drawing.Size(187, 22)
        Me.mno_selectscaner.Text = "انتخاب اسکنر"
        '
        'mno_amar
        '
        Me.mno_amar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.پروانههایمعتبرToolStripMenuItem})
        Me.mno_amar.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.mno_amar.ForeColor = System.Drawing.Color.Gray
        Me.mno_amar.Name = "mno_amar"
        Me.mno_amar.Size = New System.Drawing.Size(41, 22)
        Me.mno_amar.Text = "آمار"
        '
        'پروانههایمعتبرToolStripMenuItem
        '
        Me.پروانههایمعتبرToolStripMenuItem.Name = "پروانههایمعتبرToolStripMenuItem"
        Me.پروانههایمعتبرToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.پروانههایمعتبرToolStripMenuItem.Text = "پروانه کسب"
        '
        'mno_sms
        '
        Me.mno_sms.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mno_sendsms, Me.mno_rptsms, Me.mno_charje, Me.mno_smsman})
        Me.mno_sms.ForeColor = System.Drawing.Color.Gray
        Me.mno_sms.Name = "mno_sms"
        Me.mno_sms.Size = New System.Drawing.Size(114, 22)
        Me.mno_sms.Text = "مدیریت پیام کوتاه"
        '
        'mno_sendsms
        '
        Me.mno_sendsms.Name = "mno_sendsms"
        Me.mno_sendsms.Size = New System.Drawing.Size(150, 22)
        Me.mno_sendsms.Text = "ارسال پیام"
        '
        'mno_rptsms
        '
        Me.mno_rptsms.Name = "mno_rptsms"
        Me.mno_rptsms.Size = New System.Drawing.Size(150, 22)
        Me.mno_rptsms.Text = "گزارش ارسال"
        '
        'mno_charje
        '
        Me.mno_charje.Name = "mno_charje"
        Me.mno_charje.Size = New System.Drawing.Size(150, 22)
        Me.mno_charje.Text = "شارژ اعتبار"
        '
        'mno_smsman
        '
        Me.mno_smsman.Name = "mno_smsman"
        Me.mno_smsman.Size = New System.Drawing.Size(150, 22)
        Me.mno_smsman.Text = "مدیریت پیامها"
        Me.mno_smsman.Visible = False
        '
        'mno_tools
        '
        Me.mno_tools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mno_scan})
        Me.mno_tools.ForeColor = System.Drawing.Color.Gray
        Me.mno_tools.Name = "mno_tools"
        Me.mno_tools.Size = New System.Drawing.Size(109, 22)
        Me.mno_tools.Text = "ابزارهای کاربردی"
        '
        'mno_scan
        '
        Me.mno_scan.Name = "mno_scan"
        Me.mno_scan.Size = New System.Drawing.Size(109, 22)
        Me.mno_scan.Text = "اسکنر"
        '
        'mno_backup
        '
        Me.mno_backup.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.تهیهنسخهپشتیبانToolStripMenuItem, Me.بازگردانینسخهپشتیبانToolStripMenuItem})
        Me.mno_backup.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.mno_backup.ForeColor = System.Drawing.Color.Gray
        Me.mno_backup.Name = "mno_backup"
        Me.mno_backup.Size = New System.Drawing.Size(69, 22)
        Me.mno_backup.Text = "پشتیبان"
        Me.mno_backup.Visible = False
        '
        'تهیهنسخهپشتیبانToolStripMenuItem
        '
        Me.تهیهنسخهپشتیبانToolStripMenuItem.Name = "تهیهنسخهپشتیبانToolStripMenuItem"
        Me.تهیهنسخهپشتیبانToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.تهیهنسخهپشتیبانToolStripMenuItem.Text = "تهیه نسخه پشتیبان"
        '
        'بازگردانینسخهپشتیبانToolStripMenuItem
        '
        Me.بازگردانینسخهپشتیبانToolStripMenuItem.Name = "بازگردانینسخهپشتیبانToolStripMenuItem"
        Me.بازگردانینسخهپشتیبانToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.بازگردانینسخهپشتیبانToolStripMenuItem.Text = "بازگردانی نسخه پشتیبان"
        '
        'mno_help
        '
        Me.mno_help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.راهنماToolStripMenuItem, Me.دربارهاصنافToolStripMenuItem})
        Me.mno_help.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.mno_help.ForeColor = System.Drawing.Color.Gray
        Me.mno_help.Name = "mno_help"
        Me.mno_help.Size = New System.Drawing.Size(57, 22)
        Me.mno_help.Text = "راهنما"
        Me.mno_help.Visible = False
        '
        'راهنماToolStripMenuItem
        '
        Me.راهنماToolStripMenuItem.Name = "راهنماToolStripMenuItem"
        Me.راهنماToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.راهنماToolStripMenuItem.Text = "راهنما"
        '
        'دربارهاصنافToolStripMenuItem
        '
        Me.دربارهاصنافToolStripMenuItem.Name = "دربارهاصنافToolStripMenuItem"
        Me.دربارهاصنافToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.دربارهاصنافToolStripMenuItem.Text = "درباره اصناف"
        '
        'mno_exit
        '
        Me.mno_exit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mno_exit.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.mno_exit.ForeColor = System.Drawing.Color.Gray
        Me.mno_exit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mno_exit.Name = "mno_exit"
        Me.mno_exit.Size = New System.Drawing.Size(51, 22)
        Me.mno_exit.Text = "خروج"
        Me.mno_exit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lab_version})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 618)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(904, 22)
        Me.StatusStrip1.TabIndex = 83
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lab_version
        '
        Me.lab_version.Name = "lab_version"
        Me.lab_version.Size = New System.Drawing.Size(40, 17)
        Me.lab_version.Text = "نسخه :"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AllowItemReorder = True
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Right
        Me.ToolStrip1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripMargin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(64, 64)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_new, Me.btn_find, Me.btn_andikator, Me.ToolStripSeparator1, Me.btn_scan, Me.btn_user, Me.btn_base, Me.toolStripSeparator, Me.btn_exit, Me.lab_valdara})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(731, 32)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.Size = New System.Drawing.Size(173, 586)
        Me.ToolStrip1.TabIndex = 84
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btn_new
        '
        Me.btn_new.ForeColor = System.Drawing.Color.ForestGreen
        Me.btn_new.Image = My.Resources.Resources.mydocuments
        Me.btn_new.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_new.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_new.Margin = New System.Windows.Forms.Padding(10, 2, 10, 2)
        Me.btn_new.Name = "btn_new"
        Me.btn_new.Size = New System.Drawing.Size(152, 68)
        Me.btn_new.Text = "&متقاضی جدید"
        '
        'btn_find
        '
        Me.btn_find.ForeColor = System.Drawing.Color.ForestGreen
        Me.btn_find.Image = My.Resources.Resources.search
        Me.btn_find.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_find.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_find.Margin = New System.Windows.Forms.Padding(10, 2, 10, 2)
        Me.btn_find.Name = "btn_find"
        Me.btn_find.Size = New System.Drawing.Size(152, 68)
        Me.btn_find.Text = "&جستجو"
        '
        'btn_andikator
        '
        Me.btn_andikator.ForeColor = System.Drawing.Color.ForestGreen
        Me.btn_andikator.Image = My.Resources.Resources.xfmail
        Me.btn_andikator.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_andikator.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_andikator.Margin = New System.Windows.Forms.Padding(10, 2, 10, 2)
        Me.btn_andikator.Name = "btn_andikator"
        Me.btn_andikator.Size = New System.Drawing.Size(152, 68)
        Me.btn_andikator.Text = "&مکاتبات"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(172, 6)
        '
        'btn_scan
        '
        Me.btn_scan.ForeColor = System.Drawing.Color.ForestGreen
        Me.btn_scan.Image = My.Resources.Resources.scanner
        Me.btn_scan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_scan.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_scan.Margin = New System.Windows.Forms.Padding(10, 2, 10, 2)
        Me.btn_scan.Name = "btn_scan"
        Me.btn_scan.Size = New System.Drawing.Size(152, 68)
        Me.btn_scan.Text = "اسکنر"
        Me.btn_scan.ToolTipText = "اسکن عکس"
        '
        'btn_user
        '
        Me.btn_user.ForeColor = System.Drawing.Color.ForestGreen
        Me.btn_user.Image = My.Resources.Resources.personal
        Me.btn_user.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_user.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_user.Margin = New System.Windows.Forms.Padding(10, 2, 10, 2)
        Me.btn_user.Name = "btn_user"
        Me.btn_user.Size = New System.Drawing.Size(152, 68)
        Me.btn_user.Text = "پروفایل کاربر"
        '
        'btn_base
        '
        Me.btn_base.ForeColor = System.Drawing.Color.ForestGreen
        Me.btn_base.Image = My.Resources.Resources.advancedsettings
        Me.btn_base.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_base.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_base.Margin = New System.Windows.Forms.Padding(10, 2, 10, 2)
        Me.btn_base.Name = "btn_base"
        Me.btn_base.Size = New System.Drawing.Size(152, 68)
        Me.btn_base.Text = "تنظیمات"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(172, 6)
        '
        'btn_exit
        '
        Me.btn_exit.ForeColor = System.Drawing.Color.ForestGreen
        Me.btn_exit.Image = My.Resources.Resources.Exit_
        Me.btn_exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_exit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_exit.Margin = New System.Windows.Forms.Padding(10, 2, 10, 2)
        Me.btn_exit.Name = "btn_exit"
        Me.btn_exit.Size = New System.Drawing.Size(152, 68)
        Me.btn_exit.Text = "خروج"
        '
        'lab_valdara
        '
        Me.lab_valdara.Font = New System.Drawing.Font("Times New Roman", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_valdara.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lab_valdara.IsLink = True
        Me.lab_valdara.Margin = New System.Windows.Forms.Padding(0, 40, 0, 2)
        Me.lab_valdara.Name = "lab_valdara"
        Me.lab_valdara.Size = New System.Drawing.Size(172, 13)
        Me.lab_valdara.Text = "WWW.PORTAL.EXAMPLE"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TabControl1.Location = New System.Drawing.Point(0, 501)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(731, 117)
        Me.TabControl1.TabIndex = 89
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage1.Controls.Add(Me.WebBrowser1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(723, 91)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "تغییرات جدید سامانه"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(3, 3)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Me.WebBrowser1.Size = New System.Drawing.Size(713, 81)
        Me.WebBrowser1.TabIndex = 0
        Me.WebBrowser1.Url = New System.Uri("http://portal.example/version.htm", System.UriKind.Absolute)
        '
        'TabPage2
        '
        Me.TabPage2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(723, 91)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "کارهای در حال انجام"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Location = New System.Drawing.Point(0, 32)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.RightToLeftLayout = True
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(731, 469)
        Me.TabControl2.TabIndex = 90
        '
        'TabPage3
        '
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TabPage3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Controls.Add(Me.Panel1)
        Me.TabPage3.Controls.Add(Me.lab_amlak)
        Me.TabPage3.Controls.Add(Me.pic_amlak)
        Me.TabPage3.Controls.Add(Me.lab_post)
        Me.TabPage3.Controls.Add(Me.pic_post)
        Me.TabPage3.Controls.Add(Me.lab_auto)
        Me.TabPage3.Controls.Add(Me.Pic_auto)
        Me.TabPage3.Controls.Add(Me.lab_iranianasnaf)
        Me.TabPage3.Controls.Add(Me.lab_sms)
        Me.TabPage3.Controls.Add(Me.Pic_iranianasnaf)
        Me.TabPage3.Controls.Add(Me.Pic_sms)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(723, 443)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "میز کار کاربر"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.Label1.Location = New System.Drawing.Point(212, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 17)
        Me.Label1.TabIndex = 100
        Me.Label1.Text = "Label1"
        Me.Label1.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Location = New System.Drawing.Point(30, 34)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(158, 120)
        Me.Panel1.TabIndex = 99
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.Window
        Me.Label2.Location = New System.Drawing.Point(94, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "تاریخ و زمان"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.lab_date)
        Me.Panel2.Controls.Add(Me.lab_time)
        Me.Panel2.Controls.Add(Me.lab_day)
        Me.Panel2.Location = New System.Drawing.Point(1, 30)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(155, 88)
        Me.Panel2.TabIndex = 0
        '
        'lab_date
        '
        Me.lab_date.BackColor = System.Drawing.Color.Transparent
        Me.lab_date.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_date.ForeColor = System.Drawing.Color.Black
        Me.lab_date.Location = New System.Drawing.Point(1, 64)
        Me.lab_date.Name = "lab_date"
        Me.lab_date.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lab_date.Size = New System.Drawing.Size(81, 25)
        Me.lab_date.TabIndex = 91
        Me.lab_date.Text = "0000/00/00"
        Me.lab_date.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lab_time
        '
        Me.lab_time.BackColor = System.Drawing.Color.Transparent
        Me.lab_time.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_time.ForeColor = System.Drawing.Color.Black
        Me.lab_time.Location = New System.Drawing.Point(85, 0)
        Me.lab_time.Name = "lab_time"
        Me.lab_time.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lab_time.Size = New System.Drawing.Size(67, 18)
        Me.lab_time.TabIndex = 92
        Me.lab_time.Text = "00:00:00"
        Me.lab_time.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lab_day
        '
        Me.lab_day.Font = New System.Drawing.Font("Tahoma", 39.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_day.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lab_day.Location = New System.Drawing.Point(30, 5)
        Me.lab_day.Name = "lab_day"
        Me.lab_day.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lab_day.Size = New System.Drawing.Size(96, 71)
        Me.lab_day.TabIndex = 93
        Me.lab_day.Text = "00"
        Me.lab_day.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_amlak
        '
        Me.lab_amlak.AutoSize = True
        Me.lab_amlak.Location = New System.Drawing.Point(21, 418)
        Me.lab_amlak.Name = "lab_amlak"
        Me.lab_amlak.Size = New System.Drawing.Size(85, 13)
        Me.lab_amlak.TabIndex = 98
        Me.lab_amlak.Text = "کدرهگیری املاک"
        Me.lab_amlak.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic_amlak
        '
        Me.pic_amlak.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pic_amlak.Image = My.Resources.Resources.amlak
        Me.pic_amlak.Location = New System.Drawing.Point(30, 351)
        Me.pic_amlak.Name = "pic_amlak"
        Me.pic_amlak.Size = New System.Drawing.Size(64, 64)
        Me.pic_amlak.TabIndex = 97
        Me.pic_amlak.TabStop = False
        '
        'lab_post
        '
        Me.lab_post.AutoSize = True
        Me.lab_post.Location = New System.Drawing.Point(20, 335)
        Me.lab_post.Name = "lab_post"
        Me.lab_post.Size = New System.Drawing.Size(81, 13)
        Me.lab_post.TabIndex = 96
        Me.lab_post.Text = "دریافت کدپستی"
        Me.lab_post.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic_post
        '
        Me.pic_post.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pic_post.Image = My.Resources.Resources.post
        Me.pic_post.Location = New System.Drawing.Point(29, 268)
        Me.pic_post.Name = "pic_post"
        Me.pic_post.Size = New System.Drawing.Size(64, 64)
        Me.pic_post.TabIndex = 95
        Me.pic_post.TabStop = False
        '
        'lab_auto
        '
        Me.lab_auto.AutoSize = True
        Me.lab_auto.Location = New System.Drawing.Point(110, 335)
        Me.lab_auto.Name = "lab_auto"
        Me.lab_auto.Size = New System.Drawing.Size(91, 13)
        Me.lab_auto.TabIndex = 94
        Me.lab_auto.Text = "اتوماسیون مکاتبات"
        Me.lab_auto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Pic_auto
        '
        Me.Pic_auto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_auto.Image = My.Resources.Resources.xfmail
        Me.Pic_auto.Location = New System.Drawing.Point(123, 268)
        Me.Pic_auto.Name = "Pic_auto"
        Me.Pic_auto.Size = New System.Drawing.Size(64, 64)
        Me.Pic_auto.TabIndex = 93
        Me.Pic_auto.TabStop = False
        '
        'lab_iranianasnaf
        '
        Me.lab_iranianasnaf.AutoSize = True
        Me.lab_iranianasnaf.Location = New System.Drawing.Point(121, 250)
        Me.lab_iranianasnaf.Name = "lab_iranianasnaf"
        Me.lab_iranianasnaf.Size = New System.Drawing.Size(70, 13)
        Me.lab_iranianasnaf.TabIndex = 92
        Me.lab_iranianasnaf.Text = "ایرانیان اصناف"
        Me.lab_iranianasnaf.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_sms
        '
        Me.lab_sms.AutoSize = True
        Me.lab_sms.Location = New System.Drawing.Point(24, 250)
        Me.lab_sms.Name = "lab_sms"
        Me.lab_sms.Size = New System.Drawing.Size(83, 13)
        Me.lab_sms.TabIndex = 91
        Me.lab_sms.Text = "سامانه پیام کوتاه"
        Me.lab_sms.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Pic_iranianasnaf
        '
        Me.Pic_iranianasnaf.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_iranianasnaf.Image = My.Resources.Resources.iranianasnaf
        Me.Pic_iranianasnaf.Location = New System.Drawing.Point(123, 183)
        Me.Pic_iranianasnaf.Name = "Pic_iranianasnaf"
        Me.Pic_iranianasnaf.Size = New System.Drawing.Size(64, 64)
        Me.Pic_iranianasnaf.TabIndex = 90
        Me.Pic_iranianasnaf.TabStop = False
        '
        'Pic_sms
        '
        Me.Pic_sms.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_sms.Image = My.Resources.Resources.sms
        Me.Pic_sms.Location = New System.Drawing.Point(33, 183)
        Me.Pic_sms.Name = "Pic_sms"
        Me.Pic_sms.Size = New System.Drawing.Size(64, 64)
        Me.Pic_sms.TabIndex = 89
        Me.Pic_sms.TabStop = False
        '
        'TabPage4
        '
        Me.TabPage4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(723, 443)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "آمار واحدهای صنفی"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(723, 443)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.Text = "کارتابل نامه های ورودی"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'lab_user
        '
        Me.lab_user.AutoSize = True
        Me.lab_user.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.lab_user.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_user.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lab_user.Location = New System.Drawing.Point(9, 7)
        Me.lab_user.Name = "lab_user"
        Me.lab_user.Size = New System.Drawing.Size(29, 14)
        Me.lab_user.TabIndex = 91
        Me.lab_user.Text = "کاربر"
        Me.lab_user.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pic_usericon
        '
        Me.pic_usericon.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.pic_usericon.BackgroundImage = My.Resources.Resources.personal
        Me.pic_usericon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pic_usericon.Location = New System.Drawing.Point(41, 4)
        Me.pic_usericon.Name = "pic_usericon"
        Me.pic_usericon.Size = New System.Drawing.Size(24, 24)
        Me.pic_usericon.TabIndex = 92
        Me.pic_usericon.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(0, 32)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(904, 608)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 73
        Me.PictureBox1.TabStop = False
        '
        'Frm_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ClientSize = New System.Drawing.Size(904, 640)
        Me.Controls.Add(Me.pic_usericon)
        Me.Controls.Add(Me.lab_user)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Frm_Main"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.pic_amlak, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_post, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_auto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_iranianasnaf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_sms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_usericon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents mno_options As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mno_exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents mno_andikator As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents mno_file As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mno_new As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mno_find As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mno_addname As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mno_findname As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mno_base As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mno_background As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mno_import As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mno_users As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mno_user As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mno_amar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mno_help As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mno_backup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btn_new As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_find As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_andikator As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_user As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_base As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_scan As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_exit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lab_version As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lab_valdara As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BottomToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents TopToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents RightToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents LeftToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents ContentPanel As System.Windows.Forms.ToolStripContentPanel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents mno_hesab As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents lab_amlak As System.Windows.Forms.Label
    Friend WithEvents pic_amlak As System.Windows.Forms.PictureBox
    Friend WithEvents lab_post As System.Windows.Forms.Label
    Friend WithEvents pic_post As System.Windows.Forms.PictureBox
    Friend WithEvents lab_auto As System.Windows.Forms.Label
    Friend WithEvents Pic_auto As System.Windows.Forms.PictureBox
    Friend WithEvents lab_iranianasnaf As System.Windows.Forms.Label
    Friend WithEvents lab_sms As System.Windows.Forms.Label
    Friend WithEvents Pic_iranianasnaf As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_sms As System.Windows.Forms.PictureBox
    Friend WithEvents mno_printfish As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mno_sms As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mno_hesabaza As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mno_grouphesab As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mno_sendsms As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mno_rptsms As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تهیهنسخهپشتیبانToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents بازگردانینسخهپشتیبانToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents پروانههایمعتبرToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mno_charje As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents راهنماToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents دربارهاصنافToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mno_smsman As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mno_raste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mno_tools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mno_scan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mno_selectscaner As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lab_date As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lab_time As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lab_day As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lab_user As System.Windows.Forms.Label
    Friend WithEvents pic_usericon As System.Windows.Forms.PictureBox
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents mno_savabeg As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
