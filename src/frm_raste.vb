' Maintains the raste table through this form: it lists every row newest first, loads a
' double-clicked row into the edit controls, and saves or deletes it. The id field carries the
' selection, where 0 means a new entry (save inserts) and any other value makes save update and
' lets delete run. Each successful save or delete clears the controls, resets id to 0 and reloads
' the list. Both the list load and the double-click fill the same DataTable, so it holds either
' all rows or just the row being edited.
Imports System.Data.OleDb

Public Class frm_raste
    Private dtable_raste As New DataTable
    Private id As Integer = 0
    Private Sub frm_raste_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadraste()

    End Sub
    Sub loadraste()
        Try
            Dim adp As OleDbDataAdapter
            Dim conn As New OleDbConnection(oleconstring)
            adp = New OleDbDataAdapter("SELECT * FROM raste order by id DESC", conn)
            dtable_raste.Clear()
            ' Reset drops the columns as well as the rows, so Fill rebuilds the schema from this
            ' query even if the table last held the one-row edit result.
            dtable_raste.Reset()
            adp.Fill(dtable_raste)
            conn.Dispose()
            adp.Dispose()

            list_raste.Items.Clear()
            For i As Integer = 0 To dtable_raste.Rows.Count - 1
                Dim lst As New ListViewItem
                ' Appending "" turns a DBNull into an empty string. The first column must hold the
                ' numeric id, because the double-click handler parses it back with CInt.
                lst.Text = dtable_raste.Rows(i).Item("id") & ""
                lst.SubItems.Add(dtable_raste.Rows(i).Item("code") & "")
                lst.SubItems.Add(dtable_raste.Rows(i).Item("raste") & "")
                lst.SubItems.Add(dtable_raste.Rows(i).Item("noepar") & "")
                list_raste.Items.Add(lst)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    Private Sub btn_ins_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ins.Click
        If Len(cmb_noepar.Text) < 1 Then
            MsgBox(" نوع مجوز مشخص نشده است ", MsgBoxStyle.Exclamation, "")
            cmb_noepar.Focus()
            Return
        End If
        ' Any entry shorter than six characters is rejected, for example a five-digit code.
        If Len(txt_isic.Text) < 6 Then
            MsgBox("  کد آیسیک وارد نشده است  ", MsgBoxStyle.Exclamation, "")
            txt_isic.Focus()
            Return
        End If
        If Len(txt_raste.Text) < 1 Then
            MsgBox("  نام رسته وارد نشده است  ", MsgBoxStyle.Exclamation, "")
            txt_raste.Focus()
            Return
        End If
        Try
            Dim conn As New OleDbConnection(oleconstring)
            Dim cmd As New OleDbCommand("insert into raste (code,raste,noepar) Values (@code,@raste,@noepar)", conn)
            ' For an Integer, Nothing is 0, so id 0 keeps the insert and any selected id switches
            ' to the update.
            If id <> Nothing Then cmd.CommandText = "UPDATE raste SET code=@code,raste=@raste,noepar=@noepar WHERE id = @id"
            cmd.Parameters.Clear()
            ' OleDb binds parameters by position, not by name, so they are added in the order the
            ' placeholders appear. That is why @id is added last, matching its place at the end of
            ' the UPDATE.
            cmd.Parameters.AddWithValue("@code", txt_isic.Text)
            cmd.Parameters.AddWithValue("@raste", txt_raste.Text)
            cmd.Parameters.AddWithValue("@noepar", cmb_noepar.Text)
            If id <> Nothing Then cmd.Parameters.AddWithValue("@id", id)
            conn.Open()
            cmd.ExecuteNonQuery()
            conn.Close()

            MsgBox("عمليات ذخيره سازي اطلاعات با موفقيت به پايان رسيد", MsgBoxStyle.Information, "")
            ' Setting id back to 0 makes the next save an insert unless another row is
            ' double-clicked first.
            id = Nothing
            txt_isic.Clear()
            txt_raste.Clear()
            cmb_noepar.Text = ""
            loadraste()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    Private Sub list_raste_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles list_raste.MouseDoubleClick
        ' A Count of 0 equals Nothing, so this exits when no item is selected.
        If list_raste.SelectedItems.Count = Nothing Then Exit Sub

        id = CInt(list_raste.SelectedItems.Item(0).Text)
        Try
            Dim conn As New OleDbConnection(oleconstring)
            Dim adp As New OleDbDataAdapter("SELECT * FROM raste WHERE id = @id", conn)
            adp.SelectCommand.Parameters.AddWithValue("@id", id)
            dtable_raste.Clear()
            dtable_raste.Reset()
            adp.Fill(dtable_raste)
            txt_isic.Clear()
            txt_raste.Clear()
            cmb_noepar.Text = ""
            ' If no row matches the id, Rows(0) throws and the message is shown by the Catch.
            txt_isic.Text = dtable_raste.Rows(0).Item("code").ToString
            txt_raste.Text = dtable_raste.Rows(0).Item("raste").ToString
            cmb_noepar.Text = dtable_raste.Rows(0).Item("noepar").ToString


        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")

        End Try
    End Sub

    Private Sub btn_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_del.Click
        Try
            ' Exits while id is 0, so delete only acts on a row picked by double-click.
            If id = Nothing Then Exit Sub
            Dim conn As New OleDbConnection(oleconstring)
            Dim cmd As New OleDbCommand("delete from raste WHERE id = @id", conn)
            cmd.Parameters.AddWithValue("@id", id)
            conn.Open()
            cmd.ExecuteNonQuery()
            conn.Close()

            MsgBox("عمليات حذف اطلاعات با موفقيت به پايان رسيد", MsgBoxStyle.Information, "")
            id = Nothing
            txt_isic.Clear()
            txt_raste.Clear()
            cmb_noepar.Text = ""
            loadraste()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub
End Class
