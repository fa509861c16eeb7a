<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_parvane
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lab_shakhs = New System.Windows.Forms.Label()
        Me.lab_noepar = New System.Windows.Forms.Label()
        Me.lab_daraje = New System.Windows.Forms.Label()
        Me.lab_isic = New System.Windows.Forms.Label()
        Me.lab_raste = New System.Windows.Forms.Label()
        Me.lab_shenase = New System.Windows.Forms.Label()
        Me.lab_sodor = New System.Windows.Forms.Label()
        Me.lab_engeza = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lab_etsarbarg = New System.Windows.Forms.Label()
        Me.lab_nam = New System.Windows.Forms.Label()
        Me.lab_namkha = New System.Windows.Forms.Label()
        Me.lab_shenas = New System.Windows.Forms.Label()
        Me.lab_codemeli = New System.Windows.Forms.Label()
        Me.lab_namped = New System.Windows.Forms.Label()
        Me.lab_tavalod = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lab_pevahed = New System.Windows.Forms.Label()
        Me.lab_sabti = New System.Windows.Forms.Label()
        Me.lab_advahed = New System.Windows.Forms.Label()
        Me.lab_codeposti = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lab_etrais = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(206, 75)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(81, 102)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 38
        Me.PictureBox1.TabStop = False
        '
        'lab_shakhs
        '
        Me.lab_shakhs.BackColor = System.Drawing.Color.Transparent
        Me.lab_shakhs.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_shakhs.ForeColor = System.Drawing.Color.SaddleBrown
        Me.lab_shakhs.Location = New System.Drawing.Point(143, 180)
        Me.lab_shakhs.Name = "lab_shakhs"
        Me.lab_shakhs.Size = New System.Drawing.Size(148, 22)
        Me.lab_shakhs.TabIndex = 39
        Me.lab_shakhs.Text = "نوع شخص :"
        Me.lab_shakhs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lab_noepar
        '
        Me.lab_noepar.BackColor = System.Drawing.Color.Transparent
        Me.lab_noepar.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_noepar.ForeColor = System.Drawing.Color.SaddleBrown
        Me.lab_noepar.Location = New System.Drawing.Point(143, 202)
        Me.lab_noepar.Name = "lab_noepar"
        Me.lab_noepar.Size = New System.Drawing.Size(148, 22)
        Me.lab_noepar.TabIndex = 40
        Me.lab_noepar.Text = "نوع فعالیت :"
        Me.lab_noepar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lab_daraje
        '
        Me.lab_daraje.BackColor = System.Drawing.Color.Transparent
        Me.lab_daraje.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_daraje.ForeColor = System.Drawing.Color.SaddleBrown
        Me.lab_daraje.Location = New System.Drawing.Point(143, 224)
        Me.lab_daraje.Name = "lab_daraje"
        Me.lab_daraje.Size = New System.Drawing.Size(148, 22)
        Me.lab_daraje.TabIndex = 41
        Me.lab_daraje.Text = "درجه واحد صنفی :"
        Me.lab_daraje.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lab_isic
        '
        Me.lab_isic.BackColor = System.Drawing.Color.Transparent
        Me.lab_isic.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_isic.ForeColor = System.Drawing.Color.SaddleBrown
        Me.lab_isic.Location = New System.Drawing.Point(143, 246)
        Me.lab_isic.Name = "lab_isic"
        Me.lab_isic.Size = New System.Drawing.Size(148, 22)
        Me.lab_isic.TabIndex = 42
        Me.lab_isic.Text = "کد آیسیک :"
        Me.lab_isic.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lab_raste
        '
        Me.lab_raste.BackColor = System.Drawing.Color.Transparent
        Me.lab_raste.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_raste.ForeColor = System.Drawing.Color.SaddleBrown
        Me.lab_raste.Location = New System.Drawing.Point(143, 268)
        Me.lab_raste.Name = "lab_raste"
        Me.lab_raste.Size = New System.Drawing.Size(661, 22)
        Me.lab_raste.TabIndex = 43
        Me.lab_raste.Text = "رسته شغلی :"
        Me.lab_raste.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_shenase
        '
        Me.lab_shenase.BackColor = System.Drawing.Color.Transparent
        Me.lab_shenase.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_shenase.ForeColor = System.Drawing.Color.SaddleBrown
        Me.lab_shenase.Location = New System.Drawing.Point(572, 103)
        Me.lab_shenase.Name = "lab_shenase"
        Me.lab_shenase.Size = New System.Drawing.Size(235, 22)
        Me.lab_shenase.TabIndex = 44
        Me.lab_shenase.Text = "شناسه صنفی :"
        Me.lab_shenase.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lab_sodor
        '
        Me.lab_sodor.BackColor = System.Drawing.Color.Transparent
        Me.lab_sodor.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_sodor.ForeColor = System.Drawing.Color.SaddleBrown
        Me.lab_sodor.Location = New System.Drawing.Point(572, 125)
        Me.lab_sodor.Name = "lab_sodor"
        Me.lab_sodor.Size = New System.Drawing.Size(235, 22)
        Me.lab_sodor.TabIndex = 45
        Me.lab_sodor.Text = "تاریخ صدور :"
        Me.lab_sodor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lab_engeza
        '
        Me.lab_engeza.BackColor = System.Drawing.Color.Transparent
        Me.lab_engeza.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_engeza.ForeColor = System.Drawing.Color.SaddleBrown
        Me.lab_engeza.Location = New System.Drawing.Point(572, 147)
        Me.lab_engeza.Name = "lab_engeza"
        Me.lab_engeza.Size = New System.Drawing.Size(235, 22)
        Me.lab_engeza.TabIndex = 46
        Me.lab_engeza.Text = "تاریخ انقضاء :"
        Me.lab_engeza.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.SaddleBrown
        Me.Label8.Location = New System.Drawing.Point(366, 135)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(214, 22)
        Me.Label8.TabIndex = 47
        Me.Label8.Text = "کمیسیون نظارت مرکز استان"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_etsarbarg
        '
        Me.lab_etsarbarg.BackColor = System.Drawing.Color.Transparent
        Me.lab_etsarbarg.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_etsarbarg.ForeColor = System.Drawing.Color.SaddleBrown
        Me.lab_etsarbarg.Location = New System.Drawing.Point(293, 161)
        Me.lab_etsarbarg.Name = "lab_etsarbarg"
        Me.lab_etsarbarg.Size = New System.Drawing.Size(360, 22)
        Me.lab_etsarbarg.TabIndex = 48
        Me.lab_etsarbarg.Text = "اتحادیه صنف"
        Me.lab_etsarbarg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_nam
        '
        Me.lab_nam.BackColor = System.Drawing.Color.Transparent
        Me.lab_nam.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_nam.ForeColor = System.Drawing.Color.Black
        Me.lab_nam.Location = New System.Drawing.Point(648, 342)
        Me.lab_nam.Name = "lab_nam"
        Me.lab_nam.Size = New System.Drawing.Size(159, 22)
        Me.lab_nam.TabIndex = 49
        Me.lab_nam.Text = "نام :"
        Me.lab_nam.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lab_namkha
        '
        Me.lab_namkha.BackColor = System.Drawing.Color.Transparent
        Me.lab_namkha.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_namkha.ForeColor = System.Drawing.Color.Black
        Me.lab_namkha.Location = New System.Drawing.Point(397, 342)
        Me.lab_namkha.Name = "lab_namkha"
        Me.lab_namkha.Size = New System.Drawing.Size(256, 22)
        Me.lab_namkha.TabIndex = 50
        Me.lab_namkha.Text = "نام خانوادگی :"
        Me.lab_namkha.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lab_shenas
        '
        Me.lab_shenas.BackColor = System.Drawing.Color.Transparent
        Me.lab_shenas.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_shenas.ForeColor = System.Drawing.Color.Black
        Me.lab_shenas.Location = New System.Drawing.Point(312, 342)
        Me.lab_shenas.Name = "lab_shenas"
        Me.lab_shenas.Size = New System.Drawing.Size(173, 22)
        Me.lab_shenas.TabIndex = 51
        Me.lab_shenas.Text = "شماره شناسنامه :"
        Me.lab_shenas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lab_codemeli
        '
        Me.lab_codemeli.BackColor = System.Drawing.Color.Transparent
        Me.lab_codemeli.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_codemeli.ForeColor = System.Drawing.Color.Black
        Me.lab_codemeli.Location = New System.Drawing.Point(143, 342)
        Me.lab_codemeli.Name = "lab_codemeli"
        Me.lab_codemeli.Size = New System.Drawing.Size(173, 22)
        Me.lab_codemeli.TabIndex = 52
        Me.lab_codemeli.Text = "کد ملی :"
        Me.lab_codemeli.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lab_namped
        '
        Me.lab_namped.BackColor = System.Drawing.Color.Transparent
        Me.lab_namped.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_namped.ForeColor = System.Drawing.Color.Black
        Me.lab_namped.Location = New System.Drawing.Point(648, 369)
        Me.lab_namped.Name = "lab_namped"
        Me.lab_namped.Size = New System.Drawing.Size(159, 22)
        Me.lab_namped.TabIndex = 53
        Me.lab_namped.Text = "نام پدر :"
        Me.lab_namped.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lab_tavalod
        '
        Me.lab_tavalod.BackColor = System.Drawing.Color.Transparent
        Me.lab_tavalod.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_tavalod.ForeColor = System.Drawing.Color.Black
        Me.lab_tavalod.Location = New System.Drawing.Point(378, 369)
        Me.lab_tavalod.Name = "lab_tavalod"
        Me.lab_tavalod.Size = New System.Drawing.Size(275, 22)
        Me.lab_tavalod.TabIndex = 54
        Me.lab_tavalod.Text = "تاریخ تولد :"
        Me.lab_tavalod.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(648, 395)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(159, 22)
        Me.Label16.TabIndex = 55
        Me.Label16.Text = "استان :"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(486, 395)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(167, 22)
        Me.Label17.TabIndex = 56
        Me.Label17.Text = "شهرستان :"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(312, 395)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(173, 22)
        Me.Label18.TabIndex = 57
        Me.Label18.Text = "شهر :"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lab_pevahed
        '
        Me.lab_pevahed.BackColor = System.Drawing.Color.Transparent
        Me.lab_pevahed.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_pevahed.ForeColor = System.Drawing.Color.Black
        Me.lab_pevahed.Location = New System.Drawing.Point(168, 389)
        Me.lab_pevahed.Name = "lab_pevahed"
        Me.lab_pevahed.Size = New System.Drawing.Size(148, 22)
        Me.lab_pevahed.TabIndex = 58
        Me.lab_pevahed.Text = "پلاک آبی :"
        Me.lab_pevahed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lab_sabti
        '
        Me.lab_sabti.BackColor = System.Drawing.Color.Transparent
        Me.lab_sabti.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_sabti.ForeColor = System.Drawing.Color.Black
        Me.lab_sabti.Location = New System.Drawing.Point(168, 411)
        Me.lab_sabti.Name = "lab_sabti"
        Me.lab_sabti.Size = New System.Drawing.Size(148, 22)
        Me.lab_sabti.TabIndex = 59
        Me.lab_sabti.Text = "پلاک ثبتی :"
        Me.lab_sabti.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lab_advahed
        '
        Me.lab_advahed.BackColor = System.Drawing.Color.Transparent
        Me.lab_advahed.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_advahed.ForeColor = System.Drawing.Color.Black
        Me.lab_advahed.Location = New System.Drawing.Point(51, 426)
        Me.lab_advahed.Name = "lab_advahed"
        Me.lab_advahed.Size = New System.Drawing.Size(756, 22)
        Me.lab_advahed.TabIndex = 60
        Me.lab_advahed.Text = "نشانی :"
        Me.lab_advahed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lab_codeposti
        '
        Me.lab_codeposti.BackColor = System.Drawing.Color.Transparent
        Me.lab_codeposti.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_codeposti.ForeColor = System.Drawing.Color.Black
        Me.lab_codeposti.Location = New System.Drawing.Point(486, 469)
        Me.lab_codeposti.Name = "lab_codeposti"
        Me.lab_codeposti.Size = New System.Drawing.Size(265, 22)
        Me.lab_codeposti.TabIndex = 61
        Me.lab_codeposti.Text = "کدپستی :"
        Me.lab_codeposti.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(169, 480)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(148, 22)
        Me.Label23.TabIndex = 62
        Me.Label23.Text = "رئیس اتحادیه"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_etrais
        '
        Me.lab_etrais.BackColor = System.Drawing.Color.Transparent
        Me.lab_etrais.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_etrais.ForeColor = System.Drawing.Color.Black
        Me.lab_etrais.Location = New System.Drawing.Point(66, 458)
        Me.lab_etrais.Name = "lab_etrais"
        Me.lab_etrais.Size = New System.Drawing.Size(359, 22)
        Me.lab_etrais.TabIndex = 63
        Me.lab_etrais.Text = "رئیس اتحادیه"
        Me.lab_etrais.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm_parvane
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.parvane
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(861, 582)
        Me.Controls.Add(Me.lab_engeza)
        Me.Controls.Add(Me.lab_etrais)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.lab_codeposti)
        Me.Controls.Add(Me.lab_sabti)
        Me.Controls.Add(Me.lab_advahed)
        Me.Controls.Add(Me.lab_pevahed)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.lab_tavalod)
        Me.Controls.Add(Me.lab_namped)
        Me.Controls.Add(Me.lab_codemeli)
        Me.Controls.Add(Me.lab_shenas)
        Me.Controls.Add(Me.lab_namkha)
        Me.Controls.Add(Me.lab_nam)
        Me.Controls.Add(Me.lab_etsarbarg)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lab_sodor)
        Me.Controls.Add(Me.lab_shenase)
        Me.Controls.Add(Me.lab_raste)
        Me.Controls.Add(Me.lab_isic)
        Me.Controls.Add(Me.lab_daraje)
        Me.Controls.Add(Me.lab_noepar)
        Me.Controls.Add(Me.lab_shakhs)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frm_parvane"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lab_shakhs As System.Windows.Forms.Label
    Friend WithEvents lab_noepar As System.Windows.Forms.Label
    Friend WithEvents lab_daraje As System.Windows.Forms.Label
    Friend WithEvents lab_isic As System.Windows.Forms.Label
    Friend WithEvents lab_raste As System.Windows.Forms.Label
    Friend WithEvents lab_shenase As System.Windows.Forms.Label
    Friend WithEvents lab_sodor As System.Windows.Forms.Label
    Friend WithEvents lab_engeza As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lab_etsarbarg As System.Windows.Forms.Label
    Friend WithEvents lab_nam As System.Windows.Forms.Label
    Friend WithEvents lab_namkha As System.Windows.Forms.Label
    Friend WithEvents lab_shenas As System.Windows.Forms.Label
    Friend WithEvents lab_codemeli As System.Windows.Forms.Label
    Friend WithEvents lab_namped As System.Windows.Forms.Label
    Friend WithEvents lab_tavalod As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lab_pevahed As System.Windows.Forms.Label
    Friend WithEvents lab_sabti As System.Windows.Forms.Label
    Friend WithEvents lab_advahed As System.Windows.Forms.Label
    Friend WithEvents lab_codeposti As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents lab_etrais As System.Windows.Forms.Label
End Class
