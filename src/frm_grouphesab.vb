' Posts one ledger entry in bulk to every active record that matches the chosen filters, then
' refreshes each record's stored balance. The save button validates the form and starts
' BackgroundWorker1. DoWork builds a filtered query, asks for confirmation twice, then runs an
' insert-and-recalculate loop while reporting progress, and RunWorkerCompleted re-enables the
' inputs. The raste combo handlers keep lab_isic holding the code of the selected raste row, which
' becomes an extra filter on codeshogl.
Imports System.Data.OleDb
Public Class frm_grouphesab

    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save.Click
        If cmb_noepar.Text = "" Then
            MsgBox("لطفا نوع مجوز را مشخص نمایید", MsgBoxStyle.Exclamation, "")
            cmb_noepar.Focus()
        ElseIf cmb_daraje.Text = "" Then
            MsgBox("لطفا درجه صنفی را مشخص نمایید", MsgBoxStyle.Exclamation, "")
            cmb_daraje.Focus()
        ElseIf Len(txt_sharh.Text) < 2 Then
            MsgBox("لطفا شرح عملکرد را بصورت صحیح وارد نمایید", MsgBoxStyle.Exclamation, "")
            txt_sharh.Focus()
        ElseIf Val(txt_bedehkar.Text) + Val(txt_bestankar.Text) < 1 Then
            MsgBox("لطفا مبلغ عملکرد را بصورت صحیح وارد نمایید", MsgBoxStyle.Exclamation, "")
            txt_bedehkar.Focus()
        Else
            ' The inputs stay disabled until RunWorkerCompleted, so a second click cannot start
            ' the worker while it is busy.
            GroupBox1.Enabled = False
            btn_save.Enabled = False
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Try
            Dim conditionshogl As String = ""
            Dim conditiondaraje As String = ""
            Dim conditionnoepar As String = ""
            ' Each filter clause is added only when its control has a value. An empty lab_isic
            ' leaves codeshogl unfiltered.
            If lab_isic.Text <> "" Then conditionshogl = "and codeshogl like ? "
            If cmb_daraje.Text <> "" Then conditiondaraje = "and daraje like ? "
            If cmb_noepar.Text <> "" Then conditionnoepar = "and (noepar like ? or noepar like ?) "

            Dim connection As New OleDbConnection(oleconstring)
            ' OleDb placeholders are positional, so the clauses are appended as shogl, noepar,
            ' daraje, and the parameters below must be added in that same order.
            Dim adapter As New OleDb.OleDbDataAdapter("SELECT id,nam,namkha,bedehkar,codeshogl,daraje,noepar FROM table1 WHERE vazyat not like 'باطل' and vazyat not like 'حذف' " + conditionshogl + conditionnoepar + conditiondaraje, connection)
            If lab_isic.Text <> "" Then adapter.SelectCommand.Parameters.AddWithValue("codeshogl", lab_isic.Text)
            If cmb_noepar.Text <> "" Then
                adapter.SelectCommand.Parameters.AddWithValue("noepar1", cmb_noepar.Text)
                ' Two placeholders are used so that records stored with either the Persian or the
                ' Arabic form of yeh match the chosen type.
                adapter.SelectCommand.Parameters.AddWithValue("noepar2", cmb_noepar.Text.Replace("ی", "ي"))
            End If
            If cmb_daraje.Text <> "" Then adapter.SelectCommand.Parameters.AddWithValue("daraje", cmb_daraje.Text)
            Dim dt As New DataTable
            dt.Clear()
            dt.Reset()
            adapter.Fill(dt)
            ' When nothing matches, the worker ends silently and RunWorkerCompleted still
            ' re-enables the form.
            If dt.Rows.Count = 0 Then Exit Sub
            Dim output As MsgBoxResult = MessageBox.Show("توجه ! گروه انتخابی شما حاوی   " & dt.Rows.Count & "  رکورد می باشد" + vbCr + "آیا برای ثبت گروهی این عملکرد مطمئن هستید؟", "", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign, False)
            If output <> MsgBoxResult.Yes Then Exit Sub
            output = MessageBox.Show("اخطار ! این عملیات قابل برگشت نمی باشد" + vbCr + "آیا برای انجام این کار مطمئن هستید ؟", "", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign, False)
            If output <> MsgBoxResult.Yes Then Exit Sub

            ' The maximum is a row count, not 100, so ReportProgress passes a row ordinal. With 40
            ' rows, the bar advances 1, 2, … 40.
            ProgressBar1.Maximum = dt.Rows.Count
            Dim insert As String = "insert into hesabaza (code,name,sharh,bedehkar,bestankar,`user`,`time`,`date`) Values (?,?,?,?,?,?,?,?) "
            Dim cmd As New OleDbCommand(insert, connection)
            Dim mande As String
            ' For each record, the loop opens the connection, inserts the entry, recomputes the
            ' balance, writes it back and closes the connection.
            For b As Integer = 0 To dt.Rows.Count - 1
                BackgroundWorker1.ReportProgress(b + 1)
                ' The command object is reused for three statements, so its parameters are cleared
                ' before each new statement.
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("code", dt.Rows(b)("id"))
                cmd.Parameters.AddWithValue("name", dt.Rows(b)("nam") & " " & dt.Rows(b)("namkha"))
                cmd.Parameters.AddWithValue("sharh", txt_sharh.Text)
                cmd.Parameters.AddWithValue("bedehkar", Val(txt_bedehkar.Text))
                cmd.Parameters.AddWithValue("bestankar", Val(txt_bestankar.Text))
                cmd.Parameters.AddWithValue("user", username)
                cmd.Parameters.AddWithValue("time", timenow)
                cmd.Parameters.AddWithValue("date", shamsidate)
                mande = ""
                connection.Open()
                cmd.CommandText = insert
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("code", dt.Rows(b)("id").ToString)
                ' The balance is every debit minus every credit for that code, including the row
                ' just inserted. For example, debits of 500 and credits of 200 give 300.
                cmd.CommandText = "SELECT sum(bedehkar)-sum(bestankar) FROM hesabaza WHERE code like ?"
                mande = Val(cmd.ExecuteScalar().ToString)
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("bedehkar", Val(mande))
                cmd.Parameters.AddWithValue("id", dt.Rows(b)("id").ToString)
                ' The recomputed balance is written into table1.bedehkar, so that column always
                ' holds the running balance rather than a single charge.
                cmd.CommandText = "UPDATE table1 SET bedehkar=? WHERE id like ?"
                cmd.ExecuteScalar()
                connection.Close()
            Next
            MsgBox("عملیات ذخیره سازی اطلاعات با موفقیت به پایان رسید", MsgBoxStyle.Information, "")
            ' The filters and amounts are cleared after a run, but txt_sharh keeps its text for
            ' the next group.
            cmb_noepar.Text = ""
            cmb_daraje.Text = ""
            txt_bedehkar.Text = ""
            txt_bestankar.Text = ""
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    Private Sub BackgroundWorker1_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        ' Errors from setting the value are ignored.
        On Error Resume Next
        ProgressBar1.Value = e.ProgressPercentage
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        GroupBox1.Enabled = True
        btn_save.Enabled = True
    End Sub

    Private Sub frm_grouphesab_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The default description is a fixed phrase followed by the first four characters of the
        ' shamsidate value.
        txt_sharh.Text = "حق عضویت سال " + shamsidate()(0) + shamsidate()(1) + shamsidate()(2) + shamsidate()(3)
    End Sub

    Private Sub cmb_noepar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmb_noepar.KeyPress
        ' Typing is blocked, so the value can only come from the list items.
        e.Handled = True
    End Sub

    Private Sub cmb_daraje_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmb_daraje.KeyPress
        e.Handled = True
    End Sub

    Private Sub txt_bedehkar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_bedehkar.KeyPress
        ' Only characters found in keynum, Enter, a decimal point or Backspace are let through.
        If InStr(keynum, e.KeyChar) > 0 Or e.KeyChar = vbCr Or e.KeyChar = "." Or e.KeyChar = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_bedehkar_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_bedehkar.TextChanged
        ' Filling one amount clears the other, so an entry is either a debit or a credit, never
        ' both.
        If txt_bedehkar.Text <> "" Then txt_bestankar.Clear()
    End Sub

    Private Sub txt_bestankar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_bestankar.KeyPress
        If InStr(keynum, e.KeyChar) > 0 Or e.KeyChar = vbCr Or e.KeyChar = "." Or e.KeyChar = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_bestankar_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_bestankar.TextChanged
        If txt_bestankar.Text <> "" Then txt_bedehkar.Clear()
    End Sub

    ''' <summary>
    ''' The raste list is reloaded from the table each time the combo gains focus, newest id first.
    ''' </summary>
    Private Sub cmb_raste_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_raste.GotFocus
        Try
            ' The current text and code are saved first because rebinding can change the combo
            ' text, and cmb_raste_TextChanged would then blank lab_isic.
            Dim raste As String = cmb_raste.Text
            Dim code As String = lab_isic.Text
            Dim connection As New OleDbConnection(oleconstring)
            Dim adapter As New OleDb.OleDbDataAdapter("SELECT raste,id FROM raste order by id DESC", connection)
            Dim dt As New DataTable
            dt.Clear()
            dt.Reset()
            adapter.Fill(dt)
            connection.Dispose()
            adapter.Dispose()
            cmb_raste.DataSource = dt
            cmb_raste.DisplayMember = "raste"
            cmb_raste.ValueMember = "id"
            cmb_raste.Text = raste
            lab_isic.Text = code
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    Private Sub cmb_raste_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_raste.SelectedIndexChanged
        Try
            Dim connection As New OleDbConnection(oleconstring)
            Dim adapter As New OleDb.OleDbDataAdapter("SELECT * FROM raste WHERE (id LIKE ?)", connection)
            ' The selected id is looked up again to read that row's code column, which becomes the
            ' codeshogl filter.
            adapter.SelectCommand.Parameters.AddWithValue("id", cmb_raste.SelectedValue.ToString)
            Dim dt As New DataTable
            dt.Clear()
            adapter.Fill(dt)
            adapter.Dispose()
            connection.Dispose()
            ' If no row matches, lab_isic keeps whatever value it had before.
            If dt.Rows.Count > 0 Then lab_isic.Text = dt.Rows(0)("code")
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    Private Sub cmb_raste_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_raste.TextChanged
        ' Any edit to the text drops the code until a list item is selected again, so a typed name
        ' alone never filters by codeshogl.
        lab_isic.Text = ""
    End Sub
End Class
