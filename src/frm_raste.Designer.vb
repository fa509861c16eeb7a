<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_raste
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_raste))
        Me.list_raste = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.txt_raste = New System.Windows.Forms.TextBox
        Me.txt_isic = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmb_noepar = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.btn_del = New System.Windows.Forms.Button
        Me.btn_ins = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'list_raste
        '
        Me.list_raste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.list_raste.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.list_raste.FullRowSelect = True
        Me.list_raste.HideSelection = False
        Me.list_raste.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.list_raste.Location = New System.Drawing.Point(12, 93)
        Me.list_raste.Name = "list_raste"
        Me.list_raste.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.list_raste.RightToLeftLayout = True
        Me.list_raste.Size = New System.Drawing.Size(612, 246)
        Me.list_raste.TabIndex = 74
        Me.list_raste.UseCompatibleStateImageBehavior = False
        Me.list_raste.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ردیف"
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "کد آیسیک"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader2.Width = 80
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "نام رسته"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 400
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "نوع پروانه"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader4.Width = 120
        '
        'txt_raste
        '
        Me.txt_raste.Location = New System.Drawing.Point(143, 66)
        Me.txt_raste.Name = "txt_raste"
        Me.txt_raste.Size = New System.Drawing.Size(401, 21)
        Me.txt_raste.TabIndex = 75
        '
        'txt_isic
        '
        Me.txt_isic.Location = New System.Drawing.Point(422, 39)
        Me.txt_isic.MaxLength = 10
        Me.txt_isic.Name = "txt_isic"
        Me.txt_isic.Size = New System.Drawing.Size(122, 21)
        Me.txt_isic.TabIndex = 76
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(549, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 77
        Me.Label1.Text = "نوع مجوز :"
        '
        'cmb_noepar
        '
        Me.cmb_noepar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmb_noepar.FormattingEnabled = True
        Me.cmb_noepar.Items.AddRange(New Object() {"تولیدی", "خدمات فنی", "توزیعی", "خدمات", "سیار", "کارت شهری", "کارت فنی"})
        Me.cmb_noepar.Location = New System.Drawing.Point(423, 12)
        Me.cmb_noepar.Name = "cmb_noepar"
        Me.cmb_noepar.Size = New System.Drawing.Size(121, 21)
        Me.cmb_noepar.TabIndex = 78
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(550, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 79
        Me.Label2.Text = "کد آیسیک :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(549, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 80
        Me.Label3.Text = "نام رسته :"
        '
        'btn_del
        '
        Me.btn_del.BackgroundImage = CType(resources.GetObject("btn_del.BackgroundImage"), System.Drawing.Image)
        Me.btn_del.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_del.FlatAppearance.BorderSize = 0
        Me.btn_del.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_del.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_del.ImageKey = "(none)"
        Me.btn_del.Location = New System.Drawing.Point(12, 60)
        Me.btn_del.Name = "btn_del"
        Me.btn_del.Size = New System.Drawing.Size(30, 30)
        Me.btn_del.TabIndex = 82
        Me.btn_del.UseVisualStyleBackColor = True
        '
        'btn_ins
        '
        Me.btn_ins.BackgroundImage = My.Resources.Add
        Me.btn_ins.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_ins.FlatAppearance.BorderSize = 0
        Me.btn_ins.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ins.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btn_ins.ImageKey = "(none)"
        Me.btn_ins.Location = New System.Drawing.Point(48, 60)
        Me.btn_ins.Name = "btn_ins"
        Me.btn_ins.Size = New System.Drawing.Size(30, 30)
        Me.btn_ins.TabIndex = 81
        Me.btn_ins.UseVisualStyleBackColor = True
        '
        'frm_raste
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(637, 351)
        Me.Controls.Add(Me.btn_del)
        Me.Controls.Add(Me.btn_ins)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmb_noepar)
        Me.Controls.Add(Me.txt_isic)
        Me.Controls.Add(Me.txt_raste)
        Me.Controls.Add(Me.list_raste)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frm_raste"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents list_raste As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txt_raste As System.Windows.Forms.TextBox
    Friend WithEvents txt_isic As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmb_noepar As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btn_del As System.Windows.Forms.Button
    Friend WithEvents btn_ins As System.Windows.Forms.Button
End Class
