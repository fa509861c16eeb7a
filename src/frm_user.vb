''' <summary>
''' The signed-in user's profile: the first and last name and a new password are sent to the
''' sign-in service through ChengPass, and its answer is shown.
''' </summary>
Public Class frm_user
    Private Sub frm_user_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txt_nam.Text = usernam
        txt_namkha.Text = usernamkha
    End Sub

    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save.Click
        Try
            Dim WS As New lorlavo.LorlavoWebserverService
            MsgBox(WS.ChengPass(username, txt_pass.Text, txt_newpass.Text, txt_nam.Text, txt_namkha.Text), MsgBoxStyle.Information, "")
        Catch ex As Exception
            MessageBox.Show("ارتباط نرم افزار با سرور مرکزی برقرار نشد", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
