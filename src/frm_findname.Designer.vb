<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_findname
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_findname))
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("یسبسیب")
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.rbtn_name = New System.Windows.Forms.RadioButton()
        Me.rbtn_sabt = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btn_excel = New System.Windows.Forms.Button()
        Me.txt_tarikh1 = New System.Windows.Forms.MaskedTextBox()
        Me.btn_serch = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_parvande = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_matn = New System.Windows.Forms.TextBox()
        Me.cmb_noename = New System.Windows.Forms.ComboBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.txt_shomare = New System.Windows.Forms.TextBox()
        Me.txt_tarikh2 = New System.Windows.Forms.MaskedTextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.txt_saheb = New System.Windows.Forms.TextBox()
        Me.txt_mozo = New System.Windows.Forms.TextBox()
        Me.list_andikator = New System.Windows.Forms.ListView()
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.rbtn_name)
        Me.TabPage1.Controls.Add(Me.rbtn_sabt)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.btn_excel)
        Me.TabPage1.Controls.Add(Me.txt_tarikh1)
        Me.TabPage1.Controls.Add(Me.btn_serch)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txt_parvande)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.txt_matn)
        Me.TabPage1.Controls.Add(Me.cmb_noename)
        Me.TabPage1.Controls.Add(Me.Label65)
        Me.TabPage1.Controls.Add(Me.Label66)
        Me.TabPage1.Controls.Add(Me.txt_shomare)
        Me.TabPage1.Controls.Add(Me.txt_tarikh2)
        Me.TabPage1.Controls.Add(Me.Label63)
        Me.TabPage1.Controls.Add(Me.Label62)
        Me.TabPage1.Controls.Add(Me.Label61)
        Me.TabPage1.Controls.Add(Me.txt_saheb)
        Me.TabPage1.Controls.Add(Me.txt_mozo)
        Me.TabPage1.Controls.Add(Me.list_andikator)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(628, 272)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "جستجوی مکاتبات"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'rbtn_name
        '
        Me.rbtn_name.AutoSize = True
        Me.rbtn_name.Location = New System.Drawing.Point(17, 41)
        Me.rbtn_name.Name = "rbtn_name"
        Me.rbtn_name.Size = New System.Drawing.Size(108, 17)
        Me.rbtn_name.TabIndex = 9
        Me.rbtn_name.Text = "شماره و تاریخ نامه"
        Me.rbtn_name.UseVisualStyleBackColor = True
        '
        'rbtn_sabt
        '
        Me.rbtn_sabt.AutoSize = True
        Me.rbtn_sabt.Checked = True
        Me.rbtn_sabt.Location = New System.Drawing.Point(18, 14)
        Me.rbtn_sabt.Name = "rbtn_sabt"
        Me.rbtn_sabt.Size = New System.Drawing.Size(107, 17)
        Me.rbtn_sabt.TabIndex = 8
        Me.rbtn_sabt.TabStop = True
        Me.rbtn_sabt.Text = "شماره و تاریخ ثبت"
        Me.rbtn_sabt.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(242, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 108
        Me.Label3.Text = "تا تاریخ :"
        '
        'btn_excel
        '
        Me.btn_excel.BackgroundImage = My.Resources.Resources.exel
        Me.btn_excel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_excel.FlatAppearance.BorderSize = 0
        Me.btn_excel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_excel.ImageKey = "(none)"
        Me.btn_excel.Location = New System.Drawing.Point(18, 85)
        Me.btn_excel.Name = "btn_excel"
        Me.btn_excel.Size = New System.Drawing.Size(30, 30)
        Me.btn_excel.TabIndex = 12
        Me.btn_excel.UseVisualStyleBackColor = True
        '
        'txt_tarikh1
        '
        Me.txt_tarikh1.Culture = New System.Globalization.CultureInfo("en-US")
        Me.txt_tarikh1.Location = New System.Drawing.Point(167, 40)
        Me.txt_tarikh1.Mask = "0000/00/00"
        Me.txt_tarikh1.Name = "txt_tarikh1"
        Me.txt_tarikh1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_tarikh1.Size = New System.Drawing.Size(70, 21)
        Me.txt_tarikh1.SkipLiterals = False
        Me.txt_tarikh1.TabIndex = 6
        Me.txt_tarikh1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_serch
        '
        Me.btn_serch.BackColor = System.Drawing.Color.White
        Me.btn_serch.BackgroundImage = CType(resources.GetObject("btn_serch.BackgroundImage"), System.Drawing.Image)
        Me.btn_serch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_serch.FlatAppearance.BorderSize = 0
        Me.btn_serch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_serch.ImageKey = "(none)"
        Me.btn_serch.Location = New System.Drawing.Point(54, 85)
        Me.btn_serch.Name = "btn_serch"
        Me.btn_serch.Size = New System.Drawing.Size(30, 30)
        Me.btn_serch.TabIndex = 10
        Me.btn_serch.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(372, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 95
        Me.Label2.Text = "پرونده :"
        '
        'txt_parvande
        '
        Me.txt_parvande.Location = New System.Drawing.Point(296, 13)
        Me.txt_parvande.Name = "txt_parvande"
        Me.txt_parvande.Size = New System.Drawing.Size(70, 21)
        Me.txt_parvande.TabIndex = 4
        Me.txt_parvande.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(560, 97)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 93
        Me.Label1.Text = "متن :"
        '
        'txt_matn
        '
        Me.txt_matn.Location = New System.Drawing.Point(167, 94)
        Me.txt_matn.Name = "txt_matn"
        Me.txt_matn.Size = New System.Drawing.Size(387, 21)
        Me.txt_matn.TabIndex = 3
        '
        'cmb_noename
        '
        Me.cmb_noename.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_noename.FormattingEnabled = True
        Me.cmb_noename.Items.AddRange(New Object() {"ارسالی", "رسیده"})
        Me.cmb_noename.Location = New System.Drawing.Point(422, 13)
        Me.cmb_noename.Name = "cmb_noename"
        Me.cmb_noename.Size = New System.Drawing.Size(132, 21)
        Me.cmb_noename.TabIndex = 0
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(243, 43)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(45, 13)
        Me.Label65.TabIndex = 90
        Me.Label65.Text = "از تاریخ :"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(243, 16)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(44, 13)
        Me.Label66.TabIndex = 89
        Me.Label66.Text = "شماره :"
        '
        'txt_shomare
        '
        Me.txt_shomare.Location = New System.Drawing.Point(167, 13)
        Me.txt_shomare.Name = "txt_shomare"
        Me.txt_shomare.Size = New System.Drawing.Size(70, 21)
        Me.txt_shomare.TabIndex = 5
        Me.txt_shomare.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_tarikh2
        '
        Me.txt_tarikh2.Culture = New System.Globalization.CultureInfo("en-US")
        Me.txt_tarikh2.Location = New System.Drawing.Point(167, 67)
        Me.txt_tarikh2.Mask = "0000/00/00"
        Me.txt_tarikh2.Name = "txt_tarikh2"
        Me.txt_tarikh2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_tarikh2.Size = New System.Drawing.Size(70, 21)
        Me.txt_tarikh2.SkipLiterals = False
        Me.txt_tarikh2.TabIndex = 7
        Me.txt_tarikh2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(560, 16)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(50, 13)
        Me.Label63.TabIndex = 86
        Me.Label63.Text = "نوع نامه :"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(560, 70)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(46, 13)
        Me.Label62.TabIndex = 85
        Me.Label62.Text = "موضوع :"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(560, 43)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(64, 13)
        Me.Label61.TabIndex = 84
        Me.Label61.Text = "صاحب نامه :"
        '
        'txt_saheb
        '
        Me.txt_saheb.Location = New System.Drawing.Point(296, 40)
        Me.txt_saheb.Name = "txt_saheb"
        Me.txt_saheb.Size = New System.Drawing.Size(258, 21)
        Me.txt_saheb.TabIndex = 1
        '
        'txt_mozo
        '
        Me.txt_mozo.Location = New System.Drawing.Point(296, 67)
        Me.txt_mozo.Name = "txt_mozo"
        Me.txt_mozo.Size = New System.Drawing.Size(258, 21)
        Me.txt_mozo.TabIndex = 2
        '
        'list_andikator
        '
        Me.list_andikator.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader11, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.list_andikator.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.list_andikator.FullRowSelect = True
        Me.list_andikator.HideSelection = False
        Me.list_andikator.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.list_andikator.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1})
        Me.list_andikator.Location = New System.Drawing.Point(7, 121)
        Me.list_andikator.MultiSelect = False
        Me.list_andikator.Name = "list_andikator"
        Me.list_andikator.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.list_andikator.RightToLeftLayout = True
        Me.list_andikator.Size = New System.Drawing.Size(612, 145)
        Me.list_andikator.TabIndex = 13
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
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(6, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(636, 298)
        Me.TabControl1.TabIndex = 81
        '
        'frm_findname
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(652, 317)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frm_findname"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents list_andikator As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmb_noename As System.Windows.Forms.ComboBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents txt_shomare As System.Windows.Forms.TextBox
    Friend WithEvents txt_tarikh2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents txt_saheb As System.Windows.Forms.TextBox
    Friend WithEvents txt_mozo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_matn As System.Windows.Forms.TextBox
    Friend WithEvents txt_tarikh1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents btn_serch As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_parvande As System.Windows.Forms.TextBox
    Friend WithEvents btn_excel As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents rbtn_name As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn_sabt As System.Windows.Forms.RadioButton
End Class
