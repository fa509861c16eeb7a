' Keeps the ekhtar table in an Access-style OleDb database: it creates the table on first load,
' lists and filters its rows in list_ekhtar, and saves or deletes the row held in the fields. The
' form-level id links the list to the edit fields. Picking a row sets id to its key, a save or
' delete then acts on that row, and after success id goes back to 0 so the next save inserts a new
' row. Each action opens its own connection from oleconstring and refreshes the list through
' loadekhtars.
Imports System.Data.OleDb
Public Class frm_ekhtar
    ''' <summary>
    ''' Holds 0 while no row is chosen; otherwise it holds the key of the row loaded into the
    ''' fields, which btn_ins_Click and btn_del_Click act on.
    ''' </summary>
    Public id As Integer

    Private Sub frm_ekhtar_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txt_nam.Focus()
    End Sub
    Private Sub frm_ekhtar_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape always closes the form. Other keys are ignored while the list has focus, so
        ' list_ekhtar_KeyDown alone handles Enter there.
        If e.KeyCode = Keys.Escape Then Me.Close()

        If list_ekhtar.Focused Then
            Exit Sub
        End If

        If e.KeyCode = Keys.Enter Then
            ' In txt_tozih, Enter stays in the box instead of moving focus. In the other fields,
            ' Enter and Down move to the next control and Up moves back.
            If txt_tozih.Focused Then Exit Sub
            SendKeys.Send("{TAB}")
        End If
        If e.KeyCode = Keys.Down Then SendKeys.Send("{TAB}")
        If e.KeyCode = Keys.Up Then SendKeys.Send("+{TAB}")
    End Sub
    Private Sub frm_ekhtar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim oleconnection As New OleDbConnection(oleconstring)
            ' Keys start at 1001 and grow by 1, so no stored row ever has id 0, and 0 can mean
            ' "nothing selected".
            Dim olecommand As New OleDbCommand("Create Table ekhtar ([id] COUNTER IDENTITY(1001,1),nam varchar(250),namkha varchar(250),mobile varchar(250),advahed varchar(250),tozih memo)", oleconnection)
            oleconnection.Open()
            ' Asks the schema for the columns of ekhtar. A result with no rows means the table is
            ' missing, so the prepared CREATE runs only then and later loads leave the table as it
            ' is.
            Dim dt As DataTable = oleconnection.GetOleDbSchemaTable(System.Data.OleDb.OleDbSchemaGuid.Columns, _
            New Object() {Nothing, Nothing, "ekhtar"})
            If dt.Rows.Count = 0 Then
                olecommand.ExecuteNonQuery()
            End If
            oleconnection.Close()
            loadekhtars()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    Sub loadekhtars()
        Dim myq_nam, myq_namkha, myq_mobile As String
        myq_nam = ""
        myq_namkha = ""
        myq_mobile = ""

        ' Each filter is added only for a non-empty box. The id LIKE '%%' base condition matches
        ' every row, so every optional clause can start with "and".
        If txt_nam.Text <> "" Then myq_nam = "and (nam like ? or nam like ?)"
        If txt_namkha.Text <> "" Then myq_namkha = "and (namkha like ? or namkha like ?)"
        If txt_mobile.Text <> "" Then myq_mobile = "and (mobile like ?)"

        Try
            Dim oleconnection As New OleDbConnection(oleconstring)
            Dim oledatadapter As New OleDbDataAdapter("SELECT * FROM ekhtar WHERE (id LIKE '%%')" & myq_nam & myq_namkha & myq_mobile & " order by id DESC", oleconnection)
            ' OleDb binds the ? marks by position, so values must be added in the same order as
            ' the clauses: nam, namkha, then mobile. For example, with name and mobile filled, the
            ' values are nam1, nam2, then mobile.
            If txt_nam.Text <> "" Then
                oledatadapter.SelectCommand.Parameters.AddWithValue("nam1", "%" & txt_nam.Text & "%")
                ' The second value swaps the Persian yeh and keheh for the Arabic yeh and kaf, so
                ' a row stored with either form of those letters still matches.
                oledatadapter.SelectCommand.Parameters.AddWithValue("nam2", "%" & txt_nam.Text.Replace("ی", "ي").Replace("ک", "ك") & "%")
            End If
            If txt_namkha.Text <> "" Then
                oledatadapter.SelectCommand.Parameters.AddWithValue("namkha1", "%" & txt_namkha.Text & "%")
                oledatadapter.SelectCommand.Parameters.AddWithValue("namkha2", "%" & txt_namkha.Text.Replace("ی", "ي").Replace("ک", "ك") & "%")
            End If
            If txt_mobile.Text <> "" Then
                oledatadapter.SelectCommand.Parameters.AddWithValue("mobile", "%" & txt_mobile.Text & "%")
            End If
            Dim dt As New DataTable
            dt.Clear()
            dt.Reset()
            oledatadapter.Fill(dt)
            oleconnection.Dispose()
            oledatadapter.Dispose()
            list_ekhtar.Items.Clear()

            For i = 0 To dt.Rows.Count - 1
                Dim myitem As New ListViewItem
                ' Appending "" turns a DBNull column into an empty string. The id goes in Text and
                ' the five fields go in SubItems 1 to 5, the order the list handlers read back.
                myitem.Text = dt.Rows(i)("id") & ""
                myitem.SubItems.Add(dt.Rows(i)("nam") & "")
                myitem.SubItems.Add(dt.Rows(i)("namkha") & "")
                myitem.SubItems.Add(dt.Rows(i)("mobile") & "")
                myitem.SubItems.Add(dt.Rows(i)("advahed") & "")
                myitem.SubItems.Add(dt.Rows(i)("tozih") & "")
                list_ekhtar.Items.Add(myitem)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    Private Sub list_ekhtar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles list_ekhtar.KeyDown
        If list_ekhtar.Items.Count = 0 Then Exit Sub
        ' Only Enter loads the selected row into the fields.
        If e.KeyCode = Keys.Enter Then
        Else
            Exit Sub
        End If
        If list_ekhtar.SelectedItems.Count = 0 Then Exit Sub
        ' The item text is the numeric id, which is converted back into the Integer field.
        id = list_ekhtar.SelectedItems(0).Text
        txt_nam.Text = list_ekhtar.SelectedItems(0).SubItems(1).Text
        txt_namkha.Text = list_ekhtar.SelectedItems(0).SubItems(2).Text
        txt_mobile.Text = list_ekhtar.SelectedItems(0).SubItems(3).Text
        txt_advahed.Text = list_ekhtar.SelectedItems(0).SubItems(4).Text
        txt_tozih.Text = list_ekhtar.SelectedItems(0).SubItems(5).Text
        txt_nam.Focus()
    End Sub
    Private Sub list_ekhtar_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles list_ekhtar.MouseDoubleClick
        ' Double-clicking fills the fields the same way as pressing Enter on the list.
        id = list_ekhtar.SelectedItems(0).Text
        txt_nam.Text = list_ekhtar.SelectedItems(0).SubItems(1).Text
        txt_namkha.Text = list_ekhtar.SelectedItems(0).SubItems(2).Text
        txt_mobile.Text = list_ekhtar.SelectedItems(0).SubItems(3).Text
        txt_advahed.Text = list_ekhtar.SelectedItems(0).SubItems(4).Text
        txt_tozih.Text = list_ekhtar.SelectedItems(0).SubItems(5).Text
        txt_nam.Focus()
    End Sub
    Private Sub btn_ins_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ins.Click
        Dim strsave As String
        ' A new row is inserted when id is 0; otherwise the row whose key equals id is updated.
        If id = 0 Then
            strsave = "insert into ekhtar (nam,namkha,mobile,advahed,tozih) Values (?,?,?,?,?) "
        Else
            strsave = "UPDATE ekhtar SET nam=?,namkha=?,mobile=?,advahed=?,tozih=? WHERE id like '" & id & "'"
        End If
        Try
            Dim oleconnection As New OleDbConnection(oleconstring)
            Dim olecommand As New OleDbCommand(strsave, oleconnection)
            ' The five values follow the column order of both the INSERT and the UPDATE text,
            ' because the ? marks are bound by position.
            olecommand.Parameters.Clear()
            olecommand.Parameters.AddWithValue("nam", txt_nam.Text)
            olecommand.Parameters.AddWithValue("namkha", txt_namkha.Text)
            olecommand.Parameters.AddWithValue("mobile", txt_mobile.Text)
            olecommand.Parameters.AddWithValue("advahed", txt_advahed.Text)
            olecommand.Parameters.AddWithValue("tozih", txt_tozih.Text)
            oleconnection.Open()
            olecommand.ExecuteNonQuery()
            oleconnection.Close()
            MsgBox("عمليات ذخيره سازي اطلاعات با موفقيت به پايان رسيد", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "")
            ' Resetting id after a save makes the next save an insert until another row is picked,
            ' and reloading shows the saved row.
            id = 0
            txt_nam.Text = ""
            txt_namkha.Text = ""
            txt_mobile.Text = ""
            txt_advahed.Text = ""
            txt_tozih.Text = ""
            txt_nam.Focus()
            loadekhtars()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    Private Sub btn_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_del.Click
        Try
            ' With no row picked there is nothing to delete, so the click does nothing.
            If id = 0 Then Exit Sub
            Dim oleconnection As New OleDbConnection(oleconstring)
            Dim olecommand As New OleDbCommand("delete from ekhtar WHERE id like '" & id & "'", oleconnection)
            oleconnection.Open()
            olecommand.ExecuteNonQuery()
            oleconnection.Close()
            MsgBox("عمليات حذف اطلاعات با موفقيت به پايان رسيد", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "")
            ' After deleting, the form clears the same way as after a save, so the removed id
            ' cannot be reused by a later save.
            id = 0
            txt_nam.Text = ""
            txt_namkha.Text = ""
            txt_mobile.Text = ""
            txt_advahed.Text = ""
            txt_tozih.Text = ""
            txt_nam.Focus()
            loadekhtars()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim oleconnection As New OleDbConnection(oleconstring)
        ' Drops ekhtar with no confirmation. The next form load finds no columns for it and
        ' creates an empty table again.
        Dim olecommand As New OleDbCommand("Drop Table ekhtar", oleconnection)
        oleconnection.Open()
        olecommand.ExecuteNonQuery()
        oleconnection.Close()
        MsgBox("جدول با موفقیت حذف شد", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "")
    End Sub

    Private Sub btn_serch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_serch.Click
        ' Reruns the query with whatever filters are in the three search boxes.
        loadekhtars()
    End Sub

    Private Sub txt_nam_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_nam.GotFocus
        ' Selecting all the text lets typing replace the old value, and the input language is
        ' switched to the "fa" culture for entry. txt_tozih switches language but keeps the caret
        ' where it is.
        txt_nam.SelectAll()
        Application.CurrentInputLanguage = InputLanguage.FromCulture(New Globalization.CultureInfo("fa"))
    End Sub
    Private Sub txt_namkha_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_namkha.GotFocus
        txt_namkha.SelectAll()
        Application.CurrentInputLanguage = InputLanguage.FromCulture(New Globalization.CultureInfo("fa"))
    End Sub
    Private Sub txt_mobile_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_mobile.GotFocus
        txt_mobile.SelectAll()
        Application.CurrentInputLanguage = InputLanguage.FromCulture(New Globalization.CultureInfo("fa"))
    End Sub
    Private Sub txt_advahed_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_advahed.GotFocus
        txt_advahed.SelectAll()
        Application.CurrentInputLanguage = InputLanguage.FromCulture(New Globalization.CultureInfo("fa"))
    End Sub
    Private Sub txt_tozih_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tozih.GotFocus
        Application.CurrentInputLanguage = InputLanguage.FromCulture(New Globalization.CultureInfo("fa"))
    End Sub
    Private Sub txt_mobile_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_mobile.LostFocus
        Try
            ' The lookup runs only once at least 11 characters are entered. It counts rows in
            ' table1 whose mobil column contains the typed text and warns with that count. Any
            ' error here is dropped with no message.
            If Len(txt_mobile.Text) < 11 Then Exit Sub
            Dim oleconnection As New OleDbConnection(oleconstring)
            Dim oledatadapter As New OleDbDataAdapter("SELECT * FROM table1 WHERE (mobil LIKE ?) order by id DESC", oleconnection)
            oledatadapter.SelectCommand.Parameters.AddWithValue("mobil", "%" & txt_mobile.Text & "%")
            Dim dt1 As New DataTable
            dt1.Clear()
            dt1.Reset()
            oledatadapter.Fill(dt1)
            oleconnection.Dispose()
            oledatadapter.Dispose()
            If dt1.Rows.Count > 0 Then
                MessageBox.Show("توجه...!    " & dt1.Rows.Count.ToString & " پرونده صنفی با این تلفن همراه قبلا ثبت شده است", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
