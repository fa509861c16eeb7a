' Loads one record, chosen by the form-level id, into this form's controls. It also filters
' keystrokes in the numeric and date boxes, stores a photo for the record, and posts account
' entries. open starts BackgroundWorker1, whose DoWork fills the shared dtable from table1 off the
' UI thread. RunWorkerCompleted then copies row 0 into the controls, sets the status label, shows
' the photo, drops some tabs for certain semat values and calls loadhesab and the other loaders.
' btn_ins_Click inserts or updates an entry in hesabaza, recomputes the balance, writes it back to
' table1 and refreshes the list through loadhesab, with ghesabid choosing between insert and
' update.
Imports System.Data.OleDb
Partial Public Class frm_new
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Setting Handled to True swallows the character before the text box shows it, so only the
    ''' accepted keys ever reach txt_sodor.
    ''' </summary>
    Private Sub txt_sodor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' The period and Chr(Keys.Back), backspace, are accepted alongside the characters in keydate.
        If InStr(keydate, e.KeyChar) > 0 Or e.KeyChar = Chr(Keys.Enter) Or e.KeyChar = "."c Or e.KeyChar = Chr(Keys.Back) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same rule as txt_sodor_KeyPress: characters in keydate, Enter, a period and backspace pass
    ''' and everything else is swallowed.
    ''' </summary>
    Private Sub txt_engeza_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If InStr(keydate, e.KeyChar) > 0 Or e.KeyChar = Chr(Keys.Enter) Or e.KeyChar = "."c Or e.KeyChar = Chr(Keys.Back) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Selecting all text on focus lets the first keystroke replace the whole value.
    ''' </summary>
    Private Sub txt_serial_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_serial.GotFocus
        txt_serial.SelectAll()
    End Sub

    ''' <summary>
    ''' Checks against keynum rather than keydate, and lets Enter, a period and backspace through as
    ''' well. txt_shenase, txt_bedehkar, txt_tavalod and txt_bestankar below use this same rule.
    ''' </summary>
    Private Sub txt_serial_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_serial.KeyPress
        If InStr(keynum, e.KeyChar) > 0 Or e.KeyChar = Chr(Keys.Enter) Or e.KeyChar = "."c Or e.KeyChar = Chr(Keys.Back) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub cmd_Preview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_Preview.Click
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    ''' <summary>
    ''' Stores a picked picture as id.jpg in the pics folder under datapath, then shows it in
    ''' PictureBox1.
    ''' </summary>
    Private Sub btn_uploadpic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_uploadpic.Click
        Try
            ' With no record loaded there is no file name to save under, so the click does
            ' nothing.
            If id = Nothing Then
                Exit Sub
            End If
            ' The folder must exist before ResizePhoto can write into it. CreateDirectory is
            ' reached only when the folder is missing.
            If IO.Directory.Exists(datapath & "\pics") = False Then
                IO.Directory.CreateDirectory(datapath & "\pics")
            End If
            If (OpenFileDialog1.ShowDialog() = DialogResult.OK) Then
                ' The next lines reopen the path passed here as the second argument, so the
                ' picture shown is whatever was written there. A missing file raises an error that
                ' the Catch reports.
                ResizePhoto(OpenFileDialog1.FileName, datapath & "\pics\" & id & ".jpg", 100, 50)
                Dim fs As System.IO.FileStream
                fs = New System.IO.FileStream(datapath & "\pics\" & id & ".jpg", System.IO.FileMode.Open)
                ' Image.FromStream needs its stream kept open for the image's life. Copying into a
                ' new Bitmap lets fs be closed at once, which also releases the file so a later
                ' upload or scan can replace it.
                PictureBox1.Image = New Bitmap(System.Drawing.Image.FromStream(fs))
                fs.Close()
            End If
        Catch ex As Exception
            ' Any failure, whether from the dialog, the resize or the file read, is reported here
            ' and the method ends.
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as btn_uploadpic_Click, but scan supplies the image instead of a file dialog. The
    ''' file is then reopened without any dialog check, so if scan leaves no file the open fails
    ''' into the Catch.
    ''' </summary>
    Private Sub btn_scanpic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_scanpic.Click
        Try
            If id = Nothing Then
                Exit Sub
            End If
            If IO.Directory.Exists(datapath & "\pics") = False Then
                IO.Directory.CreateDirectory(datapath & "\pics")
            End If
            scan(datapath & "\pics\" & id & ".jpg", 100, 50)
            Dim fs As System.IO.FileStream
            fs = New System.IO.FileStream(datapath & "\pics\" & id & ".jpg", System.IO.FileMode.Open)
            PictureBox1.Image = New Bitmap(System.Drawing.Image.FromStream(fs))
            fs.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    Private Sub txt_shenase_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_shenase.GotFocus
        txt_shenase.SelectAll()
    End Sub

    Private Sub txt_shenase_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_shenase.KeyPress
        If InStr(keynum, e.KeyChar) > 0 Or e.KeyChar = Chr(Keys.Enter) Or e.KeyChar = "."c Or e.KeyChar = Chr(Keys.Back) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_bedehkar_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_bedehkar.GotFocus
        txt_bedehkar.SelectAll()
    End Sub

    Private Sub txt_bedehkar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_bedehkar.KeyPress
        If InStr(keynum, e.KeyChar) > 0 Or e.KeyChar = Chr(Keys.Enter) Or e.KeyChar = "."c Or e.KeyChar = Chr(Keys.Back) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_tavalod_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tavalod.GotFocus
        txt_tavalod.SelectAll()
    End Sub

    Private Sub txt_tavalod_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_tavalod.KeyPress
        If InStr(keynum, e.KeyChar) > 0 Or e.KeyChar = Chr(Keys.Enter) Or e.KeyChar = "."c Or e.KeyChar = Chr(Keys.Back) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Marks every key as handled, so typing never changes cmb_shakhs's text. Its value changes
    ''' only by selection or from code.
    ''' </summary>
    Private Sub cmb_shakhs_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = True
    End Sub

    Private Sub txt_bestankar_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_bestankar.GotFocus
        txt_bestankar.SelectAll()
    End Sub

    Private Sub txt_bestankar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_bestankar.KeyPress
        If InStr(keynum, e.KeyChar) > 0 Or e.KeyChar = Chr(Keys.Enter) Or e.KeyChar = "."c Or e.KeyChar = Chr(Keys.Back) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Saves one account entry for the loaded id. It then recomputes that id's balance from all its
    ''' entries and stores the result on the table1 row.
    ''' </summary>
    Private Sub btn_ins_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ins.Click
        Try
            If id = Nothing Then
                Exit Sub
            End If
            ' A description shorter than two characters, including an empty one, stops the save
            ' and puts focus back on txt_sharh.
            If Len(txt_sharh.Text) < 2 Then
                MsgBox("لطفا شرح عملکرد را بصورت صحیح وارد نمایید", MsgBoxStyle.Exclamation, "")
                txt_sharh.Focus()
                Exit Sub
            End If

            ' ghesabid equal to Nothing (zero for a number) means no existing entry is targeted,
            ' so a new row is inserted. Because it is reset to 0 after each save, the next save
            ' inserts again unless ghesabid is set anew.
            If ghesabid = Nothing Then
                ' Only a new entry takes today's date from shamsidate. An update keeps whatever
                ' date is already in txt_ghesabdate.
                txt_ghesabdate.Text = shamsidate()
                cmdstr = "insert into hesabaza (code,name,sharh,bedehkar,bestankar,`user`,`time`,`date`) Values (?,?,?,?,?,?,?,?) "
            Else
                cmdstr = "UPDATE hesabaza SET code=?,name=?,sharh=?,bedehkar=?,bestankar=?,`user`=?,`time`=?,`date`=? WHERE id=?"
            End If
            ' OleDb matches ? markers by position, not by name. The parameters below must
            ' therefore be added in the column order of cmdstr, with id last for the WHERE of the
            ' UPDATE.
            Dim cn2 As New OleDbConnection(oleconstring)
            Dim cmd2 As New OleDbCommand(cmdstr, cn2)
            cmd2.Parameters.Clear()
            ' code holds the record's id, which links the entry to its table1 row and to the
            ' balance query below.
            cmd2.Parameters.AddWithValue("code", id)
            ' The stored name joins the two name boxes with a single space.
            cmd2.Parameters.AddWithValue("name", txt_nam.Text & " " & txt_namkha.Text)
            cmd2.Parameters.AddWithValue("sharh", txt_sharh.Text)
            ' Val reads leading digits and ignores the rest, so "250x" is saved as 250 and an
            ' empty box as 0.
            cmd2.Parameters.AddWithValue("bedehkar", Val(txt_bedehkar.Text))
            cmd2.Parameters.AddWithValue("bestankar", Val(txt_bestankar.Text))
            cmd2.Parameters.AddWithValue("user", username)
            cmd2.Parameters.AddWithValue("time", timenow)
            cmd2.Parameters.AddWithValue("date", txt_ghesabdate.Text)
            ' The extra parameter is added only for the UPDATE, which has nine markers; the INSERT
            ' has eight.
            If Not ghesabid = Nothing Then
                cmd2.Parameters.AddWithValue("id", ghesabid)
            End If

            cn2.Open()
            cmd2.ExecuteNonQuery()
            cmd2.Parameters.Clear()
            ' The balance is total debit minus total credit over every entry for this id. For
            ' example, entries of 500 debit and 200 credit give 300.
            cmd2.CommandText = "SELECT sum(bedehkar)-sum(bestankar) FROM hesabaza WHERE code like ?"
            cmd2.Parameters.AddWithValue("code", id & "")
            ' With no entries, SUM yields NULL, whose ToString is empty, and Val turns that into
            ' 0.
            txt_bedehi.Text = Val(cmd2.ExecuteScalar().ToString())
            lab_bedehi.Text = txt_bedehi.Text
            cmd2.Parameters.Clear()
            ' The computed balance goes into the SQL text as a number while the id stays a
            ' parameter. This keeps bedehkar in table1 equal to the sum just read.
            cmd2.CommandText = "UPDATE table1 SET bedehkar=" & Val(txt_bedehi.Text) & " WHERE id like ?"
            cmd2.Parameters.AddWithValue("id", id & "")
            ' ExecuteScalar here only runs the UPDATE; its return value is ignored.
            cmd2.ExecuteScalar()
            cn2.Close()
            cn2.Close()
            cn2.Dispose()
            cmd2.Dispose()
            ' Reloading the list shows the saved or changed row. The inputs are then reset for the
            ' next entry.
            loadhesab()
            ' Resetting to 0 makes the next save an insert.
            ghesabid = 0
            txt_ghesabdate.Clear()
            txt_sharh.Text = ""
            txt_bedehkar.Clear()
            txt_bestankar.Clear()
            MsgBox("عملیات ذخیره سازی اطلاعات با موفقیت به پایان رسید", MsgBoxStyle.Information, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    ''' <summary>
    ''' Removing the page from the collection does not destroy it, so Tab_tozih can be added back
    ''' later.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TabControl1.TabPages.Remove(Tab_tozih)
    End Sub
    ''' <summary>
    ''' Starts loading the record for id in the background. btn_save stays disabled and the cursor
    ''' stays busy until RunWorkerCompleted restores them, so a save cannot run on a half-filled
    ''' form. Calling this again while the worker is still busy makes RunWorkerAsync throw.
    ''' </summary>
    Public Sub open()
        Me.Cursor = Cursors.AppStarting
        btn_save.Enabled = False
        BackgroundWorker1.RunWorkerAsync()
    End Sub
    ''' <summary>
    ''' Runs on a worker thread and only fills the shared dtable. The controls are filled
    ''' afterwards, in RunWorkerCompleted.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Try
            Dim cn As New OleDbConnection(oleconstring)
            ' id & "" turns the id into text. With no wildcard in it, LIKE acts as an exact match.
            Dim da As New OleDbDataAdapter("SELECT * FROM table1 WHERE (id LIKE ?)", cn)
            da.SelectCommand.Parameters.AddWithValue("id", id & "")
            ' Reset removes the columns as well as the rows, so Fill rebuilds the schema from this
            ' query's result.
            dtable.Clear()
            dtable.Reset()
            da.Fill(dtable)
            cn.Dispose()
            da.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    ''' <summary>
    ''' Copies row 0 of dtable into the controls once DoWork ends. Because of On Error Resume Next,
    ''' a failing line is skipped and the following lines still run. Such a failure could be a
    ''' missing column, a null flag or a missing picture file.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        On Error Resume Next
        ' Count compared with Nothing is a comparison with 0, so an id with no row leaves the form
        ' unfilled.
        If dtable.Rows.Count = Nothing Then Exit Sub
        With Me
            Me.Text = " پرونده شماره " & dtable.Rows(0).Item("id") & " " & dtable.Rows(0).Item("nam").ToString & " " & dtable.Rows(0).Item("namkha").ToString
            lab_id.Text = dtable.Rows(0).Item("id")
            cmb_sex.Text = dtable.Rows(0).Item("sex").ToString

            'name-------
            txt_codemeli.Text = dtable.Rows(0).Item("codemeli").ToString
            txt_nam.Text = dtable.Rows(0).Item("nam").ToString
            txt_namkha.Text = dtable.Rows(0).Item("namkha").ToString
            txt_namped.Text = dtable.Rows(0).Item("namped").ToString

            txt_tavalod.Text = dtable.Rows(0).Item("tavalod").ToString
            txt_shenas.Text = dtable.Rows(0).Item("shenas").ToString
            txt_se1.Text = dtable.Rows(0).Item("se1").ToString
            txt_se2.Text = dtable.Rows(0).Item("se2").ToString
            txt_se3.Text = dtable.Rows(0).Item("se3").ToString
            txt_sadere.Text = dtable.Rows(0).Item("sadere").ToString
            cmb_khedmat.Text = dtable.Rows(0).Item("khedmat").ToString
            cmb_tahsil.Text = dtable.Rows(0).Item("tahsil").ToString
            txt_telvahed.Text = dtable.Rows(0).Item("telvahed").ToString
            txt_telmanzel.Text = dtable.Rows(0).Item("telmanzel").ToString
            txt_mobil.Text = dtable.Rows(0).Item("mobil").ToString
            cmb_vazyat.Text = dtable.Rows(0).Item("vazyat").ToString
            cmb_shahrdari.Text = dtable.Rows(0).Item("shahrdari").ToString
            'vahed-----------
            txt_advahed.Text = dtable.Rows(0).Item("advahed").ToString
            txt_pevahed.Text = dtable.Rows(0).Item("pevahed").ToString
            txt_sabti.Text = dtable.Rows(0).Item("sabti").ToString
            txt_namvahed.Text = dtable.Rows(0).Item("namvahed").ToString
            txt_codeposti.Text = dtable.Rows(0).Item("codeposti").ToString

            cmb_melk.Text = dtable.Rows(0).Item("melk").ToString
            txt_metr.Text = dtable.Rows(0).Item("metr").ToString
            txt_anbar.Text = dtable.Rows(0).Item("anbar").ToString
            txt_sard.Text = dtable.Rows(0).Item("sard").ToString
            txt_shagelmard.Text = dtable.Rows(0).Item("shagelmard").ToString
            txt_shagelzan.Text = dtable.Rows(0).Item("shagelzan").ToString

            ' Assigning the column straight to Checked converts it to Boolean. A null value fails
            ' that conversion, so the line is skipped and the box keeps its previous state.
            chk_pos.Checked = dtable.Rows(0).Item("pos")
            chk_sandog.Checked = dtable.Rows(0).Item("sandog")
            chk_tarazo.Checked = dtable.Rows(0).Item("tarazo")

            'bed----------------------
            txt_bedehi.Text = Val(dtable.Rows(0).Item("bedehkar").ToString())
            ' bedehi keeps the raw stored value, while the text boxes get the Val-converted copy.
            bedehi = dtable.Rows(0).Item("bedehkar")
            'mdarek
            list_madarek.SetItemChecked(0, dtable.Rows(0).Item("aks"))
            list_madarek.SetItemChecked(1, dtable.Rows(0).Item("photoejare"))
            list_madarek.SetItemChecked(2, dtable.Rows(0).Item("photoshenas"))
            list_madarek.SetItemChecked(3, dtable.Rows(0).Item("photomelli"))
            list_madarek.SetItemChecked(4, dtable.Rows(0).Item("photokhedmat"))
            list_madarek.SetItemChecked(5, dtable.Rows(0).Item("shahdar"))
            list_madarek.SetItemChecked(6, dtable.Rows(0).Item("daray"))
            list_madarek.SetItemChecked(7, dtable.Rows(0).Item("azmon"))
            list_madarek.SetItemChecked(8, dtable.Rows(0).Item("angosht"))
            list_madarek.SetItemChecked(9, dtable.Rows(0).Item("amaken"))
            list_madarek.SetItemChecked(10, dtable.Rows(0).Item("ozvyat"))
            list_madarek.SetItemChecked(11, dtable.Rows(0).Item("20"))
            list_madarek.SetItemChecked(12, dtable.Rows(0).Item("bazargani"))
            list_madarek.SetItemChecked(13, dtable.Rows(0).Item("maj"))
            list_madarek.SetItemChecked(14, dtable.Rows(0).Item("tambar"))
            list_madarek.SetItemChecked(15, dtable.Rows(0).Item("tahsil1"))
            list_madarek.SetItemChecked(16, dtable.Rows(0).Item("behdasht"))
            list_madarek.SetItemChecked(17, dtable.Rows(0).Item("gabztel"))
            list_madarek.SetItemChecked(18, dtable.Rows(0).Item("par"))
            list_madarek.SetItemChecked(19, dtable.Rows(0).Item("bazras"))
            list_madarek.SetItemChecked(20, dtable.Rows(0).Item("emza"))
            list_madarek.SetItemChecked(21, dtable.Rows(0).Item("tahvil"))
            'par
            cmb_noepar.Text = dtable.Rows(0).Item("noepar").ToString
            cmb_raste.Text = dtable.Rows(0).Item("raste").ToString
            lab_isic.Text = dtable.Rows(0).Item("codeshogl").ToString
            cmb_daraje.Text = dtable.Rows(0).Item("daraje").ToString
            cmb_etebar.Text = dtable.Rows(0).Item("etebar").ToString
            cmb_tatil.Text = dtable.Rows(0).Item("tatil").ToString
            txt_serial.Text = dtable.Rows(0).Item("serial").ToString
            txt_shenase.Text = dtable.Rows(0).Item("barcode").ToString
            txt_shenasemahal.Text = dtable.Rows(0).Item("shenase").ToString

            cmb_gno.Text = dtable.Rows(0).Item("gno").ToString
            txt_gserial.Text = dtable.Rows(0).Item("gserial").ToString
            cmb_gsadere.Text = dtable.Rows(0).Item("gsadere").ToString
            txt_gdate.Text = dtable.Rows(0).Item("gdate").ToString
            cmb_getebar.Text = dtable.Rows(0).Item("getebar").ToString
            txt_pe1.Text = dtable.Rows(0).Item("pe1").ToString
            cmb_pe2.Text = dtable.Rows(0).Item("pe2").ToString
            ' The pe3 column feeds txt_pekhodro.
            txt_pekhodro.Text = dtable.Rows(0).Item("pe3").ToString
            txt_pe4.Text = dtable.Rows(0).Item("pe4").ToString
            txt_motor.Text = dtable.Rows(0).Item("motor").ToString
            txt_shasi.Text = dtable.Rows(0).Item("shasi").ToString
            txt_model.Text = dtable.Rows(0).Item("model").ToString
            txt_tip.Text = dtable.Rows(0).Item("tip").ToString
            txt_vin.Text = dtable.Rows(0).Item("vin").ToString
            txt_cartesokht.Text = dtable.Rows(0).Item("sokht").ToString
            txt_zarfiat.Text = dtable.Rows(0).Item("zarfiat").ToString
            txt_datebime.Text = dtable.Rows(0).Item("datebime").ToString
            txt_datefani.Text = dtable.Rows(0).Item("datefani").ToString
            cmb_nosokht.Text = dtable.Rows(0).Item("nosokht").ToString
            cmb_noepelak.Text = dtable.Rows(0).Item("noepelak").ToString
            txt_tozih.Text = dtable.Rows(0).Item("tozih").ToString
            cmb_shakhs.Text = dtable.Rows(0).Item("shakhs").ToString
            txt_admanzel.Text = dtable.Rows(0).Item("admanzel").ToString
            txt_pemanzel.Text = dtable.Rows(0).Item("pemanzel").ToString
            cmb_tahol.Text = dtable.Rows(0).Item("tahol").ToString
            txt_ttahol.Text = dtable.Rows(0).Item("ttahol").ToString
            cmb_noebimeh.Text = dtable.Rows(0).Item("bimeh").ToString
            txt_codebime.Text = dtable.Rows(0).Item("codebime").ToString
            cmb_maskan.Text = dtable.Rows(0).Item("maskan").ToString
            cmb_khodro.Text = dtable.Rows(0).Item("khodro").ToString
            txt_parvane.Text = dtable.Rows(0).Item("parvane").ToString
            txt_egdam.Text = dtable.Rows(0).Item("egdam").ToString
            txt_sodor.Text = dtable.Rows(0).Item("sodor").ToString
            txt_engeza.Text = dtable.Rows(0).Item("engeza").ToString
            Dim fs As System.IO.FileStream
            ' Reads the file the upload and scan buttons save for this id, opened read-only.
            fs = New System.IO.FileStream(datapath & "\pics\" & lab_id.Text & ".jpg", System.IO.FileMode.Open, System.IO.FileAccess.Read)
            ' The copy into a new Bitmap lets the stream close and frees the file for a later
            ' replacement.
            PictureBox1.Image = New Bitmap(System.Drawing.Image.FromStream(fs))
            fs.Close()
            TabControl1.Enabled = True
            ' For semat 2, 3 or 4, seven tabs are removed by name. A name already gone from the
            ' collection is simply not found.
            If semat = 2 Or semat = 3 Or semat = 4 Then
                TabControl1.TabPages.RemoveByKey("Tab_vahed")
                TabControl1.TabPages.RemoveByKey("Tab_par")
                TabControl1.TabPages.RemoveByKey("Tab_other")
                TabControl1.TabPages.RemoveByKey("Tab_madarek")
                TabControl1.TabPages.RemoveByKey("Tab_print")
                TabControl1.TabPages.RemoveByKey("Tab_mali")
                TabControl1.TabPages.RemoveByKey("Tab_mobasherin")
            End If
            ' The label starts as the stored status, colored by its value. The expiry check may
            ' then replace it, and the final status check runs last so that its value wins over
            ' expiry.
            lab_vazyat.Text = dtable.Rows(0).Item("vazyat").ToString
            If dtable.Rows(0).Item("vazyat").ToString = "تغییرمحل" Then lab_vazyat.ForeColor = Color.Red
            If dtable.Rows(0).Item("vazyat").ToString = "تغییرمحل" Then lab_vazyat.ForeColor = Color.Red
            If dtable.Rows(0).Item("vazyat").ToString = "فعال" Then lab_vazyat.ForeColor = Color.Green
            ' Only a value that IsShamsi accepts is shown and compared. The comparison is on text,
            ' so it orders dates only when both strings share one layout.
            If IsShamsi(dtable.Rows(0).Item("engeza").ToString) = True Then
                lab_engeza.Text = dtable.Rows(0).Item("engeza").ToString
                If dtable.Rows(0).Item("engeza").ToString < shamsidate() Then
                    lab_vazyat.ForeColor = Color.Red
                    lab_vazyat.Text = "منقضی"
                End If
            End If
            If dtable.Rows(0).Item("vazyat").ToString = "باطل" Then
                lab_vazyat.ForeColor = Color.Red
                lab_vazyat.Text = dtable.Rows(0).Item("vazyat").ToString
            End If
            ' Shows the Val of the stored balance, which is 0 when the field is empty.
            lab_bedehi.Text = Val(dtable.Rows(0).Item("bedehkar").ToString())
            ' These loaders run on the UI thread after the record's controls are filled. loadhesab
            ' rebuilds the entry list for the same id.
            loadhesab()
            loadname()
            loadshagelin()
            loadmadarek()
            ' Restoring the cursor and enabling the save button mark the end of the load begun in
            ' open.
            Me.Cursor = Cursors.Default
            btn_save.Enabled = True
        End With
    End Sub
    ''' <summary>
    ''' Reads every hesabaza entry for id, ordered by date descending, into dtable_hesab and
    ''' rebuilds list_ghesab from it. Both btn_ins_Click and RunWorkerCompleted call this after the
    ''' data changes or loads.
    ''' </summary>
    Sub loadhesab()
        Try
            Dim cn As New OleDbConnection(oleconstring)
            Dim da As New OleDbDataAdapter("SELECT * FROM hesabaza WHERE code LIKE ? order by date DESC", cn)
            da.SelectCommand.Parameters.AddWithValue("code", id & "")
            ' Clearing and resetting empties both rows and schema, so Fill recreates the columns
            ' from hesabaza.
            dtable_hesab.Clear()
            dtable_hesab.Reset()
            da.Fill(dtable_hesab)
            cn.Dispose()
            da.Dispose()
            ' Emptying the list first stops repeated calls from appending duplicate rows.
            list_ghesab.Items.Clear()
            Dim i As Integer
            For i = 0 To dtable_hesab.Rows.Count - 1
                Dim lst As New System.Windows.Forms.ListViewItem
                ' Columns go in the order id, date, description, debit, credit. Appending "" turns
                ' a null field into empty text.
                lst.Text = dtable_hesab.Rows(i).Item("id") & ""
                lst.SubItems.Add(dtable_hesab.Rows(i).Item("date") & "")
                lst.SubItems.Add(dtable_hesab.Rows(i).Item("sharh") & "")
                lst.SubItems.Add(dtable_hesab.Rows(i).Item("bedehkar") & "")
                lst.SubItems.Add(dtable_hesab.Rows(i).Item("bestankar") & "")
                list_ghesab.Items.Add(lst)
            Next
        Catch ex As Exception
            ' A failing query is raised before the list is cleared, so the previous rows stay
            ' shown.
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub
End Class
