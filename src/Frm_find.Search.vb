' Builds a query against table1 from the search form's filter controls, runs it on
' BackgroundWorker1 through an OLE DB connection into the shared dtable, then lists the rows in
' ListView1. When exl is set, it also copies dtable into a new Excel workbook. serch writes the
' fields cmdstr, cmdstr_sharik, cmdstr_mobasher, cmdxls and sharikmobasher before starting the
' worker, and DoWork reads them on the worker thread. RunWorkerCompleted reads dtable only after
' DoWork has returned, then re-enables the controls that serch disabled. The order is fixed:
' serch, then DoWork, then RunWorkerCompleted, then loadexcel when exl is True.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Globalization
Imports System.Threading
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices


Partial Public Class Frm_find
    Inherits System.Windows.Forms.Form

    Public Sub serch()
        ' With On Error Resume Next, a runtime error in any statement below is skipped and
        ' execution continues, so the worker still starts with whatever query text was built.
        On Error Resume Next


        ' The button is disabled while a search is running and re-enabled in RunWorkerCompleted,
        ' so this stops a second RunWorkerAsync call while the worker is busy.
        If btn_serch.Enabled = False Then
            Exit Sub
        End If


        Me.Cursor = Cursors.AppStarting
        btn_serch.Enabled = False
        GroupBox1.Enabled = False
        TabControl1.Enabled = False
        ListView1.Enabled = False
        ListView1.Items.Clear()


        Dim s_id As String = ""
        Dim s_mark As String = ""
        Dim s_bedehi As String
        Dim S_sex As String = ""
        Dim S_nam As String = ""
        Dim S_namkha As String = ""
        Dim S_namped As String = ""
        Dim S_codemeli As String = ""
        Dim S_tahsil As String = ""
        Dim S_daray As String = ""
        Dim s_amaken As String = ""
        Dim s_azmon As String = ""
        Dim s_behdasht As String = ""
        Dim S_advahed As String = ""
        Dim S_tahol As String = ""
        Dim S_namvahed As String = ""
        Dim S_telvahed As String = ""
        Dim S_pevahed As String = ""
        Dim S_melk As String = ""
        Dim S_noepar As String = ""
        Dim s_codeposti As String = ""
        Dim S_daraje As String = ""
        Dim S_tatil As String = ""
        Dim S_etebar As String = ""
        Dim S_vazyat As String = ""
        Dim s_codeshogl As String = ""
        Dim S_shenase As String = ""
        Dim S_sokht As String = ""
        Dim s_bimeh As String = ""
        Dim s_tarikh As String = ""
        Dim s_barcode As String = ""
        Dim s_shahdar As String = ""

        ' Every fragment starts empty, so a filter left blank adds nothing when the fragments are
        ' joined into the WHERE clause.
        s_mark = ""
        s_bedehi = ""
        S_sex = ""
        S_nam = ""
        S_namkha = ""
        S_namped = ""
        S_codemeli = ""
        S_tahsil = ""
        S_daray = ""
        s_amaken = ""
        s_azmon = ""
        s_behdasht = ""
        S_advahed = ""
        S_tahol = ""
        S_namvahed = ""
        S_telvahed = ""
        S_pevahed = ""
        S_melk = ""
        S_noepar = ""
        s_codeposti = ""
        S_daraje = ""
        S_tatil = ""
        S_etebar = ""
        S_vazyat = ""
        s_codeshogl = ""
        S_shenase = ""
        S_sokht = ""
        s_bimeh = ""
        s_tarikh = ""
        s_barcode = ""
        s_shahdar = ""
        ' sharikmobasher decides whether DoWork also pulls matching rows from the sharik and
        ' mobasher tables. The national code and the two name filters set it True, and every
        ' filter checked after them sets it False. It therefore stays True only when at least one
        ' of those three filters is filled and no later flag-setting filter is.
        sharikmobasher = False



        ' s_id always opens the WHERE clause so that each following fragment can start with "and".
        ' With an empty box, LIKE '%' matches every non-null id.
        If txt_id.Text = "" Then
            s_id = "(id LIKE '%')"
        Else
            ' For example, "12, 7,abc" becomes "(id IN (12,7,'abc'))": numeric entries go in bare
            ' and any other entry is quoted.
            s_id = "(id IN (" & idList(txt_id.Text) & "))"
        End If


        If txt_codemeli.Text <> "" Then
            S_codemeli = "and codemeli like '" & sqlText(txt_codemeli.Text) & "'"
            sharikmobasher = True
        End If


        If txt_nam.Text <> "" Then
            ' The second alternative swaps the Persian yeh and keheh for the Arabic yeh and kaf,
            ' so names stored with either spelling match. The surrounding % signs make this a
            ' contains match.
            S_nam = "and (nam like '%" & sqlText(txt_nam.Text) & "%' or nam like '%" & sqlText(txt_nam.Text.Replace("ی", "ي").Replace("ک", "ك")) & "%')"
            sharikmobasher = True
        End If
        If txt_namkha.Text <> "" Then
            S_namkha = "and (namkha like '%" & sqlText(txt_namkha.Text) & "%' or namkha like '%" & sqlText(txt_namkha.Text.Replace("ی", "ي").Replace("ک", "ك")) & "%')"
            sharikmobasher = True
        End If

        ' From here on, each filter that is filled clears sharikmobasher, because the sharik and
        ' mobasher queries cannot apply it.
        If cmb_sex.Text <> "" Then
            S_sex = "and sex = '" & sqlText(cmb_sex.Text) & "'"
            sharikmobasher = False
        End If

        If cmb_tahsil.Text <> "" Then
            ' The first alternative is a whole-value match. The second is a contains match with
            ' only the yeh replaced.
            S_tahsil = "and (tahsil like '" & sqlText(cmb_tahsil.Text) & "' or tahsil like '%" & sqlText(cmb_tahsil.Text.Replace("ی", "ي")) & "%')"
            sharikmobasher = False
        End If


        If cmb_tahol.Text <> "" Then
            S_tahol = "and tahol like '" & sqlText(cmb_tahol.Text) & "'"
            sharikmobasher = False
        End If


        If cmb_noebimeh.Text <> "" Then
            s_bimeh = "and bimeh like '" & sqlText(cmb_noebimeh.Text) & "'"
            sharikmobasher = False
        End If


        ' These two-state combos compare the column with the text 'True' or 'False'. Any other
        ' combo text leaves the fragment empty.
        If cmb_daray.Text = "کامل" Then
            S_daray = "and daray like 'True'"
            sharikmobasher = False
        End If
        If cmb_daray.Text = "ناقص" Then
            S_daray = "and daray like 'False'"
            sharikmobasher = False
        End If
        If cmb_amaken.Text = "کامل" Then
            s_amaken = "and amaken like 'True'"
            sharikmobasher = False
        End If
        If cmb_amaken.Text = "ناقص" Then
            s_amaken = "and amaken like 'False'"
            sharikmobasher = False
        End If
        If cmb_azmon.Text = "کامل" Then
            s_azmon = "and azmon like 'True'"
            sharikmobasher = False
        End If
        If cmb_azmon.Text = "ناقص" Then
            s_azmon = "and azmon like 'False'"
            sharikmobasher = False
        End If

        If cmb_behdasht.Text = "کامل" Then
            s_behdasht = "and behdasht like 'True'"
            sharikmobasher = False
        End If
        If cmb_behdasht.Text = "ناقص" Then
            s_behdasht = "and behdasht like 'False'"
            sharikmobasher = False
        End If

        If cmb_ahkam.Text = "کامل" Then
            s_shahdar = "and shahdar like 'True'"
            sharikmobasher = False
        End If
        If cmb_ahkam.Text = "ناقص" Then
            s_shahdar = "and shahdar like 'False'"
            sharikmobasher = False
        End If

        If txt_telvahed.Text <> "" Then
            ' A number starting with "09" is matched exactly against the mobil column. Any other
            ' number matches telvahed values that end with it, so "1234" matches any telvahed
            ' ending in 1234.
            If Mid(txt_telvahed.Text, 1, 2) <> "09" Then
                S_telvahed = "and telvahed like '%" & sqlText(txt_telvahed.Text) & "'"
            End If
            If Mid(txt_telvahed.Text, 1, 2) = "09" Then
                S_telvahed = "and mobil like '" & sqlText(txt_telvahed.Text) & "'"
            End If
            sharikmobasher = False
        End If



        If lab_isic.Text <> "" Then
            s_codeshogl = "and codeshogl like '" & sqlText(lab_isic.Text) & "'"
            sharikmobasher = False
        End If

        If cmb_melk.Text <> "" Then
            S_melk = "and melk like '" & sqlText(cmb_melk.Text) & "'"
            sharikmobasher = False
        End If

        If txt_namvahed.Text <> "" Then
            S_namvahed = "and (namvahed like '%" & sqlText(txt_namvahed.Text) & "%' or namvahed like '%" & sqlText(txt_namvahed.Text.Replace("ی", "ي").Replace("ک", "ك")) & "%')"
            sharikmobasher = False
        End If

        If txt_advahed.Text <> "" Then
            S_advahed = "and (advahed like '%" & sqlText(txt_advahed.Text) & "%' or advahed like '%" & sqlText(txt_advahed.Text.Replace("ی", "ي").Replace("ک", "ك")) & "%')"
            sharikmobasher = False
        End If

        ' InStr returns 2 to 11 only when the first character is a digit; an empty box or a
        ' leading "$" returns 1. A leading digit replaces the address filter built just above with
        ' an exact match on codeposti, so "123" gives "and codeposti like '123'".
        If InStr("$0123456789", Microsoft.VisualBasic.Left(txt_advahed.Text, 1)) > 1 Then
            S_advahed = "and codeposti like '" & sqlText(txt_advahed.Text) & "'"
            sharikmobasher = False
        End If


        If cmb_noepar.Text <> "" Then
            S_noepar = "and (noepar like '" & sqlText(cmb_noepar.Text) & "' or noepar like '" & sqlText(cmb_noepar.Text.Replace("ی", "ي")) & "')"
            sharikmobasher = False
        End If

        If cmb_daraje.Text <> "" Then
            S_daraje = "and daraje like '" & sqlText(cmb_daraje.Text) & "'"
            sharikmobasher = False
        End If

        If cmb_etebar.Text <> "" Then
            S_etebar = "and etebar like '" & sqlText(cmb_etebar.Text) & "'"
            sharikmobasher = False
        End If


        If cmb_tatil.Text <> "" Then
            S_tatil = "and tatil like '" & sqlText(cmb_tatil.Text) & "'"
            sharikmobasher = False
        End If


        If cmb_vazyat.Text <> "" Then
            S_vazyat = "and (vazyat like '" & sqlText(cmb_vazyat.Text) & "' or vazyat like '" & sqlText(cmb_vazyat.Text.Replace("ی", "ي")) & "')"
            sharikmobasher = False
        End If

        ' Index 6 replaces the status filter with a clause that excludes two status values.
        If cmb_vazyat.SelectedIndex = 6 Then
            S_vazyat = "and vazyat not like 'باطل' and vazyat not like 'حذف'"
            sharikmobasher = False

        End If
        ' Unless that status is explicitly chosen, rows with it are always excluded. The exclusion
        ' is placed in front of any status filter already built, and it is repeated when index 6
        ' was chosen.
        If cmb_vazyat.Text <> "حذف" Then
            S_vazyat = "and vazyat not like 'حذف'" & S_vazyat
        End If


        If txt_shenase.Text <> "" Then
            s_barcode = "and barcode like '" & sqlText(txt_shenase.Text) & "'"
            sharikmobasher = False
        End If

        If txt_shenasemahal.Text <> "" Then
            ' The trailing % makes this a prefix match on shenase.
            S_shenase = "and shenase like '" & sqlText(txt_shenasemahal.Text) & "%'"
            sharikmobasher = False
        End If


        ' Val reads only the leading number, so "1500abc" gives 1500. Invariant formatting keeps
        ' "." as the decimal separator in the SQL literal. Index 0 gives "greater than", index 1
        ' gives "less than", and any other index adds no debt filter.
        If txt_bedehi.Text <> "" Then
            If cmb_bedehi.SelectedIndex = 0 Then
                s_bedehi = "and bedehkar > " & Val(txt_bedehi.Text).ToString(CultureInfo.InvariantCulture) & ""
            End If

            If cmb_bedehi.SelectedIndex = 1 Then
                s_bedehi = "and bedehkar < " & Val(txt_bedehi.Text).ToString(CultureInfo.InvariantCulture) & ""
            End If
            sharikmobasher = False
        End If

        ' "    /  /" is the empty date mask. txt_tarikh2 is the lower bound and txt_tarikh1 the
        ' upper, compared as text on the column chosen by the radio buttons.
        If txt_tarikh1.Text <> "    /  /" Then

            If rbtn_sodor.Checked = True Then
                s_tarikh = " and sodor Between '" & sqlText(txt_tarikh2.Text) & "' AND '" & sqlText(txt_tarikh1.Text) & "'"
            End If

            If rbtn_engeza.Checked = True Then
                s_tarikh = " and engeza Between '" & sqlText(txt_tarikh2.Text) & "' AND '" & sqlText(txt_tarikh1.Text) & "'"
            End If

            If rbtn_egdam.Checked = True Then
                s_tarikh = " and egdam Between '" & sqlText(txt_tarikh2.Text) & "' AND '" & sqlText(txt_tarikh1.Text) & "'"
            End If
            sharikmobasher = False
        End If

        If cmb_free.Text <> "" Then
            s_sokht = " and sokht like '" & sqlText(cmb_free.Text) & "'"
            sharikmobasher = False
        End If


        ' If cmb_order is outside indexes 0 to 5, s_order stays Nothing, which VB's & joins as an
        ' empty string, so no ORDER BY is added.
        Dim s_order As String
        If cmb_order.SelectedIndex = 0 Then
            s_order = " order by id DESC"
        End If


        If cmb_order.SelectedIndex = 1 Then
            s_order = " order by namkha ASC"
        End If

        If cmb_order.SelectedIndex = 2 Then
            s_order = " order by advahed ASC"
        End If

        If cmb_order.SelectedIndex = 3 Then
            s_order = " order by pevahed + 0 ASC"
        End If
        If cmb_order.SelectedIndex = 4 Then
            s_order = " order by sodor ASC"
        End If
        If cmb_order.SelectedIndex = 5 Then
            s_order = " order by engeza ASC"
        End If
        ' Index 9 of the search-type combo limits results to rows marked with "*". It does not
        ' change sharikmobasher.
        If cmb_noeserch.SelectedIndex = 9 Then
            s_mark = "and mark like '*'"
        End If

        If exl = False Then


            ' cmdstr_sharik and cmdstr_mobasher reuse only the id prefix and the three filters
            ' that can leave sharikmobasher True. They select just five columns, so rows they add
            ' to dtable are empty in every other column.
            cmdstr = "SELECT id,mark,semat,nam,namkha,namped,codemeli,raste,advahed,namvahed,pevahed,telvahed,telmanzel,mobil,codeshogl,barcode,egdam,sodor,engeza,bedehkar,shahdar,daray,amaken,azmon,behdasht FROM table1 WHERE " & s_id & s_mark & S_sex & S_codemeli & S_nam & S_namkha & S_tahsil & S_tahol & s_bimeh & S_telvahed & S_melk & S_namvahed & S_advahed & s_codeshogl & S_noepar & S_daraje & S_vazyat & s_barcode & S_shenase & S_etebar & S_tatil & S_pevahed & s_bedehi & s_tarikh & s_codeposti & S_sokht & s_shahdar & S_daray & s_amaken & s_azmon & s_behdasht & s_order
            cmdstr_sharik = "SELECT id,semat,nam,namkha,namped FROM sharik WHERE (id LIKE '" & sqlText(txt_id.Text) & "%')" & S_codemeli & S_nam & S_namkha & s_order
            cmdstr_mobasher = "SELECT id,semat,nam,namkha,namped FROM mobasher WHERE (id LIKE '" & sqlText(txt_id.Text) & "%')" & S_codemeli & S_nam & S_namkha & s_order

            ' cmdxls targets the [main$] worksheet and adds the etcode condition; it is built here
            ' but not run anywhere in this class.
            cmdxls = "SELECT id,semat,id3,etcode,semat,nam,namkha,namped,advahed,pevahed FROM [main$] WHERE (id LIKE '" & sqlText(txt_id.Text) & "%') and etcode like '" & etcode & "'" & S_sex & S_codemeli & S_nam & S_namkha & S_tahsil & S_tahol & s_bimeh & S_telvahed & S_melk & S_namvahed & S_advahed & S_noepar & S_daraje & S_vazyat & s_barcode & S_shenase & S_etebar & S_pevahed & s_bedehi & s_tarikh & s_codeposti & s_order


        End If


        ' Export mode selects the full column list for loadexcel and forces sharikmobasher off, so
        ' no partner rows are mixed into the export.
        If exl = True Then
            sharikmobasher = False
            cmdstr = "SELECT id,semat,mark,sex,nam,namkha,namped,codemeli,shenas,se1,se2,se3,tavalod,sadere,raste,codeshogl,advahed,pevahed,sabti,namvahed,telvahed,mobil,codeposti,melk,metr,bakhsh,shahrdari,admanzel,pemanzel,telmanzel,khedmat,tahsil,tahol,ttahol,etrais,parvane,serial,pargabl,etebar,tatil,daraje,noepar,vazyat,shenase,barcode,egdam,sodor,engeza,gno,gserial,gsadere,gdate,khodro,pekhodro,motor,shasi,model,tip,vin,sokht,zarfiat,datebime,datefani,nosokht,noepelak,shakhs,behdasht1,bimeh,codebime,maskan,bedehkar,tozih,anbar,sard,shagelmard,shagelzan,sharik,mobasher,pos,sandog,tarazo,aks,photoejare,photokhedmat,photoshenas,photomelli,shahdar,daray,azmon,angosht,amaken,par,gabztel,ozvyat,[20],tambar,bazargani,maj,bazras,tahsil1,behdasht,emza,tahvil FROM table1 WHERE " & s_id & s_mark & S_sex & S_codemeli & S_nam & S_namkha & S_tahsil & S_tahol & s_bimeh & S_telvahed & S_melk & S_namvahed & S_advahed & s_codeshogl & S_noepar & S_daraje & S_vazyat & s_barcode & S_shenase & S_etebar & S_tatil & S_pevahed & s_bedehi & s_tarikh & s_codeposti & S_sokht & s_shahdar & S_daray & s_amaken & s_azmon & s_behdasht & s_order
            cmdxls = "SELECT id,id2,id3,uid,etcode,semat,sex,nam,namkha,namped,codemeli,shenas,se1,se2,se3,tavalod,sadere,raste,codeshogl,advahed,pevahed,sabti,namvahed,telvahed,mobil,codeposti,melk,metr,bakhsh,shahrdari,admanzel,pemanzel,telmanzel,tahsil,tahol,ttahol,etrais,parvane,serial,pargabl,etebar,daraje,noepar,vazyat,shenase,egdam,sodor,engeza,ebtal,gno,gserial,gsadere,gdate,khodro,pekhodro,motor,shasi,vin,cartesokht,shakhs,behdasht1,noebimeh,maskan,bedehkar,tozih,anbar,sard,shagelmard,shagelzan,shagelin,sharik,mobasher,pos,sandog,tarazo,aks,photoejare,photokhedmat,photoshenas,photomelli,shahdar,daray,azmon,angosht,amaken,par,gabztel,ozvyat,bist,tambar,bazargani,maj,bazras,tahsil1,behdasht,emza,tahvil,updates FROM [main$] WHERE (id LIKE '%" & sqlText(txt_id.Text) & "%') and etcode like '" & etcode & "'" & S_sex & S_codemeli & S_nam & S_namkha & S_tahsil & S_tahol & s_bimeh & S_telvahed & S_melk & S_namvahed & S_advahed & S_noepar & S_daraje & S_etebar & S_pevahed & s_bedehi & s_order
        End If

        ' RunWorkerAsync returns at once; DoWork then runs on a thread-pool thread while the
        ' controls stay disabled.
        BackgroundWorker1.WorkerReportsProgress = True
        BackgroundWorker1.RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' Runs cmdstr into the shared dtable and, when sharikmobasher is set, appends the sharik and
    ''' mobasher results to the same table.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Try
            Dim conn As New OleDbConnection(oleconstring) 'Connection Property 
            Dim com As New OleDbCommand(cmdstr, conn)
            Dim da As New OleDbDataAdapter(com)
            ' Clearing first stops rows from the previous search from mixing with the new ones,
            ' since Fill adds to the table's existing rows.
            dtable.Clear()
            da.Fill(dtable)
            ' The count is taken before the partner queries run, so it shows only the main table's
            ' matches.
            Me.lab_cunt.Text = dtable.Rows.Count
            If sharikmobasher = True Then

                com.CommandText = cmdstr_sharik
                da.Fill(dtable)

                com.CommandText = cmdstr_mobasher
                da.Fill(dtable)

            End If

            da.Dispose()
            com.Dispose()
            conn.Dispose()
        Catch ex As Exception
            ' On failure the message box is shown and dtable keeps whatever rows were filled.
            ' RunWorkerCompleted still runs and lists those rows.
            MsgBox("استخراج اطلاعات با خطای پایگاه داده مواجه شد" & vbCrLf & "لطفا آدرس پایگاه داده را از قسمت تنظیمات بررسی نمایید" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "!...خطا")
        End Try

    End Sub

    Private Sub BackgroundWorker1_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged

    End Sub
    ''' <summary>
    ''' Runs after DoWork finishes: it restores the controls and builds one ListView row per dtable
    ''' row.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

        Me.Cursor = Cursors.Default
        btn_serch.Enabled = True
        GroupBox1.Enabled = True
        TabControl1.Enabled = True
        ListView1.Enabled = True
        Try

            ' Index 0 is left empty; the semat value 1 to 4 picks the label. A semat outside 0 to
            ' 4 raises an exception that the Catch below reports, ending the listing at that row.
            Dim etegar(4) As String
            etegar(1) = "اصلی"
            etegar(2) = "شریک"
            etegar(3) = "مباشر"
            etegar(4) = "راننده"

            For i As Integer = 0 To dtable.Rows.Count - 1

                Dim lvc As New ListViewItem

                ' Joining with "" turns a DBNull field into an empty string instead of raising an
                ' error.
                lvc.Text = dtable.Rows(i).Item("id") & ""


                lvc.SubItems.Add(dtable.Rows(i).Item("mark") & "")
                lvc.SubItems.Add(dtable.Rows(i).Item("id") & "")
                ' Partner rows have no advahed, so their role comes from semat. Rows with an
                ' address are always shown with the first label.
                If dtable.Rows(i).Item("advahed").ToString = "" Then
                    lvc.SubItems.Add(etegar(Val(dtable.Rows(i).Item("semat").ToString)) & "")
                Else
                    lvc.SubItems.Add(etegar(1) & "")
                End If

                lvc.SubItems.Add(dtable.Rows(i).Item("nam") & " " & dtable.Rows(i).Item("namkha") & "")
                lvc.SubItems.Add(dtable.Rows(i).Item("namped") & "")

                lvc.SubItems.Add(dtable.Rows(i).Item("raste") & "")

                If dtable.Rows(i).Item("advahed").ToString <> "" Then
                    lvc.SubItems.Add(dtable.Rows(i).Item("advahed") & " " & "پلاک " & dtable.Rows(i).Item("pevahed"))
                Else
                    lvc.SubItems.Add("")
                End If

                ListView1.Items.Add(lvc)


                ' Val of cmb_Count caps the number of rows listed; "50" stops after the 50th item.
                ' A zero or non-numeric value never matches, so every row is listed. dtable still
                ' holds all rows, so loadexcel exports more than the cap.
                If (i + 1) = Val(cmb_Count.Text) Then
                    Exit For
                End If
            Next


            ' Clearing exl here means an empty export search does not leave the next search in
            ' export mode.
            If ListView1.Items.Count = 0 Then
                exl = False
                Exit Sub
            End If
            ListView1.Items(0).Selected = True
            ListView1.Focus()

            If exl = True Then
                loadexcel()
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")

        End Try
    End Sub
    ''' <summary>
    ''' Copies dtable, header row first, into a new visible Excel workbook. The thread culture is
    ''' set to en-US during the automation and restored at the end.
    ''' </summary>
    Public Sub loadexcel()
        If dtable.Rows.Count = 0 Then
            Exit Sub
        End If
        Dim Oldculture As System.Globalization.CultureInfo = _
        System.Threading.Thread.CurrentThread.CurrentCulture
        System.Threading.Thread.CurrentThread.CurrentCulture = _
            New System.Globalization.CultureInfo("en-US")
        Dim exApl As New Excel.Application
        'Create new Workbook
        Dim exWb As Excel.Workbook = exApl.Workbooks.Add
        Dim exWs = exWb.Worksheets.Item(1)
        Dim TableArray(,) As String
        ' ReDim bounds are upper indexes, so the array has one more row than dtable; row 0 holds
        ' the column names and row i+1 holds data row i.
        ReDim TableArray(dtable.Rows.Count, dtable.Columns.Count)
        For i As Integer = 0 To dtable.Columns.Count - 1
            TableArray(0, i) = dtable.Columns(i).ColumnName
        Next
        For i As Integer = 0 To dtable.Rows.Count - 1
            For j As Integer = 0 To dtable.Columns.Count - 1
                TableArray(i + 1, j) = dtable.Rows(i).Item(j).ToString
            Next
        Next
        ' Assigning the 2-D array to a range writes all cells in one call. The range always spans
        ' columns A to CY, the first 103 columns, and the rows from 1 to Rows.Count + 1.
        exWs.Range("a1:cy" & dtable.Rows.Count + 1) = TableArray
        exl = False
        exApl.Visible = True
        exApl.DisplayAlerts = False

        ' Dropping the references and forcing a collection lets the runtime release its COM
        ' wrappers while Excel stays open for the user.
        exWs = Nothing
        exWb = Nothing
        exApl = Nothing
        GC.Collect()


        Thread.CurrentThread.CurrentCulture = Oldculture


    End Sub

    ''' <summary>
    ''' Each time the form becomes active, the cursor returns to the family-name box.
    ''' </summary>
    Private Sub frm_find_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txt_namkha.Focus()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Writes through the Jet provider to myexcel.xls, resolved against the current directory.
        ' HDR=YES makes the first sheet row the column names F1 and F2.
        Dim exlconn As New System.Data.OleDb.OleDbConnection()
        Dim exlcmd As New System.Data.OleDb.OleDbCommand()
        exlconn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=myexcel.xls;Extended Properties=""Excel 8.0;HDR=YES;"""

        exlcmd.Connection = exlconn
        ' Appends one row to the lis worksheet, which must already have F1 and F2 headers.
        exlcmd.CommandText = "Insert INTO [lis$] (F1, F2) Values ('1','A')" 'Insert data

        exlconn.Open()
        exlcmd.ExecuteNonQuery()

        exlconn.Close()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim exlconn As New System.Data.OleDb.OleDbConnection()
        Dim exlcmd As New System.Data.OleDb.OleDbCommand()
        exlconn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=myexcel.xls;Extended Properties=""Excel 8.0;HDR=YES;"""

        exlcmd.Connection = exlconn
        ' Creates a worksheet named MySheet with two text columns; running it again on the same
        ' file fails once the sheet exists.
        exlcmd.CommandText = "Create Table MySheet (F1 char(255), F2 char(255))" 'New Table

        exlconn.Open()
        exlcmd.ExecuteNonQuery()

        exlconn.Close()


    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value stays inside a quoted SQL literal; "O'Neil" becomes
    ''' "O''Neil". A Nothing value returns an empty string.
    ''' </summary>
    Private Shared Function sqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Splits on commas and trims each entry. Entries that parse as a whole number are kept bare;
    ''' any other entry, including an empty one, becomes a quoted, quote-escaped literal, and the
    ''' entries are joined back with commas.
    ''' </summary>
    Private Shared Function idList(ByVal value As String) As String
        Dim parts As String() = value.Split(","c)
        Dim n As Long
        For k As Integer = 0 To parts.Length - 1
            Dim p As String = parts(k).Trim()
            If Long.TryParse(p, NumberStyles.Integer, CultureInfo.InvariantCulture, n) Then
                parts(k) = p
            Else
                parts(k) = "'" & sqlText(p) & "'"
            End If
        Next
        Return String.Join(",", parts)
    End Function
End Class
