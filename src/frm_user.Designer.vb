<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_user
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_nam = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_namkha = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_pass = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_newpass = New System.Windows.Forms.TextBox()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(200, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "نام :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_nam
        '
        Me.txt_nam.Location = New System.Drawing.Point(20, 15)
        Me.txt_nam.Name = "txt_nam"
        Me.txt_nam.Size = New System.Drawing.Size(170, 21)
        Me.txt_nam.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(200, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 21)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "نام خانوادگی :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_namkha
        '
        Me.txt_namkha.Location = New System.Drawing.Point(20, 45)
        Me.txt_namkha.Name = "txt_namkha"
        Me.txt_namkha.Size = New System.Drawing.Size(170, 21)
        Me.txt_namkha.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(200, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 21)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "گذرواژه فعلی :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_pass
        '
        Me.txt_pass.Location = New System.Drawing.Point(20, 75)
        Me.txt_pass.Name = "txt_pass"
        Me.txt_pass.Size = New System.Drawing.Size(170, 21)
        Me.txt_pass.TabIndex = 5
        Me.txt_pass.UseSystemPasswordChar = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(200, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 21)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "گذرواژه جدید :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_newpass
        '
        Me.txt_newpass.Location = New System.Drawing.Point(20, 105)
        Me.txt_newpass.Name = "txt_newpass"
        Me.txt_newpass.Size = New System.Drawing.Size(170, 21)
        Me.txt_newpass.TabIndex = 7
        Me.txt_newpass.UseSystemPasswordChar = True
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(20, 140)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(100, 23)
        Me.btn_save.TabIndex = 8
        Me.btn_save.Text = "ثبت تغییرات"
        '
        'frm_user
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(300, 180)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_nam)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_namkha)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_pass)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt_newpass)
        Me.Controls.Add(Me.btn_save)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frm_user"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "پروفایل کاربر"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_nam As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_namkha As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_pass As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_newpass As System.Windows.Forms.TextBox
    Friend WithEvents btn_save As System.Windows.Forms.Button
End Class
