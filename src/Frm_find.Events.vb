Imports Microsoft.Reporting.WinForms
Partial Public Class Frm_find
    Inherits System.Windows.Forms.Form

#Region "excel"

    ''' <summary>
    ''' Reads every row of sheet1 in book1.xls, resolved against the working directory. With HDR=YES
    ''' the sheet's first row supplies the column names, so that row must contain the headers nam
    ''' and namkha.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim con As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        Dim s As String = ""
        ' The Jet 4.0 OLE DB provider is available only to 32-bit processes.
        con.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=book1.xls;Extended Properties=""Excel 8.0;HDR=YES;"""
        cmd.Connection = con
        cmd.CommandText = "Select * From [sheet1$]"
        con.Open()
        dr = cmd.ExecuteReader()
        While dr.Read()
            ' Each row is appended after a line break, so the text starts with an empty line and
            ' holds one "name , family" pair per row.
            s = s + vbCrLf + dr("nam") + " , " + dr("namkha")
        End While
        MsgBox(s)
        dr.Close()
        con.Close()
    End Sub

    ''' <summary>
    ''' Appends one fixed row to sheet1 of book1.xls. The sheet's header row must contain columns
    ''' named id and code for the insert to find them.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim con As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand

        con.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=book1.xls;Extended Properties=""Excel 8.0;HDR=YES;"""
        cmd.Connection = con
        cmd.CommandText = "Insert INTO [sheet1$] (id, code) Values ('1','A')"
        con.Open()
        cmd.ExecuteNonQuery()
        con.Close()
    End Sub

