<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_users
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
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.btn_deltable_access = New System.Windows.Forms.Button()
        Me.btn_instable_access = New System.Windows.Forms.Button()
        Me.btn_instable = New System.Windows.Forms.Button()
        Me.btn_deltable = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.list_ghesab = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(104, 244)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(70, 21)
        Me.ComboBox1.TabIndex = 88
        '
        'btn_deltable_access
        '
        Me.btn_deltable_access.Location = New System.Drawing.Point(103, 202)
        Me.btn_deltable_access.Name = "btn_deltable_access"
        Me.btn_deltable_access.Size = New System.Drawing.Size(71, 36)
        Me.btn_deltable_access.TabIndex = 87
        Me.btn_deltable_access.Text = "حذف جدول اکسس"
        Me.btn_deltable_access.UseVisualStyleBackColor = True
        '
        'btn_instable_access
        '
        Me.btn_instable_access.Location = New System.Drawing.Point(103, 160)
        Me.btn_instable_access.Name = "btn_instable_access"
        Me.btn_instable_access.Size = New System.Drawing.Size(71, 36)
        Me.btn_instable_access.TabIndex = 86
        Me.btn_instable_access.Text = "ایجاد جدول اکسس"
        Me.btn_instable_access.UseVisualStyleBackColor = True
        '
        'btn_instable
        '
        Me.btn_instable.Location = New System.Drawing.Point(103, 69)
        Me.btn_instable.Name = "btn_instable"
        Me.btn_instable.Size = New System.Drawing.Size(71, 39)
        Me.btn_instable.TabIndex = 85
        Me.btn_instable.Text = "ایجاد جدول"
        Me.btn_instable.UseVisualStyleBackColor = True
        '
        'btn_deltable
        '
        Me.btn_deltable.Location = New System.Drawing.Point(103, 114)
        Me.btn_deltable.Name = "btn_deltable"
        Me.btn_deltable.Size = New System.Drawing.Size(71, 40)
        Me.btn_deltable.TabIndex = 84
        Me.btn_deltable.Text = "حذف جدول"
        Me.btn_deltable.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(206, 215)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(55, 49)
        Me.Button1.TabIndex = 89
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(275, 60)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(605, 100)
        Me.TextBox1.TabIndex = 90
        '
        'list_ghesab
        '
        Me.list_ghesab.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.list_ghesab.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.list_ghesab.FullRowSelect = True
        Me.list_ghesab.HideSelection = False
        Me.list_ghesab.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.list_ghesab.Location = New System.Drawing.Point(275, 182)
        Me.list_ghesab.Name = "list_ghesab"
        Me.list_ghesab.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.list_ghesab.RightToLeftLayout = True
        Me.list_ghesab.Size = New System.Drawing.Size(605, 68)
        Me.list_ghesab.TabIndex = 91
        Me.list_ghesab.UseCompatibleStateImageBehavior = False
        Me.list_ghesab.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "تاریخ"
        Me.ColumnHeader1.Width = 80
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "شرح"
        Me.ColumnHeader2.Width = 200
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "بدهکار"
        Me.ColumnHeader3.Width = 80
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "بستانکار"
        Me.ColumnHeader4.Width = 100
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "مانده"
        Me.ColumnHeader5.Width = 80
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(206, 169)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(59, 40)
        Me.Button2.TabIndex = 92
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(41, 138)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(56, 35)
        Me.Button3.TabIndex = 93
        Me.Button3.Text = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(12, 232)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(22, 28)
        Me.Button4.TabIndex = 94
        Me.Button4.Text = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(41, 69)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(56, 25)
        Me.Button5.TabIndex = 95
        Me.Button5.Text = "Button5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(489, 39)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(120, 26)
        Me.Button6.TabIndex = 96
        Me.Button6.Text = "ساخت جدول sms"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(615, 39)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(120, 26)
        Me.Button7.TabIndex = 97
        Me.Button7.Text = "ساخت جدول smsrpt"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(489, 7)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(120, 26)
        Me.Button8.TabIndex = 98
        Me.Button8.Text = "حذف جدول sms"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(615, 7)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(120, 26)
        Me.Button9.TabIndex = 99
        Me.Button9.Text = "حذف جدول smsrpt"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(741, 7)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(120, 26)
        Me.Button10.TabIndex = 101
        Me.Button10.Text = "حذف جدول Request"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(741, 39)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(120, 26)
        Me.Button11.TabIndex = 100
        Me.Button11.Text = "ساخت جدول Request"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(9, 7)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(25, 23)
        Me.Button12.TabIndex = 102
        Me.Button12.Text = "Button12"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(363, 7)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(120, 26)
        Me.Button13.TabIndex = 104
        Me.Button13.Text = "حذف جدول versions"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(363, 39)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(120, 26)
        Me.Button14.TabIndex = 103
        Me.Button14.Text = "ساخت جدول versions"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Enabled = False
        Me.Button15.Location = New System.Drawing.Point(237, 7)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(120, 26)
        Me.Button15.TabIndex = 106
        Me.Button15.Text = "حذف جدول base"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(237, 39)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(120, 26)
        Me.Button16.TabIndex = 105
        Me.Button16.Text = "ساخت جدول base"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Enabled = False
        Me.Button17.Location = New System.Drawing.Point(111, 7)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(120, 26)
        Me.Button17.TabIndex = 108
        Me.Button17.Text = "حذف جدول users"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(111, 39)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(120, 26)
        Me.Button18.TabIndex = 107
        Me.Button18.Text = "ساخت جدول users"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(615, 82)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(120, 26)
        Me.Button19.TabIndex = 110
        Me.Button19.Text = "حذف جدول smsgroup"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(602, 114)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(133, 26)
        Me.Button20.TabIndex = 109
        Me.Button20.Text = "ساخت جدول smsgroup"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(747, 274)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(133, 29)
        Me.Button21.TabIndex = 111
        Me.Button21.Text = "ساخت جدولreservation "
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(747, 322)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(133, 23)
        Me.Button22.TabIndex = 112
        Me.Button22.Text = "حذف جدولreservation"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'frm_users
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(892, 392)
        Me.Controls.Add(Me.Button22)
        Me.Controls.Add(Me.Button21)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.list_ghesab)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.btn_deltable_access)
        Me.Controls.Add(Me.btn_instable_access)
        Me.Controls.Add(Me.btn_instable)
        Me.Controls.Add(Me.btn_deltable)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frm_users"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents btn_deltable_access As System.Windows.Forms.Button
    Friend WithEvents btn_instable_access As System.Windows.Forms.Button
    Friend WithEvents btn_instable As System.Windows.Forms.Button
    Friend WithEvents btn_deltable As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents list_ghesab As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
End Class
