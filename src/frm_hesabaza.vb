' Queries the hesabaza table through OleDb, fills list_ghesab with the newest matching rows and
' shows the sum of bestankar for those same rows in txt_bedehi. Both buttons run serch. The Excel
' button sets the exl flag around its call, so serch also copies the fetched table into a new,
' visible Excel workbook. The checkbox and date-box filters are built once as SQL fragments and
' shared by the list query and the sum query.
Imports System.Data
Imports System.Data.OleDb
Public Class frm_hesabaza

    ''' <summary>
    ''' When True, serch exports its result to Excel after filling the list. It is cleared both
    ''' inside the export branch and by btn_excel_Click.
    ''' </summary>
    Private exl As Boolean = False
    Private Sub btn_serch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_serch.Click
        serch()
    End Sub
    Private Sub serch()
        Try
            Dim bestankar As String
            ' When the box is unchecked, bestankar stays Nothing, and concatenating Nothing adds
            ' no text, so the filter simply drops out of the SQL.
            If opt_bestankar.Checked = True Then
                bestankar = " and bestankar > 0 "
            End If
            Dim tarik As String
            ' The date range filter is applied only when the first date box differs from its
            ' unfilled mask pattern.
            If txt_tarikh1.Text <> "    /  /" Then
                tarik = " and Date  Between ? AND ?"
            End If

            ' Val returns 0 for empty or non-numeric text, so for example "abc" becomes 0 and the
            ' row count falls back to 50.
            If Val(cmb_count.Text) < 1 Then
                cmb_count.Text = 50
            End If
            Dim topcount As Integer = Val(cmb_count.Text)
            Dim conn As New OleDb.OleDbConnection(oleconstring)
            ' code like '%' matches every code, so each optional fragment can begin with " and ".
            ' OleDb binds ? placeholders by the order in which parameters are added, not by their
            ' names.
            Dim adapter As New OleDb.OleDbDataAdapter("SELECT top " & topcount & " date,code,name,sharh,bedehkar,bestankar,id FROM hesabaza" + " WHERE code like '%' " + tarik + bestankar + " order by id DESC", conn)
            If tarik <> "" Then
                adapter.SelectCommand.Parameters.AddWithValue("@tarikh2", txt_tarikh2.Text)
                adapter.SelectCommand.Parameters.AddWithValue("@tarikh1", txt_tarikh1.Text)
            End If
            Dim newtable As New DataTable
            newtable.Clear()
            newtable.Reset()
            adapter.Fill(newtable)
            list_ghesab.Items.Clear()

            ' With no rows, the list stays empty and the sum and the export are skipped, so
            ' txt_bedehi keeps its previous value.
            If newtable.Rows.Count = 0 Then
                Exit Sub
            End If

            For i As Integer = 0 To newtable.Rows.Count - 1
                Dim lirow As New ListViewItem
                ' Appending "" turns DBNull fields into empty text instead of raising an error.
                lirow.Text = newtable.Rows(i).Item("id") & ""
                lirow.SubItems.Add(newtable.Rows(i).Item("date") & "")
                lirow.SubItems.Add(newtable.Rows(i).Item("code") & "")
                lirow.SubItems.Add(newtable.Rows(i).Item("name") & "")
                lirow.SubItems.Add(newtable.Rows(i).Item("sharh") & "")
                lirow.SubItems.Add(newtable.Rows(i).Item("bedehkar") & "")
                lirow.SubItems.Add(newtable.Rows(i).Item("bestankar") & "")
                list_ghesab.Items.Add(lirow)
            Next i

            ' The same TOP, filters and order are repeated inside a subquery, so the total covers
            ' exactly the rows listed. Parameters belong to a single command, so they are added
            ' again here.
            Dim sumcommand As New OleDb.OleDbCommand("SELECT SUM(innerTable.bestankar) FROM (SELECT TOP " & topcount & " * FROM hesabaza" + " WHERE code like '%' " + tarik + bestankar + " order by id DESC) as innerTable", conn)
            If tarik <> "" Then
                sumcommand.Parameters.AddWithValue("@tarikh2", txt_tarikh2.Text)
                sumcommand.Parameters.AddWithValue("@tarikh1", txt_tarikh1.Text)
            End If
            conn.Open()
            ' Val turns an empty scalar result into 0.
            txt_bedehi.Text = Val(sumcommand.ExecuteScalar.ToString)

            conn.Close()

            If exl = True Then
                If newtable.Rows.Count = 0 Then
                    Exit Sub
                End If
                Dim ci As System.Globalization.CultureInfo
                ci = System.Threading.Thread.CurrentThread.CurrentCulture
                System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

                Dim ExcelApp As New Microsoft.Office.Interop.Excel.Application
                Dim xlBook As Microsoft.Office.Interop.Excel.Workbook
                Dim xlsheet As Object
                xlBook = ExcelApp.Workbooks.Add
                xlsheet = xlBook.Worksheets(1)
                ' Row 0 holds the column names and rows 1 to n hold the data, so 50 fetched rows
                ' fill sheet rows 1 to 51.
                Dim Datas(newtable.Rows.Count, newtable.Columns.Count) As String

                For i As Integer = 0 To newtable.Columns.Count - 1
                    Datas(0, i) = newtable.Columns(i).ColumnName
                Next

                For i As Integer = 0 To newtable.Rows.Count - 1
                    For j As Integer = 0 To newtable.Columns.Count - 1
                        Datas(i + 1, j) = newtable.Rows(i).Item(j).ToString
                    Next
                Next
                ' Assigning a two-dimensional array to a Range writes every cell in one call.
                xlsheet.Range("a1:f" & newtable.Rows.Count + 1) = Datas
                exl = False
                ExcelApp.Visible = True
                ExcelApp.DisplayAlerts = False
                ' References are dropped and a collection is forced while Excel stays open for the
                ' user. The saved culture is then restored.
                xlsheet = Nothing
                xlBook = Nothing
                ExcelApp = Nothing
                GC.Collect()
                System.Threading.Thread.CurrentThread.CurrentCulture = ci

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    Private Sub btn_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_excel.Click
        ' The flag only affects this one serch call and is reset afterwards, even if the export
        ' never ran.
        exl = True
        serch()
        exl = False
    End Sub

End Class