#End Region

    Private Sub Frm_find_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Escape, the tab arrows and Enter are handled before the focus checks below, so they work
        ' even while a combo box has focus.
        If e.KeyCode = Keys.Escape Then Me.Close()
        ' Left moves to the next tab page and Right to the previous one. Neither arrow acts while
        ' the tab strip itself has focus.
        If e.KeyCode = Keys.Left Then
            If TabControl1.Focused = True Then Exit Sub
            TabControl1.SelectedIndex += 1
        End If
        If e.KeyCode = Keys.Right Then
            If TabControl1.Focused = True Then Exit Sub
            ' Stops Right on the first page, so the index never drops below 0.
            If TabControl1.SelectedIndex = 0 Then Exit Sub
            TabControl1.SelectedIndex -= 1
        End If
        If e.KeyCode = Keys.Enter Then
            ' Enter on the list is left to ListView1_KeyDown, which opens or marks the record
            ' instead of searching.
            If ListView1.Focused = True Then Exit Sub
            Call serch()
        End If

        ' Up and Down keep their normal job of changing the item in these combo boxes and in the
        ' list. Only other controls turn them into focus moves.
        If cmb_sex.Focused = True Then Exit Sub
        If cmb_tahsil.Focused = True Then Exit Sub
        If cmb_tahol.Focused = True Then Exit Sub
        If cmb_noebimeh.Focused = True Then Exit Sub
        If cmb_melk.Focused = True Then Exit Sub
        If cmb_noepar.Focused = True Then Exit Sub
        If cmb_daraje.Focused = True Then Exit Sub
        If cmb_etebar.Focused = True Then Exit Sub
        If cmb_raste.Focused = True Then Exit Sub
        If cmb_vazyat.Focused = True Then Exit Sub
        If ListView1.Focused = True Then Exit Sub

        If e.KeyCode = Keys.Down Then
            ' SendKeys sends Tab to move focus forward, and Shift+Tab to move it back.
            SendKeys.Send("{TAB}")
        End If
        If e.KeyCode = Keys.Up Then
            SendKeys.Send("+{TAB}")
        End If

    End Sub


    Private Sub Frm_find_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each of these combo boxes needs at least one item, or setting index 0 throws. Setting
        ' cmb_noeserch fires its SelectedIndexChanged, which presets the status, clears the dates
        ' and checks rbtn_sodor.
        cmb_rpt.SelectedIndex = 0
        cmb_bedehi.SelectedIndex = 0
        cmb_noeserch.SelectedIndex = 0
        cmb_order.SelectedIndex = 0
    End Sub
    Private Sub btn_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_print.Click
        ' With On Error Resume Next, a failing step is skipped and the report is still shown with
        ' whatever dtable holds.
        On Error Resume Next
        Call serch()
        ' serch only starts BackgroundWorker1; the rows are bound once it has filled dtable.
        Do While BackgroundWorker1.IsBusy
            Application.DoEvents()
        Loop

        ' Report_1 is the default when cmb_rpt's index is outside 0 to 2.
        frm_report.ReportViewer1.LocalReport.ReportEmbeddedResource = "lorlavo.Report_1.rdlc"

        If cmb_rpt.SelectedIndex = 0 Then frm_report.ReportViewer1.LocalReport.ReportEmbeddedResource = "lorlavo.Report_1.rdlc"
        If cmb_rpt.SelectedIndex = 1 Then frm_report.ReportViewer1.LocalReport.ReportEmbeddedResource = "lorlavo.Report_2.rdlc"
        If cmb_rpt.SelectedIndex = 2 Then frm_report.ReportViewer1.LocalReport.ReportEmbeddedResource = "lorlavo.Report_3.rdlc"

        ' Clearing first keeps exactly one source bound. Its name must match the dataset name
        ' inside the .rdlc files.
        frm_report.ReportViewer1.LocalReport.DataSources.Clear()
        Dim rd As New ReportDataSource("Dataset_table1", dtable)
        frm_report.ReportViewer1.LocalReport.DataSources.Add(rd)
        frm_report.ReportViewer1.RefreshReport()
        frm_report.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        frm_report.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.PageWidth
        frm_report.Show(Me)
    End Sub

    Private Sub txt_nam_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_nam.GotFocus
        txt_nam.SelectAll()
        ' Switches the keyboard to the Persian input language while a name field has focus.
        Application.CurrentInputLanguage = System.Windows.Forms.InputLanguage.FromCulture(New System.Globalization.CultureInfo("fa"))
    End Sub
    Private Sub txt_namkha_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_namkha.GotFocus
        txt_namkha.SelectAll()
        Application.CurrentInputLanguage = System.Windows.Forms.InputLanguage.FromCulture(New System.Globalization.CultureInfo("fa"))
    End Sub
    Private Sub txt_id_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_id.GotFocus
        txt_id.SelectAll()
    End Sub
    Private Sub txt_namvahed_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_namvahed.GotFocus
        txt_namvahed.SelectAll()
    End Sub
    Private Sub txt_shenase_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_shenase.GotFocus
        txt_shenase.SelectAll()
    End Sub
    Private Sub txt_tarikh1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txt_tarikh1.SelectAll()
    End Sub
    Private Sub txt_tarikh2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txt_tarikh2.SelectAll()
    End Sub
    Private Sub txt_telvahed_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_telvahed.GotFocus
        txt_telvahed.SelectAll()
    End Sub
    Private Sub txt_bedehi_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_bedehi.GotFocus
        txt_bedehi.SelectAll()
    End Sub

    Private Sub btn_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_excel.Click
        On Error Resume Next

        ' exl tells serch to build the full-column query and tells RunWorkerCompleted to call
        ' loadexcel. loadexcel sets it back to False, and so does an empty result.
        exl = True
        Call serch()
    End Sub

    Private Sub cmb_noeserch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmb_noeserch.KeyPress
        ' Swallowing every key press means the search type can only be changed by picking from the
        ' list.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Each search type presets the status combo, the date fields and the date column that serch
    ''' filters on. For example, index 4 selects status index 3, clears both dates and uses sodor.
    ''' </summary>
    Private Sub cmb_noeserch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_noeserch.SelectedIndexChanged

        If cmb_noeserch.SelectedIndex = 0 Then
            cmb_vazyat.SelectedIndex = 0
            txt_tarikh1.Clear()
            txt_tarikh2.Clear()
            rbtn_sodor.Checked = True
        End If

        If cmb_noeserch.SelectedIndex = 1 Then
            cmb_vazyat.SelectedIndex = 1
            ' Index 1 puts the slash-separated date from shamsidate in txt_tarikh1 and 1500/01/01
            ' in txt_tarikh2, filtering on engeza.
            txt_tarikh1.Text = shamsidate()
            txt_tarikh2.Text = "1500/01/01"
            rbtn_engeza.Checked = True
        End If

        If cmb_noeserch.SelectedIndex = 2 Then
            cmb_vazyat.SelectedIndex = 1
            ' Index 2 reverses the pairing: 1300/01/01 goes in txt_tarikh1 and the current date in
            ' txt_tarikh2.
            txt_tarikh1.Text = "1300/01/01"
            txt_tarikh2.Text = shamsidate()
            rbtn_engeza.Checked = True
        End If

        If cmb_noeserch.SelectedIndex = 3 Then
            cmb_vazyat.SelectedIndex = 2
            txt_tarikh1.Clear()
            txt_tarikh2.Clear()
            rbtn_sodor.Checked = True
        End If

        If cmb_noeserch.SelectedIndex = 4 Then
            cmb_vazyat.SelectedIndex = 3
            txt_tarikh1.Clear()
            txt_tarikh2.Clear()
            rbtn_sodor.Checked = True
        End If

        If cmb_noeserch.SelectedIndex = 5 Then
            cmb_vazyat.SelectedIndex = 4
            txt_tarikh1.Clear()
            txt_tarikh2.Clear()
            rbtn_sodor.Checked = True
        End If

        If cmb_noeserch.SelectedIndex = 6 Then
            cmb_vazyat.SelectedIndex = 5
            txt_tarikh1.Clear()
            txt_tarikh2.Clear()
            rbtn_sodor.Checked = True
        End If

        If cmb_noeserch.SelectedIndex = 7 Then
            cmb_vazyat.SelectedIndex = 6
            txt_tarikh1.Clear()
            txt_tarikh2.Clear()
            rbtn_sodor.Checked = True
        End If

        If cmb_noeserch.SelectedIndex = 8 Then
            cmb_vazyat.SelectedIndex = 7
            txt_tarikh1.Clear()
            txt_tarikh2.Clear()
            rbtn_sodor.Checked = True
        End If

        If cmb_noeserch.SelectedIndex = 9 Then
            ' Index 9 needs no status. serch pairs it with the mark like '*' filter.
            cmb_vazyat.SelectedIndex = 0
            txt_tarikh1.Clear()
            txt_tarikh2.Clear()
            rbtn_sodor.Checked = True
        End If

    End Sub

    Private Sub cmb_raste_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_raste.GotFocus
        Try
            ' Rebinding the DataSource changes the selection and text, which rewrites lab_isic
            ' through the two handlers below. So the typed text and the code are saved here and
            ' restored afterwards.
            Dim txt As String = cmb_raste.Text
            Dim labtxt As String = lab_isic.Text
            Dim con As New OleDb.OleDbConnection(oleconstring)
            ' The list is reloaded from the raste table on every focus. The local dtable hides the
            ' form's field of the same name, so search results are untouched.
            Dim da As New OleDb.OleDbDataAdapter("SELECT raste,id FROM raste order by id DESC", con)
            Dim dtable As New DataTable()
            dtable.Clear()
            dtable.Reset()
            da.Fill(dtable)
            con.Dispose()
            da.Dispose()
            cmb_raste.DataSource = dtable
            cmb_raste.DisplayMember = "raste"
            cmb_raste.ValueMember = "id"
            cmb_raste.Text = txt
            lab_isic.Text = labtxt
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    Private Sub cmb_raste_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_raste.SelectedIndexChanged
        Try
            Dim dt As DataTable
            Dim da As OleDb.OleDbDataAdapter
            Dim con As New OleDb.OleDbConnection(oleconstring)
            da = New OleDb.OleDbDataAdapter("SELECT * FROM raste WHERE (id LIKE ?)", con)
            ' LIKE without a wildcard compares the id exactly. A Nothing SelectedValue throws on
            ' ToString, and the Catch then shows the error.
            da.SelectCommand.Parameters.AddWithValue("@id", cmb_raste.SelectedValue.ToString)
            dt = New DataTable
            dt.Clear()
            da.Fill(dt)
            da.Dispose()
            con.Dispose()
            If dt.Rows.Count > 0 Then
                ' The code shown in lab_isic is what serch uses as the codeshogl filter.
                lab_isic.Text = dt.Rows(0)("code")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    Private Sub cmb_raste_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_raste.TextChanged
        ' Any text change empties the code, so a code from an earlier choice is not used as a
        ' filter.
        lab_isic.Text = ""
    End Sub


    Private Sub btn_sms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_sms.Click
        Try
            ' dtable holds the last search's rows, including partner and manager rows. A missing
            ' mobil value joins as an empty string, which leaves a blank line.
            If dtable.Rows.Count = 0 Then Exit Sub
            Dim mob As String
            For n = 0 To dtable.Rows.Count - 1
                mob = mob + (dtable.Rows(n)("mobil") & vbCrLf)
            Next
            ' The numbers go to the clipboard one per line. A failure here is ignored silently.
            My.Computer.Clipboard.SetText(mob)
            MessageBox.Show("شماره ها در حافظه موقت کپی شد . اکنون می توانید برای استفاده از این شماره ها وارد سامانه پیام کوتاه شده و کادر شماره گیرندگان را انتخاب و سپس کلید ترکیبی Ctrl + V را فشار دهید", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
        Catch ex As Exception
        End Try
        ' sms decides whether the browser step below runs at all.
        If sms = False Then Exit Sub

        ' The three parts of the date are joined into one number and multiplied by a fixed factor.
        ' The product is sent as the otp value.
        Dim p() As String = shamsidate.Split("/")
        Dim otp As String = Val(p(0) & p(1) & p(2)) * 13591017

        Try
            ' Process.Start opens the address with the system's default handler, passing username
            ' and otp in the query string.
            System.Diagnostics.Process.Start("http://sms.tradeportal.example?user=" & username & "&otp=" & otp)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub txt_codemeli_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_codemeli.GotFocus
        txt_codemeli.SelectAll()
    End Sub
    Private Sub txt_advahed_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_advahed.GotFocus
        txt_advahed.SelectAll()
    End Sub
    Private Sub cmb_Count_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmb_Count.KeyPress
        ' Only characters found in keynum, Enter, "." and Backspace get through. Every other key
        ' is suppressed.
        If InStr(keynum, e.KeyChar) > 0 Or e.KeyChar = Chr(Keys.Enter) Or e.KeyChar = "." Or e.KeyChar = Chr(Keys.Back) Then e.Handled = False Else e.Handled = True
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        ' The field is cleared on every change, so a single selection leaves no id filter.
        ' Selecting 12 and 7 gives "12,7,", which idList turns into 12,7,'' for the IN list.
        txt_id.Text = ""
        If ListView1.SelectedItems.Count > 1 Then
            For Each item As ListViewItem In ListView1.SelectedItems
                txt_id.Text = txt_id.Text & item.Text & ","
            Next
        End If
    End Sub

End Class
