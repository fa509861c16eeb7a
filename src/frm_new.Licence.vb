' Handles user actions on the frm_new licence record. It opens detail forms from the list views
' and moves focus between input boxes. It runs duplicate-lookup and autocomplete queries over
' OleDb and drives the licence status through issue, renew and cancel buttons. It also fills print
' forms and a report and opens or deletes attached files. The handlers share the record key id,
' the connection string oleconstring, the folder datapath, and the tables dtable and dtable_hesab.
' Renewal clears the status fields and the document checklist, and issuing then requires the
' required checklist entries to be ticked again.
Imports System.Data.OleDb
Imports System.Globalization

Partial Public Class frm_new
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the frm_andikator detail form for the selected row when Enter is pressed. The first
    ''' column's text must parse as an integer id, and open() is called before ShowDialog so the
    ''' form is loaded before it appears modally over this form.
    ''' </summary>
    Private Sub list_andikator_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles list_andikator.KeyDown
        If e.KeyCode = Keys.Enter And list_andikator.SelectedItems.Count > 0 Then
            Dim objform As New frm_andikator
            objform.id = CInt(Me.list_andikator.SelectedItems(0).Text)
            objform.open()
            objform.ShowDialog(Me)
        End If
    End Sub

    ''' <summary>
    ''' Mouse version of the Enter handler above. It reads the id from the first column of the first
    ''' selected row.
    ''' </summary>
    Private Sub list_andikator_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles list_andikator.MouseDoubleClick
        Dim objform As New frm_andikator
        objform.id = CInt(Me.list_andikator.SelectedItems(0).Text)
        objform.open()
        objform.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Checks the entered value once it is at least 10 characters long, and moves the cursor to
    ''' txt_nam only when codemelli returns True. Shorter input and rejected values leave focus
    ''' where it is.
    ''' </summary>
    Private Sub txt_codemeli_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_codemeli.TextChanged
        If Len(Me.txt_codemeli.Text) > 9 Then
            If codemelli(Me.txt_codemeli.Text) = True Then
                Me.txt_nam.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves to txt_se2 only when the length is exactly 6. A paste that goes past 6 characters in
    ''' one step does not advance.
    ''' </summary>
    Private Sub txt_se1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_se1.TextChanged
        If Len(Me.txt_se1.Text) = 6 Then
            Me.txt_se2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Moves to txt_se3 only when the length is exactly 2.
    ''' </summary>
    Private Sub txt_se2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_se2.TextChanged
        If Len(Me.txt_se2.Text) = 2 Then
            Me.txt_se3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' reloadshagelin is set before the dialog opens. The three columns of the selected row map to
    ''' id0, semat and id in that order, and each must parse as an integer.
    ''' </summary>
    Private Sub list_shagelin_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles list_shagelin.MouseDoubleClick
        reloadshagelin = True
        Dim objform As New frm_shagelin
        objform.id0 = CInt(Me.list_shagelin.SelectedItems(0).Text)
        objform.semat = CInt(Me.list_shagelin.SelectedItems(0).SubItems(1).Text)
        objform.id = CInt(Me.list_shagelin.SelectedItems(0).SubItems(2).Text)
        objform.open()
        objform.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' With On Error Resume Next, any failing assignment is skipped and the rest still run, so
    ''' frm_parvane can open with some labels left at their design-time text.
    ''' </summary>
    Private Sub btn_parvane_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_parvane.Click
        On Error Resume Next
        Dim objform As New frm_parvane
        ' The picture is passed by reference to the same Image object, not drawn again.
        objform.PictureBox1.Image = PictureBox1.Image
        objform.lab_etsarbarg.Text = etsarbarg
        objform.lab_raste.Text = Me.cmb_raste.Text
        objform.lab_shakhs.Text = "نوع شخص : " & Me.cmb_shakhs.Text
        objform.lab_noepar.Text = "نوع فعالیت : " & Me.cmb_noepar.Text
        objform.lab_daraje.Text = "درجه واحد صنفی : " & Me.cmb_daraje.Text
        objform.lab_isic.Text = "کد آیسیک : " & lab_isic.Text
        objform.lab_shenase.Text = "شناسه صنفی : " & Me.txt_shenase.Text
        objform.lab_sodor.Text = "تاریخ صدور : " & Me.txt_sodor.Text
        objform.lab_engeza.Text = "تاریخ انقضاء : " & Me.txt_engeza.Text
        objform.lab_nam.Text = "نام : " & Me.txt_nam.Text
        objform.lab_namkha.Text = "نام خانوادگی : " & Me.txt_namkha.Text
        objform.lab_shenas.Text = "شماره شناسنامه : " & Me.txt_shenas.Text
        objform.lab_codemeli.Text = "کدملی : " & Me.txt_codemeli.Text
        objform.lab_namped.Text = "نام پدر : " & Me.txt_namped.Text
        objform.lab_tavalod.Text = "تاریخ تولد : " & Me.txt_tavalod.Text
        objform.lab_advahed.Text = "نشانی : " & Me.txt_advahed.Text
        objform.lab_pevahed.Text = "پلاک آبی : " & Me.txt_pevahed.Text
        objform.lab_sabti.Text = "پلاک ثبتی : " & Me.txt_sabti.Text
        objform.lab_codeposti.Text = "کدپستی : " & Me.txt_codeposti.Text
        ' etsarbarg and etrais fill the header and signature labels as they are. Every other label
        ' gets a fixed caption prefix joined to the current field value.
        objform.lab_etrais.Text = etrais
        ' Show(Me) makes this form the owner but keeps the new form modeless, so both stay usable.
        objform.Show(Me)
    End Sub

    ''' <summary>
    ''' Autocomplete for txt_namvahed that loads up to 6 matching names into list_namvahed. It only
    ''' runs while the box has focus, so text set from code does not trigger a query.
    ''' </summary>
    Private Sub txt_namvahed_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_namvahed.TextChanged
        Try
            If Me.txt_namvahed.Focused = False Then
                Exit Sub
            End If
            Dim srch As String
            If Me.txt_namvahed.Text <> "" Then
                ' The two placeholders take the typed text as entered and with normalised
                ' characters, so a name matches under either spelling.
                srch = "(namvahed like ? or namvahed like ?)"
            Else
                ' With an empty box, the pattern has no wildcard and no parameters, so only rows
                ' whose namvahed equals that literal come back.
                srch = "namvahed like 'xxxxx'"
            End If

            Dim newcon As New OleDbConnection(oleconstring)
            Dim newdat As New OleDbDataAdapter("SELECT top 6 namvahed FROM table1 WHERE " & srch & " order by namvahed ASC", newcon)
            If Me.txt_namvahed.Text <> "" Then
                ' OleDb binds ? placeholders by position, not by name, so these two AddWithValue
                ' calls must stay in the same order as the placeholders in srch.
                newdat.SelectCommand.Parameters.AddWithValue("@namvahed1", "%" & Me.txt_namvahed.Text & "%")
                ' Replaces the Persian yeh and kaf with their Arabic-form counterparts. For
                ' example, a typed name containing ک is also searched with ك.
                newdat.SelectCommand.Parameters.AddWithValue("@namvahed2", "%" & Me.txt_namvahed.Text.Replace("ی", "ي").Replace("ک", "ك") & "%")
            End If
            Dim newtable As New DataTable
            newtable.Clear()
            newtable.Reset()
            ' Fill opens and closes the connection itself, and the objects are disposed right
            ' after the rows are copied into newtable.
            newdat.Fill(newtable)
            newcon.Dispose()
            newdat.Dispose()

            Me.list_namvahed.DisplayMember = "namvahed"
            ' DisplayMember is set before DataSource so the list shows the namvahed column as soon
            ' as it is bound.
            Me.list_namvahed.DataSource = newtable
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' This handler and cmb_free_SelectedIndexChanged copy text between the two controls to keep
    ''' them in step.
    ''' </summary>
    Private Sub txt_cartesokht_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_cartesokht.TextChanged
        Me.cmb_free.Text = Me.txt_cartesokht.Text
    End Sub

    Private Sub cmb_free_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_free.SelectedIndexChanged
        Me.txt_cartesokht.Text = Me.cmb_free.Text
    End Sub

    ''' <summary>
    ''' After a Yes to the confirmation, resets the record to the renewal state. The status combo
    ''' goes to index 2, the action date to today, txt_parvane to "1", and the serial and date
    ''' fields are cleared.
    ''' </summary>
    Private Sub btn_tamdid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_tamdid.Click
        If MsgBox("آیا واقعا قصد تغییر وضعیت این پروانه را دارید؟", MsgBoxStyle.YesNo, "") = MsgBoxResult.Yes Then
            Me.cmb_vazyat.SelectedIndex = 2
            Me.lab_vazyat.Text = "تمدید"
            Me.lab_vazyat.ForeColor = Color.Black
            Me.txt_egdam.Text = shamsidate()
            Me.txt_parvane.Text = "1"
            Me.txt_serial.Text = ""
            Me.txt_sodor.Text = ""
            Me.txt_engeza.Text = ""
            Me.lab_engeza.Text = ""
            ' Setting cmb_etebar to index 1 gives a default validity period, which btn_sodor_Click
            ' later reads as a number of years.
            Me.cmb_etebar.SelectedIndex = 1
            ' All 22 checklist entries are unticked, listed in the same order btn_sodor_Click
            ' checks them and ending with 20 and 21. Each required document must then be ticked
            ' again before the licence can be issued.
            Me.list_madarek.SetItemChecked(0, False)
            Me.list_madarek.SetItemChecked(1, False)
            Me.list_madarek.SetItemChecked(4, False)
            Me.list_madarek.SetItemChecked(2, False)
            Me.list_madarek.SetItemChecked(3, False)
            Me.list_madarek.SetItemChecked(5, False)
            Me.list_madarek.SetItemChecked(6, False)
            Me.list_madarek.SetItemChecked(7, False)
            Me.list_madarek.SetItemChecked(8, False)
            Me.list_madarek.SetItemChecked(9, False)
            Me.list_madarek.SetItemChecked(18, False)
            Me.list_madarek.SetItemChecked(17, False)
            Me.list_madarek.SetItemChecked(10, False)
            Me.list_madarek.SetItemChecked(11, False)
            Me.list_madarek.SetItemChecked(14, False)
            Me.list_madarek.SetItemChecked(12, False)
            Me.list_madarek.SetItemChecked(13, False)
            Me.list_madarek.SetItemChecked(19, False)
            Me.list_madarek.SetItemChecked(15, False)
            Me.list_madarek.SetItemChecked(16, False)
            Me.list_madarek.SetItemChecked(20, False)
            Me.list_madarek.SetItemChecked(21, False)
        End If
    End Sub

    ''' <summary>
    ''' Stops at the first unticked entry and shows a warning for that entry alone, so a user
    ''' missing several documents sees them one by one. Entries are checked in the order 0, 1, 4, 2,
    ''' 3, then 5 to 19 with 17 and 18 swapped and 19 moved after 13. Entries 20 and 21 are not
    ''' required.
    ''' </summary>
    Private Sub btn_sodor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_sodor.Click
        If Me.list_madarek.GetItemChecked(0) = False Then
            MsgBox("  عکس متقاضی ناقص است", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If Me.list_madarek.GetItemChecked(1) = False Then
            MsgBox("  مدارک مالکیت ناقص است", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If Me.list_madarek.GetItemChecked(4) = False Then
            MsgBox("  مدارک نظام وظیفه ناقص است", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If Me.list_madarek.GetItemChecked(2) = False Then
            MsgBox("  کپی شناسنامه ناقص است", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If Me.list_madarek.GetItemChecked(3) = False Then
            MsgBox("  کپی کارت ملی ناقص است", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If Me.list_madarek.GetItemChecked(5) = False Then
            MsgBox("  قبض عوارض شهرداری ناقص است", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If Me.list_madarek.GetItemChecked(6) = False Then
            MsgBox("  نتیجه استعلام مالیاتی ناقص است", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If Me.list_madarek.GetItemChecked(7) = False Then
            MsgBox("  نتیجه آزمون فنی ناقص است", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If Me.list_madarek.GetItemChecked(8) = False Then
            MsgBox("  نتیجه استعلام سوء پیشینه ناقص است", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If Me.list_madarek.GetItemChecked(9) = False Then
            MsgBox("  صلاحیت اداره اماکن عمومی ناقص است", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If Me.list_madarek.GetItemChecked(18) = False Then
            MsgBox("  پروانه کسب قبلی ناقص است", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If Me.list_madarek.GetItemChecked(17) = False Then
            MsgBox("  گواهی پستی ناقص است", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If Me.list_madarek.GetItemChecked(10) = False Then
            MsgBox("  فیش حق عضویت ناقص است", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If Me.list_madarek.GetItemChecked(11) = False Then
            MsgBox("  فیش 20% سهم اتاق اصناف ناقص است", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If Me.list_madarek.GetItemChecked(14) = False Then
            MsgBox("  تمبر دارایی ناقص است", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If Me.list_madarek.GetItemChecked(12) = False Then
            MsgBox("  فیش سهم سازمان بازرگانی ناقص است", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If Me.list_madarek.GetItemChecked(13) = False Then
            MsgBox("  فیش های صدور و تمدید ناقص است", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If Me.list_madarek.GetItemChecked(19) = False Then
            MsgBox("  نظریه بازرس ناقص است", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If Me.list_madarek.GetItemChecked(15) = False Then
            MsgBox("  مدرک تحصیلی ناقص است", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If Me.list_madarek.GetItemChecked(16) = False Then
            MsgBox("  نتیجه استعلام بهداشت ناقص است", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        ' The trade identifier is the last required field, checked only after every document is
        ' ticked.
        If Me.txt_shenase.Text = "" Then
            MsgBox("  شناسه صنفی وارد نشده است", MsgBoxStyle.Exclamation, "")
            Exit Sub
        End If
        If MsgBox("آیا واقعا قصد صدور این پروانه را دارید؟", MsgBoxStyle.YesNo, "") = MsgBoxResult.Yes Then
            ' Issuing sets the status combo to index 0, shows the status in green, and stamps
            ' today's issue date.
            Me.cmb_vazyat.SelectedIndex = 0
            Me.lab_vazyat.Text = "فعال"
            Me.lab_vazyat.ForeColor = Color.Green
            Me.txt_sodor.Text = shamsidate()

            Dim persianCal As New PersianCalendar
            Dim y, m, d As String
            ' The expiry date is today's Persian-calendar date shifted by the number of years in
            ' cmb_etebar, whose text must parse as a number. Integer plus Double is stored into
            ' the String y. For example, year Y with "2" selected gives Y+2.
            y = persianCal.GetYear(Now) + CDbl(Me.cmb_etebar.Text)
            m = persianCal.GetMonth(Now)
            d = persianCal.GetDayOfMonth(Now)
            ' m and d hold strings but are compared with a number, so VB converts them for the
            ' test. A month of 3 becomes "03", while 12 stays "12", giving fixed-width output such
            ' as Y/03/15.
            If m < 10 Then m = "0" & m
            If d < 10 Then d = "0" & d
            Me.txt_engeza.Text = y & "/" & m & "/" & d
            Me.lab_engeza.Text = y & "/" & m & "/" & d
            ' After issuing, txt_parvane holds the record id, whereas renewal sets it to "1".
            Me.txt_parvane.Text = CStr(id)
        End If
    End Sub

    ''' <summary>
    ''' After a Yes to the confirmation, moves the status combo to index 4 and shows the status
    ''' label in red. No other field is changed.
    ''' </summary>
    Private Sub btn_ebtal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ebtal.Click
        If MsgBox("آیا واقعا قصد ابطال این پروانه را دارید؟", MsgBoxStyle.YesNo, "") = MsgBoxResult.Yes Then
            Me.cmb_vazyat.SelectedIndex = 4
            Me.lab_vazyat.Text = "باطل"
            Me.lab_vazyat.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Fills the frm_report default instance with parameters and account rows, then shows it. With
    ''' On Error Resume Next, a failing step is skipped and the report may still open with partial
    ''' data.
    ''' </summary>
    Private Sub btn_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_print.Click
        On Error Resume Next
        ' Only indexes 0 to 2 pick a report. Any other index leaves whatever embedded report was
        ' set on frm_report before.
        If cmb_rpt.SelectedIndex = 0 Then
            frm_report.ReportViewer1.LocalReport.ReportEmbeddedResource = "lorlavo.Report_hesab1.rdlc"
        End If
        If cmb_rpt.SelectedIndex = 1 Then
            frm_report.ReportViewer1.LocalReport.ReportEmbeddedResource = "lorlavo.Report_hesab2.rdlc"
        End If
        If cmb_rpt.SelectedIndex = 2 Then
            frm_report.ReportViewer1.LocalReport.ReportEmbeddedResource = "lorlavo.Report_hesab3.rdlc"
        End If

        Dim rais As String = ""
        Dim rais_nam As String = ""
        ' When chk_rais is off, both signature parameters are empty strings rather than missing,
        ' so SetParameters still gets all nine values.
        If chk_rais.Checked = True Then
            rais = etrais
            rais_nam = "رئیس اتحادیه"
        End If

        Dim onvan As String
        ' The title prefix depends on the sex column of the first row of dtable. Any value other
        ' than the one compared here gets the other title.
        If dtable.Rows(0).Item("sex").ToString = "خانم" Then
            onvan = "خانم "
        Else
            onvan = "آقای "
        End If

        ' These parameter names must match the parameters declared in each of the three .rdlc
        ' reports, because SetParameters looks them up by name.
        Dim ReportParameter1 As New Microsoft.Reporting.WinForms.ReportParameter("nam", "صورتحساب " & onvan & dtable.Rows(0).Item("nam").ToString & " " & dtable.Rows(0).Item("namkha").ToString)
        Dim ReportParameter2 As New Microsoft.Reporting.WinForms.ReportParameter("etnam", etsarbarg)
        Dim ReportParameter3 As New Microsoft.Reporting.WinForms.ReportParameter("advahed", dtable.Rows(0).Item("advahed").ToString & " پلاک " & dtable.Rows(0).Item("pevahed").ToString)
        Dim ReportParameter4 As New Microsoft.Reporting.WinForms.ReportParameter("jam", "مبلغ قابل پرداخت : " & txt_bedehi.Text)
        Dim ReportParameter5 As New Microsoft.Reporting.WinForms.ReportParameter("shomare", "شماره : " & CStr(id))
        Dim ReportParameter6 As New Microsoft.Reporting.WinForms.ReportParameter("tarikh", "تاریخ : " & shamsidate())
        Dim ReportParameter7 As New Microsoft.Reporting.WinForms.ReportParameter("etrais", rais)
        Dim ReportParameter8 As New Microsoft.Reporting.WinForms.ReportParameter("matn", txt_matnname.Text)
        Dim ReportParameter9 As New Microsoft.Reporting.WinForms.ReportParameter("rais2", rais_nam)
        'Set the report parameters for the report
        frm_report.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter() {ReportParameter1, ReportParameter2, ReportParameter3, ReportParameter4, ReportParameter5, ReportParameter6, ReportParameter7, ReportParameter8, ReportParameter9})
        'Clear all the datasources and rebind again
        frm_report.ReportViewer1.LocalReport.DataSources.Clear()
        ' The name Dataset_hesabaza must match the dataset name inside the report definition, or
        ' the report finds no rows for its table.
        Dim datasource_hesabaza As Microsoft.Reporting.WinForms.ReportDataSource
        datasource_hesabaza = New Microsoft.Reporting.WinForms.ReportDataSource("Dataset_hesabaza", dtable_hesab)
        frm_report.ReportViewer1.LocalReport.DataSources.Add(datasource_hesabaza)
        ' RefreshReport is called after the parameters and data source are set. The print-layout
        ' mode and page-width zoom are applied before the form is shown.
        frm_report.ReportViewer1.RefreshReport()
        frm_report.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        frm_report.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.PageWidth
        frm_report.Show(Me)
    End Sub

    ''' <summary>
    ''' Ticks or unticks all 22 checklist entries, 0 to 21, to match the checkbox, including 20 and
    ''' 21, which btn_sodor_Click does not require.
    ''' </summary>
    Private Sub chk_selectall_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_selectall.CheckedChanged
        If Me.chk_selectall.Checked = True Then
            Me.list_madarek.SetItemChecked(0, True)
            Me.list_madarek.SetItemChecked(1, True)
            Me.list_madarek.SetItemChecked(2, True)
            Me.list_madarek.SetItemChecked(3, True)
            Me.list_madarek.SetItemChecked(4, True)
            Me.list_madarek.SetItemChecked(5, True)
            Me.list_madarek.SetItemChecked(6, True)
            Me.list_madarek.SetItemChecked(7, True)
            Me.list_madarek.SetItemChecked(8, True)
            Me.list_madarek.SetItemChecked(9, True)
            Me.list_madarek.SetItemChecked(10, True)
            Me.list_madarek.SetItemChecked(11, True)
            Me.list_madarek.SetItemChecked(12, True)
            Me.list_madarek.SetItemChecked(13, True)
            Me.list_madarek.SetItemChecked(14, True)
            Me.list_madarek.SetItemChecked(15, True)
            Me.list_madarek.SetItemChecked(16, True)
            Me.list_madarek.SetItemChecked(17, True)
            Me.list_madarek.SetItemChecked(18, True)
            Me.list_madarek.SetItemChecked(19, True)
            Me.list_madarek.SetItemChecked(20, True)
            Me.list_madarek.SetItemChecked(21, True)
        Else
            Me.list_madarek.SetItemChecked(0, False)
            Me.list_madarek.SetItemChecked(1, False)
            Me.list_madarek.SetItemChecked(2, False)
            Me.list_madarek.SetItemChecked(3, False)
            Me.list_madarek.SetItemChecked(4, False)
            Me.list_madarek.SetItemChecked(5, False)
            Me.list_madarek.SetItemChecked(6, False)
            Me.list_madarek.SetItemChecked(7, False)
            Me.list_madarek.SetItemChecked(8, False)
            Me.list_madarek.SetItemChecked(9, False)
            Me.list_madarek.SetItemChecked(10, False)
            Me.list_madarek.SetItemChecked(11, False)
            Me.list_madarek.SetItemChecked(12, False)
            Me.list_madarek.SetItemChecked(13, False)
            Me.list_madarek.SetItemChecked(14, False)
            Me.list_madarek.SetItemChecked(15, False)
            Me.list_madarek.SetItemChecked(16, False)
            Me.list_madarek.SetItemChecked(17, False)
            Me.list_madarek.SetItemChecked(18, False)
            Me.list_madarek.SetItemChecked(19, False)
            Me.list_madarek.SetItemChecked(20, False)
            Me.list_madarek.SetItemChecked(21, False)
        End If
    End Sub

    ''' <summary>
    ''' The notification label is visible exactly when the note box has any text.
    ''' </summary>
    Private Sub txt_tozih_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_tozih.TextChanged
        If Me.txt_tozih.Text = "" Then
            Me.lab_notification.Visible = False
        Else
            Me.lab_notification.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' When the surname box loses focus, counts earlier ekhtar records with a similar first name
    ''' and surname and warns if any exist. Nothing is queried when both boxes are empty.
    ''' </summary>
    Private Sub txt_namkha_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_namkha.LostFocus
        Dim search1 As String = ""
        Dim search2 As String = ""
        If Len(Me.txt_nam.Text) + Len(Me.txt_namkha.Text) = 0 Then
            Exit Sub
        End If
        If Me.txt_nam.Text <> "" Then
            ' Each non-empty name adds one clause with two placeholders, one for the typed
            ' spelling and one for the normalised spelling. Either one or both clauses can be
            ' present.
            search1 = "and (nam like ? or nam like ?)"
        End If
        If Me.txt_namkha.Text <> "" Then
            search2 = "and (namkha like ? or namkha like ?)"
        End If
        Try

            Dim newcon As New OleDbConnection(oleconstring)
            ' (id LIKE '%%') is the base condition, so each optional clause can start with "and"
            ' whichever combination is present.
            Dim newdat As New OleDbDataAdapter("SELECT * FROM ekhtar WHERE (id LIKE '%%')" & search1 & search2 & " order by id DESC", newcon)
            If Me.txt_nam.Text <> "" Then
                ' Only the first three characters are matched, so the check is loose on purpose.
                ' For example, "Mohammad" is searched as "%Moh%". Parameters are added in the same
                ' order as the placeholders, which OleDb requires.
                newdat.SelectCommand.Parameters.AddWithValue("@nam1", "%" & Strings.Left(Me.txt_nam.Text, 3) & "%")
                newdat.SelectCommand.Parameters.AddWithValue("@nam2", "%" & Strings.Left(Me.txt_nam.Text, 3).ToString.Replace("ی", "ي").Replace("ک", "ك") & "%")
            End If
            If Me.txt_namkha.Text <> "" Then
                newdat.SelectCommand.Parameters.AddWithValue("@namkha1", "%" & Strings.Left(Me.txt_namkha.Text, 3) & "%")
                newdat.SelectCommand.Parameters.AddWithValue("@namkha2", "%" & Strings.Left(Me.txt_namkha.Text, 3).ToString.Replace("ی", "ي").Replace("ک", "ك") & "%")
            End If
            Dim newtable As New DataTable
            newtable.Clear()
            newtable.Reset()
            newdat.Fill(newtable)
            newcon.Dispose()
            newdat.Dispose()

            ' The warning reports how many matching rows were found. Query failures are swallowed
            ' by the empty Catch, so the user sees nothing.
            If newtable.Rows.Count > 0 Then
                MessageBox.Show("توجه...!    " & newtable.Rows.Count.ToString & " سابقه متفرقه مشابه با این نام قبلا ثبت شده است", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Looks up earlier ekhtar records containing the mobile number once at least 11 characters are
    ''' entered. Shorter input is ignored, and any errors are swallowed.
    ''' </summary>
    Private Sub txt_mobil_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_mobil.LostFocus
        Try
            If Len(Me.txt_mobil.Text) < 11 Then
                Exit Sub
            End If

            Dim newcon As New OleDbConnection(oleconstring)
            Dim newdat As New OleDbDataAdapter("SELECT * FROM ekhtar WHERE (mobile LIKE ?) order by id DESC", newcon)
            newdat.SelectCommand.Parameters.AddWithValue("@mobile", "%" & Me.txt_mobil.Text & "%")
            Dim newtable As New DataTable
            newtable.Clear()
            newtable.Reset()
            newdat.Fill(newtable)
            newcon.Dispose()
            newdat.Dispose()

            If newtable.Rows.Count > 0 Then
                MessageBox.Show("توجه...!    " & newtable.Rows.Count.ToString & " سابقه متفرقه با این تلفن همراه قبلا ثبت شده است", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the image named after the record id in the pics folder with the program associated to
    ''' .jpg files. A missing file or failed launch is ignored silently.
    ''' </summary>
    Private Sub PictureBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.DoubleClick
        Try
            System.Diagnostics.Process.Start(datapath & "\pics\" & CStr(id) & ".jpg")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the attachment named in the first column of the selected row from the madarek folder.
    ''' Unlike the picture handler, a failure is shown to the user in a message.
    ''' </summary>
    Private Sub list_peyvast_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles list_peyvast.MouseDoubleClick
        Try
            Dim filename As String = Me.list_peyvast.SelectedItems(0).SubItems(0).Text
            System.Diagnostics.Process.Start(datapath & "\madarek\" & filename)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected attachment from disk. With no selection it does nothing.
    ''' </summary>
    Private Sub btn_del_madarek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_del_madarek.Click
        Try
            If Me.list_peyvast.SelectedItems.Count < 1 Then
                Exit Sub
            End If

            ' loadmadarek is reached only after a successful delete, because an exception jumps
            ' straight to the Catch and shows the error instead.
            My.Computer.FileSystem.DeleteFile(datapath & "\madarek\" & Me.list_peyvast.SelectedItems(0).SubItems(0).Text)
            Call loadmadarek()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub
End Class
