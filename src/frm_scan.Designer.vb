<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_scan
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
        Me.btn_scanpic = New System.Windows.Forms.Button()
        Me.btn_uploadpic = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lab_Quality = New System.Windows.Forms.Label()
        Me.lab_Resolution = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btn_open = New System.Windows.Forms.Button()
        Me.lab_path = New System.Windows.Forms.Label()
        Me.TBar_Resolution = New System.Windows.Forms.TrackBar()
        Me.TBar_Quality = New System.Windows.Forms.TrackBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.TBar_Resolution, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBar_Quality, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_scanpic
        '
        Me.btn_scanpic.BackgroundImage = Global.lorlavo.My.Resources.Resources.scanner
        Me.btn_scanpic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_scanpic.FlatAppearance.BorderSize = 0
        Me.btn_scanpic.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_scanpic.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_scanpic.ImageKey = "(none)"
        Me.btn_scanpic.Location = New System.Drawing.Point(54, 31)
        Me.btn_scanpic.Name = "btn_scanpic"
        Me.btn_scanpic.Size = New System.Drawing.Size(30, 30)
        Me.btn_scanpic.TabIndex = 78
        Me.btn_scanpic.UseVisualStyleBackColor = True
        '
        'btn_uploadpic
        '
        Me.btn_uploadpic.BackColor = System.Drawing.SystemColors.Control
        Me.btn_uploadpic.BackgroundImage = Global.lorlavo.My.Resources.Resources.OpenFolder
        Me.btn_uploadpic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_uploadpic.FlatAppearance.BorderSize = 0
        Me.btn_uploadpic.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_uploadpic.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_uploadpic.ImageKey = "(none)"
        Me.btn_uploadpic.Location = New System.Drawing.Point(18, 31)
        Me.btn_uploadpic.Name = "btn_uploadpic"
        Me.btn_uploadpic.Size = New System.Drawing.Size(30, 30)
        Me.btn_uploadpic.TabIndex = 79
        Me.btn_uploadpic.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Gray
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(300, 400)
        Me.PictureBox1.TabIndex = 80
        Me.PictureBox1.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lab_Quality)
        Me.GroupBox1.Controls.Add(Me.lab_Resolution)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.btn_open)
        Me.GroupBox1.Controls.Add(Me.lab_path)
        Me.GroupBox1.Controls.Add(Me.TBar_Resolution)
        Me.GroupBox1.Controls.Add(Me.TBar_Quality)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(328, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(303, 309)
        Me.GroupBox1.TabIndex = 81
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "تنظیمات :"
        '
        'lab_Quality
        '
        Me.lab_Quality.AutoSize = True
        Me.lab_Quality.Location = New System.Drawing.Point(18, 141)
        Me.lab_Quality.Name = "lab_Quality"
        Me.lab_Quality.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lab_Quality.Size = New System.Drawing.Size(19, 13)
        Me.lab_Quality.TabIndex = 83
        Me.lab_Quality.Text = "25"
        '
        'lab_Resolution
        '
        Me.lab_Resolution.AutoSize = True
        Me.lab_Resolution.Location = New System.Drawing.Point(18, 46)
        Me.lab_Resolution.Name = "lab_Resolution"
        Me.lab_Resolution.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lab_Resolution.Size = New System.Drawing.Size(19, 13)
        Me.lab_Resolution.TabIndex = 82
        Me.lab_Resolution.Text = "75"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(158, 223)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 13)
        Me.Label3.TabIndex = 81
        Me.Label3.Text = "محل ذخیره تصویر خروجی :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_open
        '
        Me.btn_open.BackColor = System.Drawing.SystemColors.Control
        Me.btn_open.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_open.FlatAppearance.BorderSize = 0
        Me.btn_open.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_open.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_open.ImageKey = "(none)"
        Me.btn_open.Location = New System.Drawing.Point(258, 248)
        Me.btn_open.Name = "btn_open"
        Me.btn_open.Size = New System.Drawing.Size(30, 30)
        Me.btn_open.TabIndex = 80
        Me.btn_open.UseVisualStyleBackColor = False
        '
        'lab_path
        '
        Me.lab_path.BackColor = System.Drawing.SystemColors.Window
        Me.lab_path.Location = New System.Drawing.Point(18, 252)
        Me.lab_path.Name = "lab_path"
        Me.lab_path.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lab_path.Size = New System.Drawing.Size(234, 22)
        Me.lab_path.TabIndex = 4
        Me.lab_path.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TBar_Resolution
        '
        Me.TBar_Resolution.Location = New System.Drawing.Point(18, 62)
        Me.TBar_Resolution.Maximum = 300
        Me.TBar_Resolution.Minimum = 75
        Me.TBar_Resolution.Name = "TBar_Resolution"
        Me.TBar_Resolution.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBar_Resolution.Size = New System.Drawing.Size(267, 45)
        Me.TBar_Resolution.TabIndex = 5
        Me.TBar_Resolution.TickFrequency = 25
        Me.TBar_Resolution.Value = 75
        '
        'TBar_Quality
        '
        Me.TBar_Quality.LargeChange = 25
        Me.TBar_Quality.Location = New System.Drawing.Point(18, 157)
        Me.TBar_Quality.Maximum = 100
        Me.TBar_Quality.Minimum = 25
        Me.TBar_Quality.Name = "TBar_Quality"
        Me.TBar_Quality.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBar_Quality.Size = New System.Drawing.Size(267, 45)
        Me.TBar_Quality.SmallChange = 25
        Me.TBar_Quality.TabIndex = 4
        Me.TBar_Quality.TickFrequency = 25
        Me.TBar_Quality.Value = 25
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(179, 124)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(109, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "کیفیت تصویر خروجی :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(168, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "رزولیشن تصویر خروجی :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btn_uploadpic)
        Me.GroupBox2.Controls.Add(Me.btn_scanpic)
        Me.GroupBox2.Location = New System.Drawing.Point(328, 327)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(303, 84)
        Me.GroupBox2.TabIndex = 82
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "انتخاب ورودی :"
        '
        'frm_scan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(644, 423)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frm_scan"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.TBar_Resolution, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBar_Quality, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_scanpic As System.Windows.Forms.Button
    Friend WithEvents btn_uploadpic As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_open As System.Windows.Forms.Button
    Friend WithEvents lab_path As System.Windows.Forms.Label
    Friend WithEvents TBar_Resolution As System.Windows.Forms.TrackBar
    Friend WithEvents TBar_Quality As System.Windows.Forms.TrackBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lab_Resolution As System.Windows.Forms.Label
    Friend WithEvents lab_Quality As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
End Class
