<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_shagelin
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
        Me.txt_sadere = New System.Windows.Forms.TextBox()
        Me.txt_tavalod = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmb_sex = New System.Windows.Forms.ComboBox()
        Me.txt_codemeli = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_nam = New System.Windows.Forms.TextBox()
        Me.txt_namped = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_namkha = New System.Windows.Forms.TextBox()
        Me.txt_shenas = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmb_tahsil = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txt_mobil = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txt_telmanzel = New System.Windows.Forms.TextBox()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.btn_del = New System.Windows.Forms.Button()
        Me.btn_scanpic = New System.Windows.Forms.Button()
        Me.btn_uploadpic = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.txt_se3 = New System.Windows.Forms.ComboBox()
        Me.txt_se2 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt_se1 = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.cmb_noename = New System.Windows.Forms.ComboBox()
        Me.btn_addname = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txt_sadere
        '
        Me.txt_sadere.Location = New System.Drawing.Point(397, 225)
        Me.txt_sadere.MaxLength = 10
        Me.txt_sadere.Name = "txt_sadere"
        Me.txt_sadere.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_sadere.Size = New System.Drawing.Size(121, 21)
        Me.txt_sadere.TabIndex = 10
        Me.txt_sadere.TabStop = False
        '
        'txt_tavalod
        '
        Me.txt_tavalod.Culture = New System.Globalization.CultureInfo("en-US")
        Me.txt_tavalod.Location = New System.Drawing.Point(397, 145)
        Me.txt_tavalod.Mask = "0000/00/00"
        Me.txt_tavalod.Name = "txt_tavalod"
        Me.txt_tavalod.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_tavalod.Size = New System.Drawing.Size(121, 21)
        Me.txt_tavalod.SkipLiterals = False
        Me.txt_tavalod.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(524, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "جنسیت :"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(524, 228)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label11.Size = New System.Drawing.Size(40, 13)
        Me.Label11.TabIndex = 43
        Me.Label11.Text = "صادره :"
        '
        'cmb_sex
        '
        Me.cmb_sex.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_sex.FormattingEnabled = True
        Me.cmb_sex.Items.AddRange(New Object() {"آقا", "خانم"})
        Me.cmb_sex.Location = New System.Drawing.Point(469, 13)
        Me.cmb_sex.Name = "cmb_sex"
        Me.cmb_sex.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmb_sex.Size = New System.Drawing.Size(49, 21)
        Me.cmb_sex.TabIndex = 0
        '
        'txt_codemeli
        '
        Me.txt_codemeli.Location = New System.Drawing.Point(397, 40)
        Me.txt_codemeli.MaxLength = 10
        Me.txt_codemeli.Name = "txt_codemeli"
        Me.txt_codemeli.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_codemeli.Size = New System.Drawing.Size(121, 21)
        Me.txt_codemeli.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(524, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "كد ملي :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(524, 121)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(43, 13)
        Me.Label9.TabIndex = 41
        Me.Label9.Text = "نام پدر :"
        '
        'txt_nam
        '
        Me.txt_nam.Location = New System.Drawing.Point(397, 66)
        Me.txt_nam.Name = "txt_nam"
        Me.txt_nam.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_nam.Size = New System.Drawing.Size(121, 21)
        Me.txt_nam.TabIndex = 2
        '
        'txt_namped
        '
        Me.txt_namped.Location = New System.Drawing.Point(397, 118)
        Me.txt_namped.Name = "txt_namped"
        Me.txt_namped.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_namped.Size = New System.Drawing.Size(121, 21)
        Me.txt_namped.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(524, 69)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "نام :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(524, 174)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(95, 13)
        Me.Label8.TabIndex = 40
        Me.Label8.Text = "شماره شناسنامه :"
        '
        'txt_namkha
        '
        Me.txt_namkha.Location = New System.Drawing.Point(397, 92)
        Me.txt_namkha.Name = "txt_namkha"
        Me.txt_namkha.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_namkha.Size = New System.Drawing.Size(121, 21)
        Me.txt_namkha.TabIndex = 3
        '
        'txt_shenas
        '
        Me.txt_shenas.Location = New System.Drawing.Point(397, 171)
        Me.txt_shenas.MaxLength = 10
        Me.txt_shenas.Name = "txt_shenas"
        Me.txt_shenas.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_shenas.Size = New System.Drawing.Size(121, 21)
        Me.txt_shenas.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(524, 95)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(72, 13)
        Me.Label6.TabIndex = 38
        Me.Label6.Text = "نام خانوادگي :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(524, 148)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(55, 13)
        Me.Label7.TabIndex = 39
        Me.Label7.Text = "تاريخ تولد :"
        '
        'cmb_tahsil
        '
        Me.cmb_tahsil.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_tahsil.FormattingEnabled = True
        Me.cmb_tahsil.Items.AddRange(New Object() {"ابتدائی", "راهنمائی", "سیکل", "متوسطه", "دیپلم", "فوق دیپلم", "لیسانس", "فوق لیسانس", "دکتری"})
        Me.cmb_tahsil.Location = New System.Drawing.Point(184, 40)
        Me.cmb_tahsil.Name = "cmb_tahsil"
        Me.cmb_tahsil.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmb_tahsil.Size = New System.Drawing.Size(121, 21)
        Me.cmb_tahsil.TabIndex = 11
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(311, 43)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label29.Size = New System.Drawing.Size(82, 13)
        Me.Label29.TabIndex = 45
        Me.Label29.Text = "ميزان تحصيلات :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(311, 97)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label14.Size = New System.Drawing.Size(66, 13)
        Me.Label14.TabIndex = 49
        Me.Label14.Text = "تلفن همراه :"
        '
        'txt_mobil
        '
        Me.txt_mobil.Location = New System.Drawing.Point(184, 95)
        Me.txt_mobil.MaxLength = 11
        Me.txt_mobil.Name = "txt_mobil"
        Me.txt_mobil.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_mobil.Size = New System.Drawing.Size(121, 21)
        Me.txt_mobil.TabIndex = 13
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(311, 69)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label13.Size = New System.Drawing.Size(60, 13)
        Me.Label13.TabIndex = 47
        Me.Label13.Text = "تلفن منزل :"
        '
        'txt_telmanzel
        '
        Me.txt_telmanzel.Location = New System.Drawing.Point(184, 67)
        Me.txt_telmanzel.MaxLength = 11
        Me.txt_telmanzel.Name = "txt_telmanzel"
        Me.txt_telmanzel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_telmanzel.Size = New System.Drawing.Size(121, 21)
        Me.txt_telmanzel.TabIndex = 12
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(561, 301)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(91, 26)
        Me.btn_save.TabIndex = 16
        Me.btn_save.Text = "ذخيره"
        Me.btn_save.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'btn_del
        '
        Me.btn_del.Location = New System.Drawing.Point(464, 301)
        Me.btn_del.Name = "btn_del"
        Me.btn_del.Size = New System.Drawing.Size(91, 26)
        Me.btn_del.TabIndex = 17
        Me.btn_del.Text = "حذف"
        Me.btn_del.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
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
        Me.btn_scanpic.Location = New System.Drawing.Point(106, 55)
        Me.btn_scanpic.Name = "btn_scanpic"
        Me.btn_scanpic.Size = New System.Drawing.Size(30, 30)
        Me.btn_scanpic.TabIndex = 14
        Me.btn_scanpic.UseVisualStyleBackColor = True
        '
        'btn_uploadpic
        '
        Me.btn_uploadpic.BackColor = System.Drawing.SystemColors.Control
        Me.btn_uploadpic.BackgroundImage = My.Resources.Resources.OpenFolder
        Me.btn_uploadpic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_uploadpic.FlatAppearance.BorderSize = 0
        Me.btn_uploadpic.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_uploadpic.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_uploadpic.ImageKey = "(none)"
        Me.btn_uploadpic.Location = New System.Drawing.Point(106, 106)
        Me.btn_uploadpic.Name = "btn_uploadpic"
        Me.btn_uploadpic.Size = New System.Drawing.Size(30, 30)
        Me.btn_uploadpic.TabIndex = 15
        Me.btn_uploadpic.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(16, 40)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(81, 102)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 75
        Me.PictureBox1.TabStop = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "temp.jpg"
        Me.OpenFileDialog1.Filter = "Image Files(*.jpg)|*.jpg"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(9, 11)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(643, 285)
        Me.TabControl1.TabIndex = 55
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txt_se3)
        Me.TabPage1.Controls.Add(Me.txt_se2)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.txt_se1)
        Me.TabPage1.Controls.Add(Me.cmb_sex)
        Me.TabPage1.Controls.Add(Me.btn_scanpic)
        Me.TabPage1.Controls.Add(Me.txt_codemeli)
        Me.TabPage1.Controls.Add(Me.btn_uploadpic)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txt_mobil)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.txt_shenas)
        Me.TabPage1.Controls.Add(Me.txt_tavalod)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.txt_nam)
        Me.TabPage1.Controls.Add(Me.txt_namkha)
        Me.TabPage1.Controls.Add(Me.txt_sadere)
        Me.TabPage1.Controls.Add(Me.txt_telmanzel)
        Me.TabPage1.Controls.Add(Me.txt_namped)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.cmb_tahsil)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(635, 259)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "مشخصات فردی"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'txt_se3
        '
        Me.txt_se3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_se3.FormattingEnabled = True
        Me.txt_se3.Items.AddRange(New Object() {"الف", "ب", "ج", "يك", "دو"})
        Me.txt_se3.Location = New System.Drawing.Point(397, 198)
        Me.txt_se3.Name = "txt_se3"
        Me.txt_se3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_se3.Size = New System.Drawing.Size(40, 21)
        Me.txt_se3.TabIndex = 9
        Me.txt_se3.TabStop = False
        '
        'txt_se2
        '
        Me.txt_se2.Location = New System.Drawing.Point(443, 198)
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
        Me.Label10.Location = New System.Drawing.Point(524, 202)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(94, 13)
        Me.Label10.TabIndex = 81
        Me.Label10.Text = "سريال شناسنامه :"
        '
        'txt_se1
        '
        Me.txt_se1.Location = New System.Drawing.Point(469, 198)
        Me.txt_se1.MaxLength = 6
        Me.txt_se1.Name = "txt_se1"
        Me.txt_se1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_se1.Size = New System.Drawing.Size(49, 21)
        Me.txt_se1.TabIndex = 7
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.cmb_noename)
        Me.TabPage2.Controls.Add(Me.btn_addname)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(635, 259)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "   مکاتبات   "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'cmb_noename
        '
        Me.cmb_noename.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_noename.FormattingEnabled = True
        Me.cmb_noename.Items.AddRange(New Object() {"سوء پیشینه", "تست مرفین", "معرفی اماکن", "تعهد اماکن", "معرفی به آزمون"})
        Me.cmb_noename.Location = New System.Drawing.Point(488, 12)
        Me.cmb_noename.Name = "cmb_noename"
        Me.cmb_noename.Size = New System.Drawing.Size(136, 21)
        Me.cmb_noename.TabIndex = 80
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
        Me.btn_addname.TabIndex = 81
        Me.btn_addname.UseVisualStyleBackColor = False
        '
        'frm_shagelin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(664, 332)
        Me.Controls.Add(Me.btn_del)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btn_save)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frm_shagelin"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txt_sadere As System.Windows.Forms.TextBox
    Friend WithEvents txt_tavalod As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmb_sex As System.Windows.Forms.ComboBox
    Friend WithEvents txt_codemeli As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt_nam As System.Windows.Forms.TextBox
    Friend WithEvents txt_namped As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_namkha As System.Windows.Forms.TextBox
    Friend WithEvents txt_shenas As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmb_tahsil As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txt_mobil As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txt_telmanzel As System.Windows.Forms.TextBox
    Friend WithEvents btn_save As System.Windows.Forms.Button
    Friend WithEvents btn_del As System.Windows.Forms.Button
    Friend WithEvents btn_scanpic As System.Windows.Forms.Button
    Friend WithEvents btn_uploadpic As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents cmb_noename As System.Windows.Forms.ComboBox
    Friend WithEvents btn_addname As System.Windows.Forms.Button
    Friend WithEvents txt_se3 As System.Windows.Forms.ComboBox
    Friend WithEvents txt_se2 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txt_se1 As System.Windows.Forms.TextBox
End Class
