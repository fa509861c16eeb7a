<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ekhtar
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ekhtar))
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.txt_mobile = New System.Windows.Forms.TextBox
        Me.txt_nam = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txt_namkha = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txt_advahed = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txt_tozih = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.list_ekhtar = New System.Windows.Forms.ListView
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.btn_serch = New System.Windows.Forms.Button
        Me.btn_del = New System.Windows.Forms.Button
        Me.btn_ins = New System.Windows.Forms.Button
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(16, 12)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 29)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "حذف جدول"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(481, 64)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label14.Size = New System.Drawing.Size(66, 13)
        Me.Label14.TabIndex = 25
        Me.Label14.Text = "تلفن همراه :"
        '
        'txt_mobile
        '
        Me.txt_mobile.Location = New System.Drawing.Point(354, 62)
        Me.txt_mobile.MaxLength = 11
        Me.txt_mobile.Name = "txt_mobile"
        Me.txt_mobile.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_mobile.Size = New System.Drawing.Size(121, 21)
        Me.txt_mobile.TabIndex = 2
        '
        'txt_nam
        '
        Me.txt_nam.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_nam.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_nam.Location = New System.Drawing.Point(354, 9)
        Me.txt_nam.Name = "txt_nam"
        Me.txt_nam.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_nam.Size = New System.Drawing.Size(121, 21)
        Me.txt_nam.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(481, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "نام :"
        '
        'txt_namkha
        '
        Me.txt_namkha.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_namkha.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_namkha.Location = New System.Drawing.Point(354, 35)
        Me.txt_namkha.Name = "txt_namkha"
        Me.txt_namkha.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txt_namkha.Size = New System.Drawing.Size(121, 21)
        Me.txt_namkha.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(481, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(72, 13)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "نام خانوادگي :"
        '
        'txt_advahed
        '
        Me.txt_advahed.Location = New System.Drawing.Point(14, 89)
        Me.txt_advahed.Name = "txt_advahed"
        Me.txt_advahed.Size = New System.Drawing.Size(461, 21)
        Me.txt_advahed.TabIndex = 3
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(479, 92)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(39, 13)
        Me.Label17.TabIndex = 31
        Me.Label17.Text = "آدرس :"
        '
        'txt_tozih
        '
        Me.txt_tozih.Location = New System.Drawing.Point(14, 116)
        Me.txt_tozih.Multiline = True
        Me.txt_tozih.Name = "txt_tozih"
        Me.txt_tozih.Size = New System.Drawing.Size(461, 67)
        Me.txt_tozih.TabIndex = 4
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(481, 119)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(54, 13)
        Me.Label56.TabIndex = 81
        Me.Label56.Text = "توضیحات :"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(596, 52)
        Me.Panel2.TabIndex = 84
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(401, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(124, 23)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "سوابق متفرقه"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.iranianasnaf
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(533, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(45, 42)
        Me.PictureBox1.TabIndex = 19
        Me.PictureBox1.TabStop = False
        '
        'list_ekhtar
        '
        Me.list_ekhtar.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader1})
        Me.list_ekhtar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.list_ekhtar.FullRowSelect = True
        Me.list_ekhtar.HideSelection = False
        Me.list_ekhtar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.list_ekhtar.Location = New System.Drawing.Point(12, 290)
        Me.list_ekhtar.Name = "list_ekhtar"
        Me.list_ekhtar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.list_ekhtar.RightToLeftLayout = True
        Me.list_ekhtar.Size = New System.Drawing.Size(570, 156)
        Me.list_ekhtar.TabIndex = 8
        Me.list_ekhtar.UseCompatibleStateImageBehavior = False
        Me.list_ekhtar.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "شماره"
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "نام"
        Me.ColumnHeader13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader13.Width = 80
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "نام خانوادگی"
        Me.ColumnHeader14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader14.Width = 110
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "تلفن همراه"
        Me.ColumnHeader15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader15.Width = 110
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "آدرس"
        Me.ColumnHeader16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader16.Width = 200
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "توضیح"
        Me.ColumnHeader1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader1.Width = 0
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(10, 64)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(574, 220)
        Me.TabControl1.TabIndex = 86
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btn_serch)
        Me.TabPage1.Controls.Add(Me.btn_del)
        Me.TabPage1.Controls.Add(Me.btn_ins)
        Me.TabPage1.Controls.Add(Me.txt_nam)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.txt_namkha)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.txt_tozih)
        Me.TabPage1.Controls.Add(Me.txt_mobile)
        Me.TabPage1.Controls.Add(Me.Label56)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.txt_advahed)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(566, 194)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "مشخصات"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btn_serch
        '
        Me.btn_serch.BackColor = System.Drawing.Color.White
        Me.btn_serch.BackgroundImage = My.Resources.Resources.search
        Me.btn_serch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_serch.FlatAppearance.BorderSize = 0
        Me.btn_serch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_serch.ImageKey = "(none)"
        Me.btn_serch.Location = New System.Drawing.Point(318, 56)
        Me.btn_serch.Name = "btn_serch"
        Me.btn_serch.Size = New System.Drawing.Size(30, 30)
        Me.btn_serch.TabIndex = 5
        Me.btn_serch.UseVisualStyleBackColor = False
        '
        'btn_del
        '
        Me.btn_del.BackgroundImage = CType(resources.GetObject("btn_del.BackgroundImage"), System.Drawing.Image)
        Me.btn_del.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_del.FlatAppearance.BorderSize = 0
        Me.btn_del.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_del.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_del.ImageKey = "(none)"
        Me.btn_del.Location = New System.Drawing.Point(14, 7)
        Me.btn_del.Name = "btn_del"
        Me.btn_del.Size = New System.Drawing.Size(30, 30)
        Me.btn_del.TabIndex = 7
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
        Me.btn_ins.Location = New System.Drawing.Point(50, 7)
        Me.btn_ins.Name = "btn_ins"
        Me.btn_ins.Size = New System.Drawing.Size(30, 30)
        Me.btn_ins.TabIndex = 6
        Me.btn_ins.UseVisualStyleBackColor = True
        '
        'frm_ekhtar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(596, 458)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.list_ekhtar)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frm_ekhtar"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txt_mobile As System.Windows.Forms.TextBox
    Friend WithEvents txt_nam As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_namkha As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_advahed As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txt_tozih As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents list_ekhtar As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents btn_del As System.Windows.Forms.Button
    Friend WithEvents btn_ins As System.Windows.Forms.Button
    Friend WithEvents btn_serch As System.Windows.Forms.Button
End Class
