<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_grouphesab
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
        Me.btn_save = New System.Windows.Forms.Button
        Me.cmb_daraje = New System.Windows.Forms.ComboBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmb_noepar = New System.Windows.Forms.ComboBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.txt_bestankar = New System.Windows.Forms.TextBox
        Me.txt_bedehkar = New System.Windows.Forms.TextBox
        Me.txt_sharh = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmb_raste = New System.Windows.Forms.ComboBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.lab_isic = New System.Windows.Forms.Label
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(352, 235)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(91, 32)
        Me.btn_save.TabIndex = 5
        Me.btn_save.Text = "شروع"
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'cmb_daraje
        '
        Me.cmb_daraje.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_daraje.FormattingEnabled = True
        Me.cmb_daraje.Items.AddRange(New Object() {"3", "2", "1", "ممتاز", "لوكس"})
        Me.cmb_daraje.Location = New System.Drawing.Point(213, 47)
        Me.cmb_daraje.Name = "cmb_daraje"
        Me.cmb_daraje.Size = New System.Drawing.Size(121, 21)
        Me.cmb_daraje.TabIndex = 1
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(340, 50)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(69, 13)
        Me.Label39.TabIndex = 35
        Me.Label39.Text = "درجه صنفي :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(340, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "نوع مجوز :"
        '
        'cmb_noepar
        '
        Me.cmb_noepar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_noepar.FormattingEnabled = True
        Me.cmb_noepar.Items.AddRange(New Object() {"تولیدی", "خدمات فنی", "توزیعی", "خدمات", "سیار", "کارت شهری", "کارت فنی"})
        Me.cmb_noepar.Location = New System.Drawing.Point(213, 20)
        Me.cmb_noepar.Name = "cmb_noepar"
        Me.cmb_noepar.Size = New System.Drawing.Size(121, 21)
        Me.cmb_noepar.TabIndex = 0
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(340, 77)
        Me.Label55.Name = "Label55"
        Me.Label55.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label55.Size = New System.Drawing.Size(74, 13)
        Me.Label55.TabIndex = 72
        Me.Label55.Text = "شرح عملکرد :"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(340, 131)
        Me.Label59.Name = "Label59"
        Me.Label59.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label59.Size = New System.Drawing.Size(52, 13)
        Me.Label59.TabIndex = 81
        Me.Label59.Text = "بستانکار :"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(340, 104)
        Me.Label58.Name = "Label58"
        Me.Label58.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label58.Size = New System.Drawing.Size(44, 13)
        Me.Label58.TabIndex = 80
        Me.Label58.Text = "بدهکار :"
        '
        'txt_bestankar
        '
        Me.txt_bestankar.Location = New System.Drawing.Point(213, 128)
        Me.txt_bestankar.MaxLength = 10
        Me.txt_bestankar.Name = "txt_bestankar"
        Me.txt_bestankar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_bestankar.Size = New System.Drawing.Size(121, 21)
        Me.txt_bestankar.TabIndex = 4
        Me.txt_bestankar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_bedehkar
        '
        Me.txt_bedehkar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_bedehkar.Location = New System.Drawing.Point(213, 101)
        Me.txt_bedehkar.MaxLength = 10
        Me.txt_bedehkar.Name = "txt_bedehkar"
        Me.txt_bedehkar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_bedehkar.Size = New System.Drawing.Size(121, 21)
        Me.txt_bedehkar.TabIndex = 3
        Me.txt_bedehkar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_sharh
        '
        Me.txt_sharh.Location = New System.Drawing.Point(15, 74)
        Me.txt_sharh.MaxLength = 50
        Me.txt_sharh.Name = "txt_sharh"
        Me.txt_sharh.Size = New System.Drawing.Size(319, 21)
        Me.txt_sharh.TabIndex = 2
        Me.txt_sharh.Text = "حق عضویت سال"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(458, 52)
        Me.Panel2.TabIndex = 83
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(135, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(252, 23)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "ثبت گروهی حق عضویت اعضاء"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.database
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(393, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(45, 42)
        Me.PictureBox1.TabIndex = 19
        Me.PictureBox1.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lab_isic)
        Me.GroupBox1.Controls.Add(Me.cmb_raste)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.cmb_noepar)
        Me.GroupBox1.Controls.Add(Me.txt_sharh)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label59)
        Me.GroupBox1.Controls.Add(Me.Label39)
        Me.GroupBox1.Controls.Add(Me.Label58)
        Me.GroupBox1.Controls.Add(Me.cmb_daraje)
        Me.GroupBox1.Controls.Add(Me.txt_bestankar)
        Me.GroupBox1.Controls.Add(Me.Label55)
        Me.GroupBox1.Controls.Add(Me.txt_bedehkar)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 61)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(433, 162)
        Me.GroupBox1.TabIndex = 84
        Me.GroupBox1.TabStop = False
        '
        'cmb_raste
        '
        Me.cmb_raste.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_raste.FormattingEnabled = True
        Me.cmb_raste.Location = New System.Drawing.Point(15, 20)
        Me.cmb_raste.Name = "cmb_raste"
        Me.cmb_raste.Size = New System.Drawing.Size(121, 21)
        Me.cmb_raste.TabIndex = 82
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(135, 23)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(72, 13)
        Me.Label32.TabIndex = 83
        Me.Label32.Text = "رسته صنفي :"
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 243)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(334, 18)
        Me.ProgressBar1.TabIndex = 83
        '
        'lab_isic
        '
        Me.lab_isic.Location = New System.Drawing.Point(30, 45)
        Me.lab_isic.Name = "lab_isic"
        Me.lab_isic.Size = New System.Drawing.Size(72, 13)
        Me.lab_isic.TabIndex = 95
        '
        'frm_grouphesab
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(458, 282)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.btn_save)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frm_grouphesab"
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

    End Sub
    Friend WithEvents btn_save As System.Windows.Forms.Button
    Friend WithEvents cmb_daraje As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmb_noepar As System.Windows.Forms.ComboBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents txt_bestankar As System.Windows.Forms.TextBox
    Friend WithEvents txt_bedehkar As System.Windows.Forms.TextBox
    Friend WithEvents txt_sharh As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents cmb_raste As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents lab_isic As System.Windows.Forms.Label
End Class
