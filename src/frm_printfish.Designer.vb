<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_printfish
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txt_number = New System.Windows.Forms.TextBox
        Me.txt_hesab = New System.Windows.Forms.TextBox
        Me.cmb_hesab = New System.Windows.Forms.ComboBox
        Me.lab_word = New System.Windows.Forms.Label
        Me.txt_nam = New System.Windows.Forms.TextBox
        Me.txt_codemeli = New System.Windows.Forms.TextBox
        Me.txt_advahed = New System.Windows.Forms.TextBox
        Me.txt_telvahed = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txt_codeposti = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txt_id = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.btn_print = New System.Windows.Forms.Button
        Me.btn_word = New System.Windows.Forms.Button
        Me.cmb_bank = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(439, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "مبلغ به عدد :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(439, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "شماره حساب :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(170, 79)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "صاحب حساب :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(439, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "نام و نام خانوادگی :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(170, 52)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "کد ملی :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(439, 79)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "آدرس :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(439, 106)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(68, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "شماره تلفن :"
        '
        'txt_number
        '
        Me.txt_number.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_number.ForeColor = System.Drawing.Color.Red
        Me.txt_number.Location = New System.Drawing.Point(287, 23)
        Me.txt_number.Name = "txt_number"
        Me.txt_number.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_number.Size = New System.Drawing.Size(143, 23)
        Me.txt_number.TabIndex = 0
        Me.txt_number.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_hesab
        '
        Me.txt_hesab.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_hesab.ForeColor = System.Drawing.Color.Blue
        Me.txt_hesab.Location = New System.Drawing.Point(287, 73)
        Me.txt_hesab.Name = "txt_hesab"
        Me.txt_hesab.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_hesab.Size = New System.Drawing.Size(143, 21)
        Me.txt_hesab.TabIndex = 1
        '
        'cmb_hesab
        '
        Me.cmb_hesab.FormattingEnabled = True
        Me.cmb_hesab.Location = New System.Drawing.Point(18, 76)
        Me.cmb_hesab.Name = "cmb_hesab"
        Me.cmb_hesab.Size = New System.Drawing.Size(143, 21)
        Me.cmb_hesab.TabIndex = 2
        '
        'lab_word
        '
        Me.lab_word.BackColor = System.Drawing.Color.Gainsboro
        Me.lab_word.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lab_word.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_word.ForeColor = System.Drawing.Color.Blue
        Me.lab_word.Location = New System.Drawing.Point(18, 49)
        Me.lab_word.Name = "lab_word"
        Me.lab_word.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lab_word.Size = New System.Drawing.Size(412, 21)
        Me.lab_word.TabIndex = 12
        Me.lab_word.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_nam
        '
        Me.txt_nam.Location = New System.Drawing.Point(287, 49)
        Me.txt_nam.Name = "txt_nam"
        Me.txt_nam.Size = New System.Drawing.Size(143, 21)
        Me.txt_nam.TabIndex = 4
        '
        'txt_codemeli
        '
        Me.txt_codemeli.Location = New System.Drawing.Point(18, 49)
        Me.txt_codemeli.Name = "txt_codemeli"
        Me.txt_codemeli.Size = New System.Drawing.Size(143, 21)
        Me.txt_codemeli.TabIndex = 5
        '
        'txt_advahed
        '
        Me.txt_advahed.Location = New System.Drawing.Point(18, 76)
        Me.txt_advahed.Name = "txt_advahed"
        Me.txt_advahed.Size = New System.Drawing.Size(412, 21)
        Me.txt_advahed.TabIndex = 6
        '
        'txt_telvahed
        '
        Me.txt_telvahed.Location = New System.Drawing.Point(287, 103)
        Me.txt_telvahed.Name = "txt_telvahed"
        Me.txt_telvahed.Size = New System.Drawing.Size(143, 21)
        Me.txt_telvahed.TabIndex = 7
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txt_number)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.lab_word)
        Me.GroupBox1.Controls.Add(Me.txt_hesab)
        Me.GroupBox1.Controls.Add(Me.cmb_hesab)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 114)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(554, 105)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "مشخصات واریز"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(439, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "مبلغ به حروف :"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txt_codeposti)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txt_id)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txt_telvahed)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txt_advahed)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txt_codemeli)
        Me.GroupBox2.Controls.Add(Me.txt_nam)
        Me.GroupBox2.Location = New System.Drawing.Point(14, 225)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(554, 140)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "مشخصات واریز کننده"
        '
        'txt_codeposti
        '
        Me.txt_codeposti.Location = New System.Drawing.Point(18, 103)
        Me.txt_codeposti.Name = "txt_codeposti"
        Me.txt_codeposti.Size = New System.Drawing.Size(143, 21)
        Me.txt_codeposti.TabIndex = 8
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(170, 106)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(55, 13)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "کدپستی :"
        '
        'txt_id
        '
        Me.txt_id.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_id.ForeColor = System.Drawing.Color.Red
        Me.txt_id.Location = New System.Drawing.Point(360, 20)
        Me.txt_id.Name = "txt_id"
        Me.txt_id.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_id.Size = New System.Drawing.Size(70, 23)
        Me.txt_id.TabIndex = 3
        Me.txt_id.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(439, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(74, 13)
        Me.Label9.TabIndex = 43
        Me.Label9.Text = "شماره پرونده :"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(580, 52)
        Me.Panel2.TabIndex = 22
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(374, 17)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(141, 23)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "چاپ فیش بانکی"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.printer
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(521, 7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(45, 42)
        Me.PictureBox1.TabIndex = 19
        Me.PictureBox1.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(439, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 13)
        Me.Label10.TabIndex = 45
        Me.Label10.Text = "نوع فیش :"
        '
        'btn_print
        '
        Me.btn_print.BackColor = System.Drawing.Color.White
        Me.btn_print.BackgroundImage = My.Resources.Resources.printer
        Me.btn_print.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_print.FlatAppearance.BorderSize = 0
        Me.btn_print.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_print.ImageKey = "(none)"
        Me.btn_print.Location = New System.Drawing.Point(18, 14)
        Me.btn_print.Name = "btn_print"
        Me.btn_print.Size = New System.Drawing.Size(30, 30)
        Me.btn_print.TabIndex = 11
        Me.btn_print.TabStop = False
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
        Me.btn_word.Location = New System.Drawing.Point(54, 14)
        Me.btn_word.Name = "btn_word"
        Me.btn_word.Size = New System.Drawing.Size(30, 30)
        Me.btn_word.TabIndex = 10
        Me.btn_word.TabStop = False
        Me.btn_word.UseVisualStyleBackColor = False
        '
        'cmb_bank
        '
        Me.cmb_bank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_bank.FormattingEnabled = True
        Me.cmb_bank.Items.AddRange(New Object() {"بانک ملت", "بانک ملی"})
        Me.cmb_bank.Location = New System.Drawing.Point(287, 20)
        Me.cmb_bank.Name = "cmb_bank"
        Me.cmb_bank.Size = New System.Drawing.Size(143, 21)
        Me.cmb_bank.TabIndex = 9
        Me.cmb_bank.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.btn_print)
        Me.GroupBox3.Controls.Add(Me.btn_word)
        Me.GroupBox3.Controls.Add(Me.cmb_bank)
        Me.GroupBox3.Location = New System.Drawing.Point(14, 58)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(554, 50)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'frm_printfish
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(580, 377)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frm_printfish"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_number As System.Windows.Forms.TextBox
    Friend WithEvents txt_hesab As System.Windows.Forms.TextBox
    Friend WithEvents cmb_hesab As System.Windows.Forms.ComboBox
    Friend WithEvents lab_word As System.Windows.Forms.Label
    Friend WithEvents txt_nam As System.Windows.Forms.TextBox
    Friend WithEvents txt_codemeli As System.Windows.Forms.TextBox
    Friend WithEvents txt_advahed As System.Windows.Forms.TextBox
    Friend WithEvents txt_telvahed As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btn_print As System.Windows.Forms.Button
    Friend WithEvents btn_word As System.Windows.Forms.Button
    Friend WithEvents txt_id As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmb_bank As System.Windows.Forms.ComboBox
    Friend WithEvents txt_codeposti As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
End Class
