' Searches the andikator table using optional filter boxes, lists the matches in list_andikator,
' and can copy the full result into a new Excel workbook. btn_serch_Click builds the WHERE clause
' and its positional parameters, fills the shared dtable and shows its rows. Enter or a
' double-click on the list opens the selected record's id in frm_andikator. btn_excel_Click raises
' the exl flag and reruns the search, whose last step then calls loadexcel to write dtable to a
' sheet.
Imports Microsoft.Office.Interop
Public Class frm_findname
    ''' <summary>
    ''' Holds the last search result; the list and the Excel export both read it, and the export
    ''' sees every row even when the list is cut short.
    ''' </summary>
    Dim dtable As New DataTable
    Dim cmdstr As String
    ''' <summary>
    ''' Set only while btn_excel_Click runs, so a search started from it ends by exporting.
    ''' </summary>
    Dim exl As Boolean = False

    ''' <summary>
    ''' Every optional fragment stays empty unless its box is filled and starts with "and", so the
    ''' number condition must come first after WHERE.
    ''' </summary>
    Private Sub btn_serch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_serch.Click
        Try
            Dim stdate As String = ""
            Dim saheb As String = ""
            Dim mozo As String = ""
            Dim matn As String = ""
            Dim parvande As String = ""
            Dim shomare As String = ""
            Dim noename As String = ""


            ' Index 0 keeps rows whose sr is S and index 1 rows whose sr is R; any other selection
            ' adds no sr condition.
            If cmb_noename.SelectedIndex = 0 Then
                noename = "and sr like 'S'"
            End If
            If cmb_noename.SelectedIndex = 1 Then
                noename = "and sr like 'R'"

            End If


            ' The number box matches either id or shomare by prefix, and the date range goes on
            ' the matching column, Date or tarikh, unless txt_tarikh1 still shows only its mask's
            ' spaces and slashes.
            If rbtn_sabt.Checked = True Then
                shomare = "id like ? "
                If txt_tarikh1.Text <> "    /  /" Then
                    stdate = " and Date  Between ? AND ?"
                End If


            Else
                shomare = "shomare like ?"
                If txt_tarikh1.Text <> "    /  /" Then
                    stdate = " and tarikh  Between ? AND ?"
                End If
            End If

            If Not txt_saheb.Text = "" Then
                ' Each text filter is tried twice so text typed with the Persian forms of yeh and
                ' kaf also finds rows stored with the Arabic forms.
                saheb = "and (saheb like ? or saheb like ?)"
            End If
            If Not txt_mozo.Text = "" Then
                mozo = "and (mozo like ? or mozo like ?)"
            End If

            If Not txt_matn.Text = "" Then
                matn = "and (matn like ? or matn like ?)"
            End If

            If Not txt_parvande.Text = "" Then
                parvande = "and parvande like ?"
            End If
            Dim cn As New OleDb.OleDbConnection(oleconstring), adapter As OleDb.OleDbDataAdapter

            ' OleDb binds each ? by position, not by name, so values below must be added in the
            ' same order as these fragments: number, saheb, mozo, matn, parvande, then the two
            ' dates.
            adapter = New OleDb.OleDbDataAdapter("SELECT * FROM andikator WHERE " & shomare & saheb & mozo & matn & parvande & stdate & noename & " order by id DESC", cn)
            With adapter.SelectCommand.Parameters
                ' A trailing % makes this a prefix match; with an empty box it becomes % alone and
                ' matches every row.
                .AddWithValue("@shomare", txt_shomare.Text & "%")
                If saheb <> "" Then
                    .AddWithValue("@saheb1", "%" & txt_saheb.Text & "%")
                    .AddWithValue("@saheb2", "%" & txt_saheb.Text.Replace("ی", "ي").Replace("ک", "ك") & "%")
                End If
                If mozo <> "" Then
                    .AddWithValue("@mozo1", "%" & txt_mozo.Text & "%")
                    .AddWithValue("@mozo2", "%" & txt_mozo.Text.Replace("ی", "ي").Replace("ک", "ك") & "%")
                End If
                If matn <> "" Then
                    .AddWithValue("@matn1", "%" & txt_matn.Text & "%")
                    .AddWithValue("@matn2", "%" & txt_matn.Text.Replace("ی", "ي").Replace("ک", "ك") & "%")
                End If
                If parvande <> "" Then
                    .AddWithValue("@parvande", "%" & txt_parvande.Text & "%")
                End If
                If stdate <> "" Then
                    ' The first ? of Between takes txt_tarikh2, so that box is the lower bound and
                    ' txt_tarikh1 the upper.
                    .AddWithValue("@tarikh2", txt_tarikh2.Text)
                    .AddWithValue("@tarikh1", txt_tarikh1.Text)
                End If
            End With
            dtable.Clear()
            ' Reset also drops the old columns so Fill rebuilds the schema from SELECT *.
            dtable.Reset()
            adapter.Fill(dtable)
            ' Fill opens and closes the connection itself, so it can be disposed straight after.
            cn.Dispose()
            adapter.Dispose()
            Dim lvitem As ListViewItem

            list_andikator.Items.Clear()
            Dim s As String = ""

            For i As Integer = 0 To dtable.Rows.Count - 1
                lvitem = New ListViewItem
                ' Concatenating with an empty string turns a DBNull cell into empty text.
                lvitem.Text = dtable.Rows(i).Item("id") & ""
                ' An sr of S gets the first label and every other value the second.
                If dtable.Rows(i).Item("sr").ToString = "S" Then
                    s = "ارسالی"
                Else
                    s = "رسیده"
                End If
                lvitem.SubItems.Add(s & "")
                lvitem.SubItems.Add(dtable.Rows(i).Item("shomare") & "")
                lvitem.SubItems.Add(dtable.Rows(i).Item("tarikh") & "")
                lvitem.SubItems.Add(dtable.Rows(i).Item("saheb") & "")
                lvitem.SubItems.Add(dtable.Rows(i).Item("mozo") & "")
                list_andikator.Items.Add(lvitem)
                ' The check runs after the add, so at most 1002 rows are listed, for i from 0 to
                ' 1001.
                If i > 1000 Then
                    Exit For
                End If
            Next


            If list_andikator.Items.Count = 0 Then Exit Sub
            ' Selecting and focusing the first row lets Enter open it at once.
            list_andikator.Items.Item(0).Selected = True
            list_andikator.Focus()
            If exl = True Then
                loadexcel()
            End If
        Catch ex As Exception
            MessageBox.Show("خطا..." & ex.Message, "خطا...!")
        End Try
    End Sub

    Private Sub list_andikator_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles list_andikator.KeyDown
        ' Opens the record whose id is the item's first column; open runs before Show so the form
        ' is loaded when it appears.
        If e.KeyCode = Keys.Enter And list_andikator.SelectedItems.Count > 0 Then
            Dim frm As New frm_andikator()
            frm.id = list_andikator.SelectedItems.Item(0).Text
            frm.open()
            frm.Show(Frm_Main)
        End If
    End Sub

    Private Sub list_andikator_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles list_andikator.MouseDoubleClick
        Dim frm As New frm_andikator()
        frm.id = list_andikator.SelectedItems.Item(0).Text
        frm.open()
        frm.Show(Frm_Main)
    End Sub

    Private Sub frm_findname_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txt_shomare.Focus()
    End Sub

    Private Sub frm_findname_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        ' While the list has focus its own KeyDown handles Enter; elsewhere Enter searches and
        ' Down and Up move focus like Tab and Shift+Tab.
        If list_andikator.Focused = True Then
        Else
            If e.KeyCode = Keys.Enter Then
                btn_serch_Click(sender, e)
            End If
            If e.KeyCode = Keys.Down Then
                SendKeys.Send("{TAB}")
            End If
            If e.KeyCode = Keys.Up Then
                SendKeys.Send("+{TAB}")
            End If
        End If
    End Sub

    Private Sub btn_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_excel.Click
        exl = True
        ' exl stays true for the whole search, so its last step calls loadexcel; it is cleared
        ' afterwards even when nothing matched.
        btn_serch_Click(sender, New System.EventArgs)
        exl = False
    End Sub
    Sub loadexcel()
        If dtable.Rows.Count = 0 Then Exit Sub
        ' The thread culture is switched to en-US for the Excel calls and restored at the end.
        Dim OriginalCulture As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim xlApp As Excel.Application = New Excel.ApplicationClass
        Dim book As Excel.Workbook = xlApp.Workbooks.Add()
        Dim sheet = book.Worksheets(1)
        ' VB array bounds are upper indices, so this is Rows+1 by Columns+1: row 0 holds the
        ' column names and row i+1 holds data row i.
        Dim range(dtable.Rows.Count, dtable.Columns.Count) As String

        For i As Integer = 0 To dtable.Columns.Count - 1
            range(0, i) = dtable.Columns(i).ColumnName

        Next
        For i As Integer = 0 To dtable.Rows.Count - 1
            For ii As Integer = 0 To dtable.Columns.Count - 1
                range(i + 1, ii) = dtable.Rows(i).Item(ii).ToString

            Next
        Next
        ' The target spans columns A to N with one row per array row; with 3 data rows the address
        ' is a1:n4.
        sheet.Range("a1:n" & dtable.Rows.Count + 1) = range
        exl = False
        xlApp.Visible = True
        xlApp.DisplayAlerts = False
        ' Dropping the references and forcing a collection lets the COM objects be released while
        ' Excel stays open for the user.
        sheet = Nothing
        book = Nothing
        xlApp = Nothing
        GC.Collect()
        System.Threading.Thread.CurrentThread.CurrentCulture = OriginalCulture
    End Sub
End Class
