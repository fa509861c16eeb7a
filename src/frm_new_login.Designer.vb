<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_new_login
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_new_login))
        Me.btn_login = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_user = New System.Windows.Forms.TextBox()
        Me.chk_pass = New System.Windows.Forms.CheckBox()
        Me.txt_pass = New System.Windows.Forms.TextBox()
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.lab_server = New System.Windows.Forms.Label()
        Me.Work_IP = New System.ComponentModel.BackgroundWorker()
        Me.SuspendLayout()
        '
        'btn_login
        '
        Me.btn_login.Location = New System.Drawing.Point(302, 224)
        Me.btn_login.Name = "btn_login"
        Me.btn_login.Size = New System.Drawing.Size(89, 29)
        Me.btn_login.TabIndex = 2
        Me.btn_login.Text = "ورود"
        Me.btn_login.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.Control
        Me.Label3.Location = New System.Drawing.Point(278, 162)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 16)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "گذرواژه"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.Control
        Me.Label2.Location = New System.Drawing.Point(278, 127)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 16)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "شناسه"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_user
        '
        Me.txt_user.BackColor = System.Drawing.SystemColors.Window
        Me.txt_user.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_user.Location = New System.Drawing.Point(133, 122)
        Me.txt_user.Name = "txt_user"
        Me.txt_user.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_user.Size = New System.Drawing.Size(139, 26)
        Me.txt_user.TabIndex = 0
        '
        'chk_pass
        '
        Me.chk_pass.AutoSize = True
        Me.chk_pass.BackColor = System.Drawing.Color.Transparent
        Me.chk_pass.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.chk_pass.ForeColor = System.Drawing.SystemColors.Control
        Me.chk_pass.Location = New System.Drawing.Point(28, 161)
        Me.chk_pass.Name = "chk_pass"
        Me.chk_pass.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk_pass.Size = New System.Drawing.Size(58, 20)
        Me.chk_pass.TabIndex = 3
        Me.chk_pass.Text = "ذخیره"
        Me.chk_pass.UseVisualStyleBackColor = False
        '
        'txt_pass
        '
        Me.txt_pass.BackColor = System.Drawing.SystemColors.Window
        Me.txt_pass.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_pass.Location = New System.Drawing.Point(133, 157)
        Me.txt_pass.Name = "txt_pass"
        Me.txt_pass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txt_pass.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_pass.Size = New System.Drawing.Size(139, 26)
        Me.txt_pass.TabIndex = 1
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btn_cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_cancel.ForeColor = System.Drawing.Color.SlateGray
        Me.btn_cancel.Location = New System.Drawing.Point(394, 5)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btn_cancel.Size = New System.Drawing.Size(20, 20)
        Me.btn_cancel.TabIndex = 4
        Me.btn_cancel.Text = "X"
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'lab_server
        '
        Me.lab_server.AutoSize = True
        Me.lab_server.BackColor = System.Drawing.Color.Transparent
        Me.lab_server.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lab_server.ForeColor = System.Drawing.SystemColors.ScrollBar
        Me.lab_server.Location = New System.Drawing.Point(4, 3)
        Me.lab_server.Name = "lab_server"
        Me.lab_server.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lab_server.Size = New System.Drawing.Size(0, 13)
        Me.lab_server.TabIndex = 16
        '
        'frm_new_login
        '
        Me.AcceptButton = Me.btn_login
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.login
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CancelButton = Me.btn_cancel
        Me.ClientSize = New System.Drawing.Size(419, 283)
        Me.ControlBox = False
        Me.Controls.Add(Me.lab_server)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.btn_login)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_user)
        Me.Controls.Add(Me.chk_pass)
        Me.Controls.Add(Me.txt_pass)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_new_login"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_login As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_user As System.Windows.Forms.TextBox
    Friend WithEvents chk_pass As System.Windows.Forms.CheckBox
    Friend WithEvents txt_pass As System.Windows.Forms.TextBox
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents lab_server As System.Windows.Forms.Label
    Friend WithEvents Work_IP As System.ComponentModel.BackgroundWorker
End Class
