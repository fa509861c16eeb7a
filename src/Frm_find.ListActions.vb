' Lets the find form act on its list view rows: Ctrl+Enter toggles a star mark on the selected row
' in table1 and on screen, while Enter or a double-click opens frm_new for that row's id, owned by
' Frm_Main.
Imports System.Data.OleDb

Partial Public Class Frm_find
    Inherits System.Windows.Forms.Form

    Private Sub ListView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        If e.Control = True And e.KeyCode = Keys.Enter Then
            Dim newmark As String = ""
            ' A row showing "*" is cleared, and any other mark becomes "*".
            If ListView1.SelectedItems.Item(0).SubItems(1).Text = "*" Then
                newmark = ""
            Else
                newmark = "*"
            End If
            Try
                Dim conn As New OleDb.OleDbConnection(oleconstring) ' mohem! 
                Dim sql As New OleDb.OleDbCommand("UPDATE table1 SET mark=? WHERE id like ?", conn)
                ' OLE DB parameters bind by position, so the mark must be added before the id
                ' taken from the first column.
                sql.Parameters.AddWithValue("?", newmark)
                sql.Parameters.AddWithValue("?", ListView1.SelectedItems(0).Text)
                conn.Open()
                sql.ExecuteScalar()
                conn.Close()
                conn.Dispose()
                sql.Dispose()
                ' Reached only if the update succeeded; on failure the message is shown and the
                ' list keeps its old mark.
                ListView1.SelectedItems.Item(0).SubItems(1).Text = newmark
            Catch ex As Exception
                MessageBox.Show(ex.Message, "خطا...!")
            End Try
        ElseIf e.KeyCode = Keys.Enter Then
            Dim frm As New frm_new()
            ' The id is set before open() runs, and the first column must hold text that converts
            ' to an integer.
            frm.id = CInt(ListView1.SelectedItems(0).Text)
            frm.open()
            frm.Show(Frm_Main)
        End If
    End Sub

    Private Sub ListView1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDoubleClick
        Dim frm As New frm_new()
        frm.id = CInt(ListView1.SelectedItems(0).Text)
        frm.open()
        frm.Show(Frm_Main)
    End Sub

    Private Sub btn_serch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_serch.Click
        serch()
    End Sub
End Class
