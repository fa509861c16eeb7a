' Fills and drives the lists on the frm_new form for the record whose key is held in the shared
' field id. The loaders pull rows into form-level DataTables and turn each row into a
' ListViewItem, or turn image files on disk into ImageList entries. The event handlers open
' frm_shagelin for a chosen or new entry, and handle the account-entry fields. A double-click on
' list_ghesab puts an entry's id in ghesabid and its values into the text boxes, and btn_del later
' uses that id to delete the row and recompute the balance.
Imports System.data.OleDb
Imports Microsoft.Office.Interop
Imports System.IO
Imports System.Management

Partial Public Class frm_new
    Inherits System.Windows.Forms.Form

    Sub loadname()
        Try
            Dim olecon As New OleDbConnection(oleconstring)
            ' The adapter opens and closes the connection itself inside Fill. LIKE with a bare
            ' parameter and no wildcard matches the whole text of parvande against id.
            Dim oleadp As New OleDbDataAdapter("SELECT * FROM andikator WHERE parvande like ? order by date DESC", olecon)
            oleadp.SelectCommand.Parameters.AddWithValue("?", CStr(id))

            dtable_name.Clear()
            ' Reset drops the old columns as well as the rows, so the table takes its schema fresh
            ' from this query's result.
            dtable_name.Reset()
            oleadp.Fill(dtable_name)
            olecon.Dispose()
            oleadp.Dispose()
            list_andikator.Items.Clear()
            Dim send_recive As String = ""
            Dim c As Integer
            For c = 0 To dtable_name.Rows.Count - 1
                Dim lst As New ListViewItem
                lst.Text = dtable_name.Rows(c)("id") & ""
                If dtable_name.Rows(c)("sr") = "S" Then
                    send_recive = "ارسالی"
                End If
                If dtable_name.Rows(c)("sr") = "R" Then
                    send_recive = "رسیده"
                End If
                lst.SubItems.Add(send_recive & "")
                lst.SubItems.Add(dtable_name.Rows(c)("shomare") & "")
                lst.SubItems.Add(dtable_name.Rows(c)("tarikh") & "")
                lst.SubItems.Add(dtable_name.Rows(c)("saheb") & "")
                lst.SubItems.Add(dtable_name.Rows(c)("mozo") & "")
                list_andikator.Items.Add(lst)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub
    ''' <summary>
    ''' Appends the sharik rows and then the mobasher rows into one table, so both sources show in a
    ''' single list. Exits at once while id is 0.
    ''' </summary>
    Sub loadshagelin()
        Try
            If id = 0 Then Exit Sub
            Dim olecon As New OleDbConnection(oleconstring)
            Dim oleadp As New OleDbDataAdapter("SELECT * FROM sharik WHERE id like ?", olecon)
            oleadp.SelectCommand.Parameters.AddWithValue("?", CStr(id))
            ' Only Clear, not Reset, so the schema stays in place and the second Fill adds its
            ' rows to the first Fill's rows.
            dtable_shagelin.Clear()
            oleadp.Fill(dtable_shagelin)
            oleadp.SelectCommand.CommandText = "SELECT * FROM mobasher WHERE id like ?"
            oleadp.Fill(dtable_shagelin)
            olecon.Dispose()
            oleadp.Dispose()

            ' Index 0 stays empty, so a semat of 0 shows a blank label. A semat outside 0 to 4
            ' throws out of range, and the Catch below shows the message.
            Dim sematnames() As String = New String(4) {}
            sematnames(1) = "اصلی"
            sematnames(2) = "شریک"
            sematnames(3) = "مباشر"
            sematnames(4) = "راننده"
            list_shagelin.Items.Clear()
            Dim c As Integer
            For c = 0 To dtable_shagelin.Rows.Count - 1
                Dim lst As New ListViewItem
                ' Column order matters: SubItems(1) holds semat and SubItems(2) holds id, and
                ' list_shagelin_KeyDown reads them back by those positions.
                lst.Text = dtable_shagelin.Rows(c)("id0") & ""
                lst.SubItems.Add(dtable_shagelin.Rows(c)("semat") & "")
                lst.SubItems.Add(dtable_shagelin.Rows(c)("id") & "")
                ' Val turns the stored text into a number before indexing, e.g. "3" gives
                ' sematnames(3).
                lst.SubItems.Add(sematnames(CInt(Val(dtable_shagelin.Rows(c)("semat").ToString()))) & "")
                lst.SubItems.Add(dtable_shagelin.Rows(c)("nam") & " " & dtable_shagelin.Rows(c)("namkha") & "")
                lst.SubItems.Add(dtable_shagelin.Rows(c)("namped") & "")
                list_shagelin.Items.Add(lst)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub
    ''' <summary>
    ''' Looks for up to 37 pictures named datapath\madarek\{id}-{suffix}.jpg, with suffixes "1" to
    ''' "20" then "a" to "q". For id 42 and suffix "b" it tries 42-b.jpg. Each file found is added
    ''' under its file name as key.
    ''' </summary>
    Private Sub loadmadarek()
        Try
            ImageList1.Images.Clear()
            Dim a() As String = New String(36) {}
            a(0) = "1"
            a(1) = "2"
            a(2) = "3"
            a(3) = "4"
            a(4) = "5"
            a(5) = "6"
            a(6) = "7"
            a(7) = "8"
            a(8) = "9"
            a(9) = "10"
            a(10) = "11"
            a(11) = "12"
            a(12) = "13"
            a(13) = "14"
            a(14) = "15"
            a(15) = "16"
            a(16) = "17"
            a(17) = "18"
            a(18) = "19"
            a(19) = "20"
            a(20) = "a"
            a(21) = "b"
            a(22) = "c"
            a(23) = "d"
            a(24) = "e"
            a(25) = "f"
            a(26) = "g"
            a(27) = "h"
            a(28) = "i"
            a(29) = "j"
            a(30) = "k"
            a(31) = "l"
            a(32) = "m"
            a(33) = "n"
            a(34) = "o"
            a(35) = "p"
            a(36) = "q"

            For Each l As String In a
                If File.Exists(datapath & "\madarek\" & id & "-" & l & ".jpg") Then
                    Dim fs As New FileStream(datapath & "\madarek\" & id & "-" & l & ".jpg", FileMode.Open, FileAccess.Read)
                    ImageList1.Images.Add(id & "-" & l & ".jpg", Image.FromStream(fs))
                    fs.Close()
                End If
            Next
            list_peyvast.Items.Clear()
            Dim c As Integer
            ' Images are added in suffix order, so key c and image index c refer to the same
            ' picture in each item.
            For c = 0 To ImageList1.Images.Count - 1
                Dim lst As New ListViewItem(ImageList1.Images.Keys(c).ToString, c)
                list_peyvast.Items.Add(lst)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    Private Sub list_shagelin_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles list_shagelin.KeyDown
        ' Setting reloadshagelin before the modal dialog lets other code know the list may need
        ' reloading once the dialog closes.
        If e.KeyCode = Keys.Enter And list_shagelin.SelectedItems.Count > 0 Then
            reloadshagelin = True
            Dim fm As New frm_shagelin
            fm.id0 = list_shagelin.SelectedItems(0).Text
            fm.semat = list_shagelin.SelectedItems(0).SubItems(1).Text
            fm.id = list_shagelin.SelectedItems(0).SubItems(2).Text
            ' open is called before ShowDialog, with id0, semat and id already set from the
            ' selected row.
            fm.open()
            fm.ShowDialog()
        End If
    End Sub

    Private Sub btn_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_add.Click
        ' A record whose id is below 1 has not been saved yet, so the handler shows a warning and
        ' adds nothing.
        If id < 1 Then
            MsgBox("  این پرونده هنوز ثبت نشده است", MsgBoxStyle.Exclamation, "")
        Else
            reloadshagelin = True
            Dim fm As New frm_shagelin
            fm.id = id
            ' The combo position is offset by 2, so its first entry gives semat 2. With no
            ' selection, SelectedIndex -1 gives 1.
            fm.semat = cmb_semat.SelectedIndex + 2
            fm.ShowDialog(Me)
        End If

    End Sub

    Private Sub txt_ghesab_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_ghesab.TextChanged
        list_ghesab.Items.Clear()
        ' Each carriage-return line becomes one row and each tab-separated field becomes a
        ' subitem. The text is split on Chr(13) only, so a following line feed stays at the start
        ' of the next line's first field.
        For Each textline As String In Me.txt_ghesab.Text.Split(Chr(13))
            Console.WriteLine(textline)
            Dim lst As New ListViewItem
            ' The item text is left empty, so the first field lands in SubItems(1).
            lst.Text = ""
            For Each textline2 As String In textline.Split(Chr(9))
                Console.WriteLine(textline2)
                lst.SubItems.Add(textline2 & "")
            Next
            list_ghesab.Items.Add(lst)
        Next

    End Sub

    Private Sub cmb_noebimeh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmb_noebimeh.KeyPress
        ' Marking every key press handled blocks typing into the combo, so a value can only be
        ' picked, not typed in.
        e.Handled = True
    End Sub

    Private Sub txt_namvahed_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_namvahed.GotFocus
        txt_namvahed.SelectAll()
    End Sub

    Private Sub txt_parvane_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_parvane.GotFocus
        txt_parvane.SelectAll()
    End Sub

    Private Sub txt_pekhodro_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_pekhodro.GotFocus
        txt_pekhodro.SelectAll()
    End Sub

    Private Sub txt_pemanzel_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_pemanzel.GotFocus
        txt_pemanzel.SelectAll()
    End Sub

    Private Sub txt_pevahed_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_pevahed.GotFocus
        txt_pevahed.SelectAll()
    End Sub

    Private Sub txt_sabti_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_sabti.GotFocus
        txt_sabti.SelectAll()
    End Sub

    ''' <summary>
    ''' Unlike the other focus handlers here, this one has no Handles clause.
    ''' </summary>
    Private Sub txt_sharh_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        txt_sharh.SelectAll()
    End Sub

    Private Sub txt_shasi_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_shasi.GotFocus
        txt_shasi.SelectAll()
    End Sub

    Private Sub txt_cartesokht_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_cartesokht.GotFocus
        txt_cartesokht.SelectAll()
    End Sub

    Private Sub txt_engeza_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_engeza.GotFocus
        txt_engeza.SelectAll()
    End Sub

    Private Sub txt_gdate_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_gdate.GotFocus
        txt_gdate.SelectAll()
    End Sub

    Private Sub txt_gserial_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_gserial.GotFocus
        txt_gserial.SelectAll()
    End Sub

    Private Sub txt_motor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_motor.GotFocus
        txt_motor.SelectAll()
    End Sub

    Private Sub txt_sodor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_sodor.GotFocus
        txt_sodor.SelectAll()
    End Sub

    Private Sub txt_tozih_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tozih.GotFocus
        txt_tozih.SelectAll()
    End Sub

    Private Sub txt_vin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_vin.GotFocus
        txt_vin.SelectAll()
    End Sub

    Private Sub list_ghesab_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles list_ghesab.MouseDoubleClick
        ' Expects columns in this order: id, date, description, debit (bedehkar), credit
        ' (bestankar). Only positive amounts are copied, so zero or empty amounts leave the boxes
        ' as they are.
        If list_ghesab.Items.Count < 1 Then Exit Sub
        ghesabid = list_ghesab.SelectedItems(0).Text
        txt_ghesabdate.Text = list_ghesab.SelectedItems(0).SubItems(1).Text
        txt_sharh.Text = list_ghesab.SelectedItems(0).SubItems(2).Text
        If Val(list_ghesab.SelectedItems(0).SubItems(3).Text) > 0 Then txt_bedehkar.Text = list_ghesab.SelectedItems(0).SubItems(3).Text
        ' Setting bestankar after bedehkar fires its TextChanged, which clears bedehkar. The two
        ' boxes end with at most one value.
        If Val(list_ghesab.SelectedItems(0).SubItems(4).Text) > 0 Then txt_bestankar.Text = list_ghesab.SelectedItems(0).SubItems(4).Text
    End Sub

    ''' <summary>
    ''' Paired with txt_bestankar_TextChanged so a debit and a credit are never both filled.
    ''' Clearing the other box raises its handler with empty text, which does nothing, so the two
    ''' handlers do not loop.
    ''' </summary>
    Private Sub txt_bedehkar_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_bedehkar.TextChanged
        If txt_bedehkar.Text <> "" Then
            txt_bestankar.Clear()
        End If
    End Sub

    Private Sub txt_bestankar_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_bestankar.TextChanged
        If txt_bestankar.Text <> "" Then
            txt_bedehkar.Clear()
        End If
    End Sub

    Private Sub btn_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_del.Click
        Dim olecom As OleDbCommand
        Dim olecon As OleDbConnection
        Dim ret As MsgBoxResult
        Try
            ' ghesabid is 0 until a list_ghesab row is double-clicked, and is reset to 0 after
            ' each delete.
            If ghesabid = 0 Then Exit Sub
            ' Button2 makes No the default. DialogResult.Yes and MsgBoxResult.Yes share the same
            ' value, so the comparison below holds.
            ret = MessageBox.Show("آیا برای حذف این اطلاعات مطمئن هستید؟", "", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign, False)
            If ret <> MsgBoxResult.Yes Then Exit Sub
            cmdstr = "delete from hesabaza WHERE id=?"
            olecon = New OleDbConnection(oleconstring)
            olecom = New OleDbCommand(cmdstr, olecon)
            olecom.Parameters.AddWithValue("?", ghesabid)
            olecon.Open()
            olecom.ExecuteNonQuery()
            ' Recomputes the balance as total debit minus total credit over the remaining rows:
            ' debits of 500 and credits of 200 give 300. With no rows left, SUM returns null, its
            ' text is empty, and Val gives 0.
            olecom.CommandText = "SELECT sum(bedehkar)-sum(bestankar) FROM hesabaza WHERE code like ?"
            olecom.Parameters.Clear()
            olecom.Parameters.AddWithValue("?", CStr(id))
            txt_bedehi.Text = Val(olecom.ExecuteScalar.ToString)
            lab_bedehi.Text = txt_bedehi.Text
            ' Writes the new balance into table1 for this record. ExecuteScalar still runs the
            ' UPDATE even though no value is read back.
            olecom.CommandText = "UPDATE table1 SET bedehkar=? WHERE id like ?"
            olecom.Parameters.Clear()
            olecom.Parameters.AddWithValue("?", Val(txt_bedehi.Text))
            olecom.Parameters.AddWithValue("?", CStr(id))
            olecom.ExecuteScalar()
            olecon.Close()
            olecon.Close()
            olecon.Dispose()
            olecom.Dispose()
            ' Reloads the account list after the delete, then empties the entry fields so the
            ' deleted id cannot be reused.
            loadhesab()
            ghesabid = 0
            txt_ghesabdate.Clear()
            txt_sharh.Text = ""
            txt_bedehkar.Clear()
            txt_bestankar.Clear()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub
End Class
