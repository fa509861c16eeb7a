<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_hesabaza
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_hesabaza))
        Me.list_ghesab = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btn_serch = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_tarikh1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.txt_tarikh2 = New System.Windows.Forms.MaskedTextBox()
        Me.btn_excel = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.opt_bestankar = New System.Windows.Forms.RadioButton()
        Me.opt_all = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmb_count = New System.Windows.Forms.ComboBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txt_bedehi = New System.Windows.Forms.TextBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'list_ghesab
        '
        Me.list_ghesab.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader7, Me.ColumnHeader6, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.list_ghesab.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.list_ghesab.FullRowSelect = True
        Me.list_ghesab.HideSelection = False
        Me.list_ghesab.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.list_ghesab.Location = New System.Drawing.Point(11, 128)
        Me.list_ghesab.Name = "list_ghesab"
        Me.list_ghesab.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.list_ghesab.RightToLeftLayout = True
        Me.list_ghesab.Size = New System.Drawing.Size(731, 182)
        Me.list_ghesab.TabIndex = 74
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
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "شماره"
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "نام و نام خانوادگی"
        Me.ColumnHeader6.Width = 120
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "شرح"
        Me.ColumnHeader3.Width = 220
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
        'btn_serch
        '
        Me.btn_serch.BackColor = System.Drawing.Color.White
        Me.btn_serch.BackgroundImage = CType(resources.GetObject("btn_serch.BackgroundImage"), System.Drawing.Image)
        Me.btn_serch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_serch.FlatAppearance.BorderSize = 0
        Me.btn_serch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_serch.ImageKey = "(none)"
        Me.btn_serch.Location = New System.Drawing.Point(46, 10)
        Me.btn_serch.Name = "btn_serch"
        Me.btn_serch.Size = New System.Drawing.Size(30, 30)
        Me.btn_serch.TabIndex = 75
        Me.btn_serch.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(694, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 112
        Me.Label3.Text = "تا تاریخ :"
        '
        'txt_tarikh1
        '
        Me.txt_tarikh1.Culture = New System.Globalization.CultureInfo("en-US")
        Me.txt_tarikh1.Location = New System.Drawing.Point(619, 16)
        Me.txt_tarikh1.Mask = "0000/00/00"
        Me.txt_tarikh1.Name = "txt_tarikh1"
        Me.txt_tarikh1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_tarikh1.Size = New System.Drawing.Size(70, 21)
        Me.txt_tarikh1.SkipLiterals = False
        Me.txt_tarikh1.TabIndex = 111
        Me.txt_tarikh1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(695, 19)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(45, 13)
        Me.Label65.TabIndex = 110
        Me.Label65.Text = "از تاریخ :"
        '
        'txt_tarikh2
        '
        Me.txt_tarikh2.Culture = New System.Globalization.CultureInfo("en-US")
        Me.txt_tarikh2.Location = New System.Drawing.Point(619, 43)
        Me.txt_tarikh2.Mask = "0000/00/00"
        Me.txt_tarikh2.Name = "txt_tarikh2"
        Me.txt_tarikh2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_tarikh2.Size = New System.Drawing.Size(70, 21)
        Me.txt_tarikh2.SkipLiterals = False
        Me.txt_tarikh2.TabIndex = 109
        Me.txt_tarikh2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_excel
        '
        Me.btn_excel.BackgroundImage = My.Resources.Resources.exel
        Me.btn_excel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_excel.FlatAppearance.BorderSize = 0
        Me.btn_excel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_excel.ImageKey = "(none)"
        Me.btn_excel.Location = New System.Drawing.Point(10, 10)
        Me.btn_excel.Name = "btn_excel"
        Me.btn_excel.Size = New System.Drawing.Size(30, 30)
        Me.btn_excel.TabIndex = 113
        Me.btn_excel.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(762, 368)
        Me.TabControl1.TabIndex = 114
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label57)
        Me.TabPage1.Controls.Add(Me.txt_bedehi)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.txt_tarikh1)
        Me.TabPage1.Controls.Add(Me.list_ghesab)
        Me.TabPage1.Controls.Add(Me.txt_tarikh2)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label65)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(754, 342)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "گزارش حساب اعضاء"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.opt_bestankar)
        Me.GroupBox1.Controls.Add(Me.opt_all)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmb_count)
        Me.GroupBox1.Controls.Add(Me.btn_serch)
        Me.GroupBox1.Controls.Add(Me.btn_excel)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 77)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(731, 45)
        Me.GroupBox1.TabIndex = 114
        Me.GroupBox1.TabStop = False
        '
        'opt_bestankar
        '
        Me.opt_bestankar.AutoSize = True
        Me.opt_bestankar.Checked = True
        Me.opt_bestankar.Location = New System.Drawing.Point(366, 17)
        Me.opt_bestankar.Name = "opt_bestankar"
        Me.opt_bestankar.Size = New System.Drawing.Size(119, 17)
        Me.opt_bestankar.TabIndex = 118
        Me.opt_bestankar.TabStop = True
        Me.opt_bestankar.Text = "تراکنش های وصولی"
        Me.opt_bestankar.UseVisualStyleBackColor = True
        '
        'opt_all
        '
        Me.opt_all.AutoSize = True
        Me.opt_all.Location = New System.Drawing.Point(491, 17)
        Me.opt_all.Name = "opt_all"
        Me.opt_all.Size = New System.Drawing.Size(97, 17)
        Me.opt_all.TabIndex = 116
        Me.opt_all.Text = "همه تراکنش ها"
        Me.opt_all.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(684, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 115
        Me.Label1.Text = "تعداد :"
        '
        'cmb_count
        '
        Me.cmb_count.FormattingEnabled = True
        Me.cmb_count.Items.AddRange(New Object() {"50", "100", "250", "500", "1000", "2000"})
        Me.cmb_count.Location = New System.Drawing.Point(608, 16)
        Me.cmb_count.Name = "cmb_count"
        Me.cmb_count.Size = New System.Drawing.Size(70, 21)
        Me.cmb_count.TabIndex = 114
        Me.cmb_count.Text = "50"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(138, 318)
        Me.Label57.Name = "Label57"
        Me.Label57.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label57.Size = New System.Drawing.Size(50, 13)
        Me.Label57.TabIndex = 116
        Me.Label57.Text = "جمع کل :"
        '
        'txt_bedehi
        '
        Me.txt_bedehi.Enabled = False
        Me.txt_bedehi.Location = New System.Drawing.Point(11, 315)
        Me.txt_bedehi.Name = "txt_bedehi"
        Me.txt_bedehi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_bedehi.Size = New System.Drawing.Size(121, 21)
        Me.txt_bedehi.TabIndex = 115
        Me.txt_bedehi.Text = "0"
        Me.txt_bedehi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frm_hesabaza
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(786, 392)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frm_hesabaza"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents list_ghesab As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btn_serch As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_tarikh1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents txt_tarikh2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents btn_excel As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmb_count As System.Windows.Forms.ComboBox
    Friend WithEvents opt_bestankar As System.Windows.Forms.RadioButton
    Friend WithEvents opt_all As System.Windows.Forms.RadioButton
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents txt_bedehi As System.Windows.Forms.TextBox
End Class
