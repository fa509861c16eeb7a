<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_base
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
    Me.Panel2 = New System.Windows.Forms.Panel
    Me.Button4 = New System.Windows.Forms.Button
    Me.Label4 = New System.Windows.Forms.Label
    Me.PictureBox1 = New System.Windows.Forms.PictureBox
    Me.Button2 = New System.Windows.Forms.Button
    Me.txt_datapath = New System.Windows.Forms.TextBox
    Me.Button1 = New System.Windows.Forms.Button
    Me.Button3 = New System.Windows.Forms.Button
    Me.txt_log = New System.Windows.Forms.TextBox
    Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
    Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
    Me.Label1 = New System.Windows.Forms.Label
    Me.btn_open = New System.Windows.Forms.Button
    Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
    Me.Label5 = New System.Windows.Forms.Label
    Me.btn_installfonts = New System.Windows.Forms.Button
    Me.chk_lefttoright = New System.Windows.Forms.CheckBox
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.Panel2.SuspendLayout()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox1.SuspendLayout()
    Me.SuspendLayout()
    '
    'Panel2
    '
    Me.Panel2.BackColor = System.Drawing.SystemColors.ActiveCaption
    Me.Panel2.Controls.Add(Me.Button4)
    Me.Panel2.Controls.Add(Me.Label4)
    Me.Panel2.Controls.Add(Me.PictureBox1)
    Me.Panel2.Controls.Add(Me.Button2)
    Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
    Me.Panel2.Location = New System.Drawing.Point(0, 0)
    Me.Panel2.Name = "Panel2"
    Me.Panel2.Size = New System.Drawing.Size(534, 52)
    Me.Panel2.TabIndex = 20
    '
    'Button4
    '
    Me.Button4.Location = New System.Drawing.Point(185, 15)
    Me.Button4.Name = "Button4"
    Me.Button4.Size = New System.Drawing.Size(139, 26)
    Me.Button4.TabIndex = 32
    Me.Button4.Text = "دانلود و نصب فونتها"
    Me.Button4.UseVisualStyleBackColor = True
    Me.Button4.Visible = False
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.Label4.ForeColor = System.Drawing.Color.White
    Me.Label4.Location = New System.Drawing.Point(359, 15)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(106, 23)
    Me.Label4.TabIndex = 20
    Me.Label4.Text = "اطلاعات پایه"
    '
    'PictureBox1
    '
    Me.PictureBox1.BackgroundImage = My.Resources.Resources.advancedsettings
    Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.PictureBox1.Location = New System.Drawing.Point(473, 4)
    Me.PictureBox1.Name = "PictureBox1"
    Me.PictureBox1.Size = New System.Drawing.Size(45, 42)
    Me.PictureBox1.TabIndex = 19
    Me.PictureBox1.TabStop = False
    '
    'Button2
    '
    Me.Button2.Location = New System.Drawing.Point(16, 16)
    Me.Button2.Name = "Button2"
    Me.Button2.Size = New System.Drawing.Size(216, 26)
    Me.Button2.TabIndex = 3
    Me.Button2.Text = "اصلاح حروف ( ک ، ی ) در دیتابیس"
    Me.Button2.UseVisualStyleBackColor = True
    Me.Button2.Visible = False
    '
    'txt_datapath
    '
    Me.txt_datapath.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.txt_datapath.Location = New System.Drawing.Point(15, 20)
    Me.txt_datapath.Name = "txt_datapath"
    Me.txt_datapath.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txt_datapath.Size = New System.Drawing.Size(445, 26)
    Me.txt_datapath.TabIndex = 1
    '
    'Button1
    '
    Me.Button1.Location = New System.Drawing.Point(31, 141)
    Me.Button1.Name = "Button1"
    Me.Button1.Size = New System.Drawing.Size(216, 26)
    Me.Button1.TabIndex = 4
    Me.Button1.Text = "دانلود فایل های مورد نیاز"
    Me.Button1.UseVisualStyleBackColor = True
    '
    'Button3
    '
    Me.Button3.Location = New System.Drawing.Point(31, 205)
    Me.Button3.Name = "Button3"
    Me.Button3.Size = New System.Drawing.Size(216, 27)
    Me.Button3.TabIndex = 2
    Me.Button3.Text = "به روز رسانی پایگاه داده"
    Me.Button3.UseVisualStyleBackColor = True
    '
    'txt_log
    '
    Me.txt_log.BackColor = System.Drawing.SystemColors.Desktop
    Me.txt_log.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.txt_log.ForeColor = System.Drawing.SystemColors.Control
    Me.txt_log.Location = New System.Drawing.Point(16, 244)
    Me.txt_log.Multiline = True
    Me.txt_log.Name = "txt_log"
    Me.txt_log.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txt_log.ScrollBars = System.Windows.Forms.ScrollBars.Both
    Me.txt_log.Size = New System.Drawing.Size(506, 85)
    Me.txt_log.TabIndex = 5
    '
    'ProgressBar1
    '
    Me.ProgressBar1.Location = New System.Drawing.Point(16, 335)
    Me.ProgressBar1.Name = "ProgressBar1"
    Me.ProgressBar1.Size = New System.Drawing.Size(486, 19)
    Me.ProgressBar1.TabIndex = 29
    '
    'BackgroundWorker1
    '
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(508, 341)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(13, 13)
    Me.Label1.TabIndex = 30
    Me.Label1.Text = "0"
    '
    'btn_open
    '
    Me.btn_open.BackColor = System.Drawing.SystemColors.Control
    Me.btn_open.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
    Me.btn_open.FlatAppearance.BorderSize = 0
    Me.btn_open.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.btn_open.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.btn_open.ImageKey = "(none)"
    Me.btn_open.Location = New System.Drawing.Point(464, 19)
    Me.btn_open.Name = "btn_open"
    Me.btn_open.Size = New System.Drawing.Size(29, 29)
    Me.btn_open.TabIndex = 0
    Me.btn_open.UseVisualStyleBackColor = False
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Location = New System.Drawing.Point(15, 49)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(79, 13)
    Me.Label5.TabIndex = 31
    Me.Label5.Text = "مثال : E:\Lorlavo"
    '
    'btn_installfonts
    '
    Me.btn_installfonts.Location = New System.Drawing.Point(31, 173)
    Me.btn_installfonts.Name = "btn_installfonts"
    Me.btn_installfonts.Size = New System.Drawing.Size(216, 26)
    Me.btn_installfonts.TabIndex = 32
    Me.btn_installfonts.Text = "نصب فونت فارسی"
    Me.btn_installfonts.UseVisualStyleBackColor = True
    '
    'chk_lefttoright
    '
    Me.chk_lefttoright.AutoSize = True
    Me.chk_lefttoright.Location = New System.Drawing.Point(346, 147)
    Me.chk_lefttoright.Name = "chk_lefttoright"
    Me.chk_lefttoright.Size = New System.Drawing.Size(130, 17)
    Me.chk_lefttoright.TabIndex = 33
    Me.chk_lefttoright.Text = "تغییر جهت نگارش تاریخ"
    Me.chk_lefttoright.UseVisualStyleBackColor = True
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.txt_datapath)
    Me.GroupBox1.Controls.Add(Me.btn_open)
    Me.GroupBox1.Controls.Add(Me.Label5)
    Me.GroupBox1.Location = New System.Drawing.Point(16, 62)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(506, 67)
    Me.GroupBox1.TabIndex = 34
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "آدرس پایگاه داده"
    '
    'frm_base
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(534, 360)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.chk_lefttoright)
    Me.Controls.Add(Me.btn_installfonts)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.ProgressBar1)
    Me.Controls.Add(Me.txt_log)
    Me.Controls.Add(Me.Button3)
    Me.Controls.Add(Me.Button1)
    Me.Controls.Add(Me.Panel2)
    Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.Name = "frm_base"
    Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.ShowIcon = False
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Panel2.ResumeLayout(False)
    Me.Panel2.PerformLayout()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents Panel2 As System.Windows.Forms.Panel
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
  Friend WithEvents txt_datapath As System.Windows.Forms.TextBox
  Friend WithEvents Button1 As System.Windows.Forms.Button
  Friend WithEvents Button3 As System.Windows.Forms.Button
  Friend WithEvents txt_log As System.Windows.Forms.TextBox
  Friend WithEvents Button2 As System.Windows.Forms.Button
  Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
  Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents btn_open As System.Windows.Forms.Button
  Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents Button4 As System.Windows.Forms.Button
  Friend WithEvents btn_installfonts As System.Windows.Forms.Button
  Friend WithEvents chk_lefttoright As System.Windows.Forms.CheckBox
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
