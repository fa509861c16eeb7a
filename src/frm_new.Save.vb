' Saves a business record from the form's many fields to table1 on a background worker, and
' supports data entry on the form. The save routine picks insert or update by whether the
' form-level id is still 0. For a new record it derives the next id from the table's maximum,
' shows it on the form, and after the insert writes it to the id table. Field values and checkbox
' states are bound as positional OLE DB parameters, so their order must match the column lists in
' the SQL text. The category combo reloads its list from the raste table on focus and, on
' selection, fills the code label and the noepar combo; the remaining handlers restrict typing and
' select text on focus.
Imports System.Data.OleDb
Partial Public Class frm_new
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs on the worker's thread when BackgroundWorker2 is started. The form-level id chooses the
    ''' path: 0 means a record not yet stored, and any other value means the row with that id is
    ''' overwritten. Any exception in the outer block shows an error box with the database message
    ''' and closes the form, so no later step runs.
    ''' </summary>
    Private Sub BackgroundWorker2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        Try
            ' One connection and one command serve both the id lookup and the save; the command
            ' starts with the max query and its text is replaced further down.
            Dim myconnection As New OleDbConnection(oleconstring)
            Dim kodejadid As Boolean = False
            Dim com1 As New OleDbCommand("select max(id) from table1", myconnection)
            If id = 0 Then

                ' kodejadid marks that this call inserts a new record; later it decides whether
                ' the WHERE value is appended and whether the id table is updated.
                kodejadid = True
                Try
                    myconnection.Open()
                    ' Example: a stored maximum of 1057 makes the new id 1058. If this query
                    ' throws, the empty Catch leaves id at 0 and the fallback below gives 1001.
                    id = com1.ExecuteScalar
                    myconnection.Close()
                Catch ex As Exception

                End Try
                ' Closes the connection if ExecuteScalar threw after Open; opening an
                ' OleDbConnection that is already open raises an exception, and the save below
                ' opens it again.
                If myconnection.State = ConnectionState.Open Then
                    myconnection.Close()
                End If

                ' A failed lookup leaves id at 0, so numbering starts above 1000.
                If id = 0 Then
                    id = 1000
                End If

                id += 1
                ' The new id and entry date are put on the form before the parameters are built,
                ' because txt_egdam is read back below as the egdam value.
                lab_id.Text = id
                txt_egdam.Text = shamsidate()
                lab_vazyat.Text = "اقدام"
                lab_vazyat.ForeColor = Color.Black

                ' Columns and placeholders pair up in order. OLE DB ignores the names given to
                ' AddWithValue and binds by position, so adding, removing or reordering a column
                ' needs the same change in the parameter sequence below and in the UPDATE text.
                cmdstr = "insert into table1 (id,sex,nam,namkha,namped,codemeli,shenas,se1,se2,se3,tavalod,sadere,raste,codeshogl,advahed,pevahed,sabti,namvahed,telvahed,mobil,codeposti,melk,metr,bakhsh,shahrdari,admanzel,pemanzel,telmanzel,khedmat,tahsil,tahol,ttahol,etrais,parvane,serial,pargabl,etebar,tatil,daraje,noepar,vazyat,barcode,shenase,egdam,sodor,engeza,gno,gserial,gsadere,gdate,getebar,khodro,pe1,pe2,pe3,pe4,motor,shasi,model,tip,vin,sokht,zarfiat,datebime,datefani,nosokht,noepelak,shakhs,behdasht1,bimeh,codebime,maskan,bedehkar,tozih,anbar,sard,shagelmard,shagelzan,pos,sandog,tarazo,aks,photoejare,photokhedmat,photoshenas,photomelli,shahdar,daray,azmon,angosht,amaken,par,gabztel,ozvyat,[20],tambar,bazargani,maj,bazras,tahsil1,behdasht,emza,tahvil) Values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?) "
            Else
                ' The UPDATE also sets id, to the value it already has. Its final WHERE
                ' placeholder is filled by the oldid parameter, which is added only on this path.
                cmdstr = "UPDATE table1 SET id=?,sex=?,nam=?,namkha=?,namped=?,codemeli=?,shenas=?,se1=?,se2=?,se3=?,tavalod=?,sadere=?,raste=?,codeshogl=?,advahed=?,pevahed=?,sabti=?,namvahed=?,telvahed=?,mobil=?,codeposti=?,melk=?,metr=?,bakhsh=?,shahrdari=?,admanzel=?,pemanzel=?,telmanzel=?,khedmat=?,tahsil=?,tahol=?,ttahol=?,etrais=?,parvane=?,serial=?,pargabl=?,etebar=?,tatil=?,daraje=?,noepar=?,vazyat=?,barcode=?,shenase=?,egdam=?,sodor=?,engeza=?,gno=?,gserial=?,gsadere=?,gdate=?,getebar=?,khodro=?,pe1=?,pe2=?,pe3=?,pe4=?,motor=?,shasi=?,model=?,tip=?,vin=?,sokht=?,zarfiat=?,datebime=?,datefani=?,nosokht=?,noepelak=?,shakhs=?,behdasht1=?,bimeh=?,codebime=?,maskan=?,bedehkar=?,tozih=?,anbar=?,sard=?,shagelmard=?,shagelzan=?,pos=?,sandog=?,tarazo=?,aks=?,photoejare=?,photokhedmat=?,photoshenas=?,photomelli=?,shahdar=?,daray=?,azmon=?,angosht=?,amaken=?,par=?,gabztel=?,ozvyat=?,[20]=?,tambar=?,bazargani=?,maj=?,bazras=?,tahsil1=?,behdasht=?,emza=?,tahvil=? WHERE id like ?"
            End If
            
            com1.CommandText = cmdstr
            com1.Parameters.Clear()

            ' For INSERT this is the number just derived; for UPDATE it rewrites id with its
            ' current value.
            com1.Parameters.AddWithValue("id", id)
            com1.Parameters.AddWithValue("sex", cmb_sex.Text)
            com1.Parameters.AddWithValue("nam", txt_nam.Text)
            com1.Parameters.AddWithValue("namkha", txt_namkha.Text)
            com1.Parameters.AddWithValue("namped", txt_namped.Text)
            com1.Parameters.AddWithValue("codemeli", txt_codemeli.Text)
            com1.Parameters.AddWithValue("shenas", txt_shenas.Text)
            com1.Parameters.AddWithValue("se1", txt_se1.Text)
            com1.Parameters.AddWithValue("se2", txt_se2.Text)
            com1.Parameters.AddWithValue("se3", txt_se3.Text)
            com1.Parameters.AddWithValue("tavalod", txt_tavalod.Text)
            com1.Parameters.AddWithValue("sadere", txt_sadere.Text)
            com1.Parameters.AddWithValue("raste", cmb_raste.Text)
            com1.Parameters.AddWithValue("codeshogl", lab_isic.Text)
            com1.Parameters.AddWithValue("advahed", txt_advahed.Text)
            com1.Parameters.AddWithValue("pevahed", txt_pevahed.Text)
            com1.Parameters.AddWithValue("sabti", txt_sabti.Text)
            com1.Parameters.AddWithValue("namvahed", txt_namvahed.Text)
            com1.Parameters.AddWithValue("telvahed", txt_telvahed.Text)
            com1.Parameters.AddWithValue("mobil", txt_mobil.Text)
            com1.Parameters.AddWithValue("codeposti", txt_codeposti.Text)
            com1.Parameters.AddWithValue("melk", cmb_melk.Text)
            com1.Parameters.AddWithValue("metr", txt_metr.Text)
            ' bakhsh is always saved as this fixed literal, whatever the form shows.
            com1.Parameters.AddWithValue("bakhsh", "مرکزی")
            com1.Parameters.AddWithValue("shahrdari", cmb_shahrdari.Text)
            com1.Parameters.AddWithValue("admanzel", txt_admanzel.Text)
            com1.Parameters.AddWithValue("pemanzel", txt_pemanzel.Text)
            com1.Parameters.AddWithValue("telmanzel", txt_telmanzel.Text)
            com1.Parameters.AddWithValue("khedmat", cmb_khedmat.Text)
            com1.Parameters.AddWithValue("tahsil", cmb_tahsil.Text)
            com1.Parameters.AddWithValue("tahol", cmb_tahol.Text)
            com1.Parameters.AddWithValue("ttahol", txt_ttahol.Text)
            ' etrais comes from a form-level variable rather than a control; whatever it holds
            ' when the worker reaches this line is stored.
            com1.Parameters.AddWithValue("etrais", etrais)
            com1.Parameters.AddWithValue("parvane", txt_parvane.Text)
            com1.Parameters.AddWithValue("serial", txt_serial.Text)
            com1.Parameters.AddWithValue("pargabl", txt_parvane.Text)
            com1.Parameters.AddWithValue("etebar", cmb_etebar.Text)
            com1.Parameters.AddWithValue("tatil", cmb_tatil.Text)
            com1.Parameters.AddWithValue("daraje", cmb_daraje.Text)
            com1.Parameters.AddWithValue("noepar", cmb_noepar.Text)
            com1.Parameters.AddWithValue("vazyat", cmb_vazyat.Text)
            ' Column and control names do not line up one to one here: barcode takes txt_shenase
            ' and shenase takes txt_shenasemahal. Check which control feeds each column before
            ' editing.
            com1.Parameters.AddWithValue("barcode", txt_shenase.Text)
            com1.Parameters.AddWithValue("shenase", txt_shenasemahal.Text)
            com1.Parameters.AddWithValue("egdam", txt_egdam.Text)
            com1.Parameters.AddWithValue("sodor", txt_sodor.Text)
            com1.Parameters.AddWithValue("engeza", txt_engeza.Text)
            com1.Parameters.AddWithValue("gno", cmb_gno.Text)
            com1.Parameters.AddWithValue("gserial", txt_gserial.Text)
            com1.Parameters.AddWithValue("gsadere", cmb_gsadere.Text)
            com1.Parameters.AddWithValue("gdate", txt_gdate.Text)
            com1.Parameters.AddWithValue("getebar", cmb_getebar.Text)
            com1.Parameters.AddWithValue("khodro", cmb_khodro.Text)
            com1.Parameters.AddWithValue("pe1", txt_pe1.Text)
            com1.Parameters.AddWithValue("pe2", cmb_pe2.Text)
            com1.Parameters.AddWithValue("pe3", txt_pekhodro.Text)
            com1.Parameters.AddWithValue("pe4", txt_pe4.Text)
            com1.Parameters.AddWithValue("motor", txt_motor.Text)
            com1.Parameters.AddWithValue("shasi", txt_shasi.Text)
            com1.Parameters.AddWithValue("model", txt_model.Text)
            com1.Parameters.AddWithValue("tip", txt_tip.Text)
            com1.Parameters.AddWithValue("vin", txt_vin.Text)
            com1.Parameters.AddWithValue("sokht", txt_cartesokht.Text)
            com1.Parameters.AddWithValue("zarfiat", txt_zarfiat.Text)
            com1.Parameters.AddWithValue("datebime", txt_datebime.Text)
            com1.Parameters.AddWithValue("datefani", txt_datefani.Text)
            com1.Parameters.AddWithValue("nosokht", cmb_nosokht.Text)
            com1.Parameters.AddWithValue("noepelak", cmb_noepelak.Text)
            com1.Parameters.AddWithValue("shakhs", cmb_shakhs.Text)
            ' behdasht1 is always stored as an empty string.
            com1.Parameters.AddWithValue("behdasht1", "")
            com1.Parameters.AddWithValue("bimeh", cmb_noebimeh.Text)
            com1.Parameters.AddWithValue("codebime", txt_codebime.Text)
            com1.Parameters.AddWithValue("maskan", cmb_maskan.Text)
            com1.Parameters.AddWithValue("bedehkar", txt_bedehi.Text)
            com1.Parameters.AddWithValue("tozih", txt_tozih.Text)
            com1.Parameters.AddWithValue("anbar", txt_anbar.Text)
            com1.Parameters.AddWithValue("sard", txt_sard.Text)
            com1.Parameters.AddWithValue("shagelmard", txt_shagelmard.Text)
            com1.Parameters.AddWithValue("shagelzan", txt_shagelzan.Text)
            ' Each checkbox and list item state is passed as the text "True" or "False" rather
            ' than as a Boolean.
            If chk_pos.Checked = True Then
                com1.Parameters.AddWithValue("pos", "True")
            Else
                com1.Parameters.AddWithValue("pos", "False")
            End If
            If chk_sandog.Checked = True Then
                com1.Parameters.AddWithValue("sandog", "True")
            Else
                com1.Parameters.AddWithValue("sandog", "False")
            End If
            If chk_tarazo.Checked = True Then
                com1.Parameters.AddWithValue("tarazo", "True")
            Else
                com1.Parameters.AddWithValue("tarazo", "False")
            End If
            ' list_madarek items are read by fixed index, and the indices do not follow column
            ' order. For example, photokhedmat takes item 4 before photoshenas takes item 2, and
            ' par takes 18 before gabztel takes 17. Reordering or removing list items therefore
            ' moves values between columns. The list must hold at least 22 items because index 21
            ' is read; fewer raises an exception, which the outer Catch turns into the error box
            ' and a form close.
            If list_madarek.GetItemChecked(0) = True Then
                com1.Parameters.AddWithValue("aks", "True")
            Else
                com1.Parameters.AddWithValue("aks", "False")
            End If
            If list_madarek.GetItemChecked(1) = True Then
                com1.Parameters.AddWithValue("photoejare", "True")
            Else
                com1.Parameters.AddWithValue("photoejare", "False")
            End If
            If list_madarek.GetItemChecked(4) = True Then
                com1.Parameters.AddWithValue("photokhedmat", "True")
            Else
                com1.Parameters.AddWithValue("photokhedmat", "False")
            End If
            If list_madarek.GetItemChecked(2) = True Then
                com1.Parameters.AddWithValue("photoshenas", "True")
            Else
                com1.Parameters.AddWithValue("photoshenas", "False")
            End If
            If list_madarek.GetItemChecked(3) = True Then
                com1.Parameters.AddWithValue("photomelli", "True")
            Else
                com1.Parameters.AddWithValue("photomelli", "False")
            End If
            If list_madarek.GetItemChecked(5) = True Then
                com1.Parameters.AddWithValue("shahdar", "True")
            Else
                com1.Parameters.AddWithValue("shahdar", "False")
            End If
            If list_madarek.GetItemChecked(6) = True Then
                com1.Parameters.AddWithValue("daray", "True")
            Else
                com1.Parameters.AddWithValue("daray", "False")
            End If
            If list_madarek.GetItemChecked(7) = True Then
                com1.Parameters.AddWithValue("azmon", "True")
            Else
                com1.Parameters.AddWithValue("azmon", "False")
            End If
            If list_madarek.GetItemChecked(8) = True Then
                com1.Parameters.AddWithValue("angosht", "True")
            Else
                com1.Parameters.AddWithValue("angosht", "False")
            End If
            If list_madarek.GetItemChecked(9) = True Then
                com1.Parameters.AddWithValue("amaken", "True")
            Else
                com1.Parameters.AddWithValue("amaken", "False")
            End If
            If list_madarek.GetItemChecked(18) = True Then
                com1.Parameters.AddWithValue("par", "True")
            Else
                com1.Parameters.AddWithValue("par", "False")
            End If
            If list_madarek.GetItemChecked(17) = True Then
                com1.Parameters.AddWithValue("gabztel", "True")
            Else
                com1.Parameters.AddWithValue("gabztel", "False")
            End If
            If list_madarek.GetItemChecked(10) = True Then
                com1.Parameters.AddWithValue("ozvyat", "True")
            Else
                com1.Parameters.AddWithValue("ozvyat", "False")
            End If
            If list_madarek.GetItemChecked(11) = True Then
                com1.Parameters.AddWithValue("[20]", "True")
            Else
                com1.Parameters.AddWithValue("[20]", "False")
            End If
            If list_madarek.GetItemChecked(14) = True Then
                com1.Parameters.AddWithValue("tambar", "True")
            Else
                com1.Parameters.AddWithValue("tambar", "False")
            End If
            If list_madarek.GetItemChecked(12) = True Then
                com1.Parameters.AddWithValue("bazargani", "True")
            Else
                com1.Parameters.AddWithValue("bazargani", "False")
            End If
            If list_madarek.GetItemChecked(13) = True Then
                com1.Parameters.AddWithValue("maj", "True")
            Else
                com1.Parameters.AddWithValue("maj", "False")
            End If
            If list_madarek.GetItemChecked(19) = True Then
                com1.Parameters.AddWithValue("bazras", "True")
            Else
                com1.Parameters.AddWithValue("bazras", "False")
            End If
            If list_madarek.GetItemChecked(15) = True Then
                com1.Parameters.AddWithValue("tahsil1", "True")
            Else
                com1.Parameters.AddWithValue("tahsil1", "False")
            End If
            If list_madarek.GetItemChecked(16) = True Then
                com1.Parameters.AddWithValue("behdasht", "True")
            Else
                com1.Parameters.AddWithValue("behdasht", "False")
            End If
            If list_madarek.GetItemChecked(20) = True Then
                com1.Parameters.AddWithValue("emza", "True")
            Else
                com1.Parameters.AddWithValue("emza", "False")
            End If
            If list_madarek.GetItemChecked(21) = True Then
                com1.Parameters.AddWithValue("tahvil", "True")
            Else
                com1.Parameters.AddWithValue("tahvil", "False")
            End If
            ' Only the UPDATE text has a placeholder after the column values, so the current id is
            ' appended as text just on that path. The INSERT has no WHERE placeholder, so nothing
            ' is appended there.
            If kodejadid = False Then
                com1.Parameters.AddWithValue("oldid", CStr(id))
            End If


            myconnection.Open()
            ' ExecuteScalar runs the INSERT or UPDATE; the statement returns no rows, so its
            ' result is discarded.
            com1.ExecuteScalar()

            ' The new id is written to the id table only after the insert above has succeeded,
            ' since a failure jumps straight to the Catch.
            If kodejadid = True Then
                ' With no WHERE clause, every row of the id table receives the new number.
                com1.CommandText = "UPDATE id SET id=?"
                com1.Parameters.Clear()
                com1.Parameters.AddWithValue("id", id)
                com1.ExecuteNonQuery()
            End If

            myconnection.Close()
            myconnection.Dispose()
            com1.Dispose()

            ' DoWork runs off the UI thread, so the information-style message box is raised
            ' through Invoke on the form's thread.
            Me.Invoke(Sub() MsgBox("عملیات ذخیره سازی اطلاعات با موفقیت به پایان رسید", MsgBoxStyle.Information, ""))
        Catch ex As Exception
            ' The critical-style box appends ex.Message to a fixed prompt, and the form is then
            ' closed, also through Invoke.
            Me.Invoke(Sub() MsgBox("عملیات ذخیره سازی اطلاعات با خطای پایگاه داده مواجه شد" & vbCrLf & "لطفا آدرس پایگاه داده را از قسمت تنظیمات بررسی نمایید" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "!...خطا"))
            Me.Invoke(Sub() Me.Close())
        End Try


    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork returns. It restores the default cursor and re-enables
    ''' the save button and the tab control so the user can edit and save again.
    ''' </summary>
    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        Me.Cursor = Cursors.Default
        btn_save.Enabled = True
        TabControl1.Enabled = True
    End Sub

    ''' <summary>
    ''' Reloads the category list from the raste table each time the combo gets focus, so table
    ''' changes appear without reopening the form. Any failure shows a fixed message box.
    ''' </summary>
    Private Sub cmb_raste_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_raste.GotFocus
        Try
            Dim mytable1 As DataTable
            Dim cod_sandoghdar As String
            Dim sel_raste As String
            Dim myconnection As OleDbConnection
            Dim myadapter As OleDbDataAdapter
            ' Binding a new DataSource resets the combo's text and selection and can raise
            ' SelectedIndexChanged, which overwrites lab_isic. Both values are saved here and
            ' restored after binding, so merely focusing the combo does not change the record.
            sel_raste = cmb_raste.Text
            cod_sandoghdar = lab_isic.Text

            myconnection = New OleDbConnection(oleconstring)
            ' Sorted by id descending, so the highest ids are listed first.
            myadapter = New OleDbDataAdapter("SELECT raste,id FROM raste order by id DESC", myconnection)
            mytable1 = New DataTable
            mytable1.Clear()
            mytable1.Reset()
            ' Fill opens and closes the connection itself, so only disposal follows.
            myadapter.Fill(mytable1)

            myconnection.Dispose()
            myadapter.Dispose()

            ' Table is ready to use.
            cmb_raste.DataSource = mytable1
            cmb_raste.DisplayMember = "raste"
            cmb_raste.ValueMember = "id"
            cmb_raste.Text = sel_raste
            lab_isic.Text = cod_sandoghdar
        Catch ex As Exception
            MessageBox.Show("لطفا رسته های خود را از قسمت تنظیمات به روزرسانی نمایید")
        End Try


    End Sub

    ''' <summary>
    ''' Looks up the chosen category by its id, the ValueMember bound in the focus handler, and
    ''' copies its code into lab_isic and its noepar into the noepar combo. With no selected value,
    ''' ToString throws and the Catch shows the same message as the focus handler. A lookup that
    ''' finds no row leaves both controls unchanged.
    ''' </summary>
    Private Sub cmb_raste_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_raste.SelectedIndexChanged
        Try
            Dim myconnection As OleDbConnection
            Dim mytable As DataTable
            Dim myadapter As OleDbDataAdapter

            myconnection = New OleDbConnection(oleconstring)
            myadapter = New OleDbDataAdapter("SELECT * FROM raste WHERE (id LIKE ?)", myconnection)
            myadapter.SelectCommand.Parameters.AddWithValue("id", cmb_raste.SelectedValue.ToString)

            mytable = New DataTable()
            mytable.Clear()

            myadapter.Fill(mytable)
            myadapter.Dispose()
            myconnection.Dispose()

            ' Only the first matching row is used.
            If mytable.Rows.Count > 0 Then
                lab_isic.Text = mytable.Rows(0).Item("code")
                cmb_noepar.Text = mytable.Rows(0).Item("noepar")
            End If
        Catch ex As Exception
            MessageBox.Show("لطفا رسته های خود را از قسمت تنظیمات به روزرسانی نمایید")
        End Try
    End Sub

    ''' <summary>
    ''' Discarding every key press means this combo's value can change only by picking from the
    ''' list; the other combo KeyPress handlers below follow the same pattern.
    ''' </summary>
    Private Sub cmb_sex_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmb_sex.KeyPress
        e.Handled = True
    End Sub

    Private Sub cmb_tahsil_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmb_tahsil.KeyPress
        e.Handled = True
    End Sub

    Private Sub cmb_tahol_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmb_tahol.KeyPress
        e.Handled = True
    End Sub

    Private Sub cmb_vazyat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = True
    End Sub

    Private Sub cmb_melk_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmb_melk.KeyPress
        e.Handled = True
    End Sub

    Private Sub cmb_noepar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmb_noepar.KeyPress
        e.Handled = True
    End Sub

    Private Sub cmb_daraje_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmb_daraje.KeyPress
        e.Handled = True
    End Sub

    Private Sub cmb_etebar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmb_etebar.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Selecting all on focus lets the first keystroke replace the old value; the other GotFocus
    ''' handlers below do the same.
    ''' </summary>
    Private Sub txt_nam_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_nam.GotFocus
        txt_nam.SelectAll()
    End Sub

    ''' <summary>
    ''' Accepts a character only if it occurs in keyfa (InStr returns its 1-based position, or 0
    ''' when absent) or if it is Enter, period, backspace or space. Everything else is dropped
    ''' before it reaches the text box.
    ''' </summary>
    Private Sub txt_nam_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_nam.KeyPress
        If InStr(keyfa, e.KeyChar) > 0 Or e.KeyChar = Chr(13) Or e.KeyChar = "."c Or e.KeyChar = Chr(8) Or e.KeyChar = " "c Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_namkha_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_namkha.GotFocus
        txt_namkha.SelectAll()
    End Sub

    Private Sub txt_namkha_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_namkha.KeyPress
        If InStr(keyfa, e.KeyChar) > 0 Or e.KeyChar = Chr(13) Or e.KeyChar = "."c Or e.KeyChar = Chr(8) Or e.KeyChar = " "c Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_namped_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_namped.GotFocus
        txt_namped.SelectAll()
    End Sub

    Private Sub txt_namped_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_namped.KeyPress
        If InStr(keyfa, e.KeyChar) > 0 Or e.KeyChar = Chr(13) Or e.KeyChar = "."c Or e.KeyChar = Chr(8) Or e.KeyChar = " "c Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_shenas_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_shenas.GotFocus
        txt_shenas.SelectAll()
    End Sub

    ''' <summary>
    ''' Numeric fields check keynum instead and, unlike the name fields, reject space; Enter, period
    ''' and backspace still pass.
    ''' </summary>
    Private Sub txt_shenas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_shenas.KeyPress
        If InStr(keynum, e.KeyChar) > 0 Or e.KeyChar = Chr(13) Or e.KeyChar = "."c Or e.KeyChar = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_se1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_se1.GotFocus
        txt_se1.SelectAll()
    End Sub

    Private Sub txt_se1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_se1.KeyPress
        If InStr(keynum, e.KeyChar) > 0 Or e.KeyChar = Chr(13) Or e.KeyChar = "."c Or e.KeyChar = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_se2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_se2.GotFocus
        txt_se2.SelectAll()
    End Sub

    Private Sub txt_se2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_se2.KeyPress
        If InStr(keynum, e.KeyChar) > 0 Or e.KeyChar = Chr(13) Or e.KeyChar = "."c Or e.KeyChar = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_se3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_se3.GotFocus
        txt_se3.SelectAll()
    End Sub

    ''' <summary>
    ''' Unlike se1 and se2, this field checks keyfa rather than keynum, and unlike the name fields
    ''' it rejects space.
    ''' </summary>
    Private Sub txt_se3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_se3.KeyPress
        If InStr(keyfa, e.KeyChar) > 0 Or e.KeyChar = Chr(13) Or e.KeyChar = "."c Or e.KeyChar = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_ttahol_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_ttahol.GotFocus
        txt_ttahol.SelectAll()
    End Sub

    Private Sub txt_ttahol_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_ttahol.KeyPress
        If InStr(keynum, e.KeyChar) > 0 Or e.KeyChar = Chr(13) Or e.KeyChar = "."c Or e.KeyChar = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_telvahed_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_telvahed.GotFocus
        txt_telvahed.SelectAll()
    End Sub

    Private Sub txt_telvahed_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_telvahed.KeyPress
        If InStr(keynum, e.KeyChar) > 0 Or e.KeyChar = Chr(13) Or e.KeyChar = "."c Or e.KeyChar = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_telmanzel_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_telmanzel.GotFocus
        txt_telmanzel.SelectAll()
    End Sub

    Private Sub txt_telmanzel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_telmanzel.KeyPress
        If InStr(keynum, e.KeyChar) > 0 Or e.KeyChar = Chr(13) Or e.KeyChar = "."c Or e.KeyChar = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_mobil_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_mobil.GotFocus
        txt_mobil.SelectAll()
    End Sub

    Private Sub txt_mobil_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_mobil.KeyPress
        If InStr(keynum, e.KeyChar) > 0 Or e.KeyChar = Chr(13) Or e.KeyChar = "."c Or e.KeyChar = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_codeposti_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_codeposti.GotFocus
        txt_codeposti.SelectAll()
    End Sub

    Private Sub txt_codeposti_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_codeposti.KeyPress
        If InStr(keynum, e.KeyChar) > 0 Or e.KeyChar = Chr(13) Or e.KeyChar = "."c Or e.KeyChar = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_metr_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_metr.GotFocus
        txt_metr.SelectAll()
    End Sub

    ''' <summary>
    ''' A period passes in every numeric field here, so these values can carry a decimal point;
    ''' keynum alone decides which other characters are accepted.
    ''' </summary>
    Private Sub txt_metr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_metr.KeyPress
        If InStr(keynum, e.KeyChar) > 0 Or e.KeyChar = Chr(13) Or e.KeyChar = "."c Or e.KeyChar = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_anbar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_anbar.KeyPress
        If InStr(keynum, e.KeyChar) > 0 Or e.KeyChar = Chr(13) Or e.KeyChar = "."c Or e.KeyChar = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_sard_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_sard.GotFocus
        txt_sard.SelectAll()
    End Sub

    Private Sub txt_sard_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_sard.KeyPress
        If InStr(keynum, e.KeyChar) > 0 Or e.KeyChar = Chr(13) Or e.KeyChar = "."c Or e.KeyChar = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_shagelmard_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_shagelmard.GotFocus
        txt_shagelmard.SelectAll()
    End Sub

    Private Sub txt_shagelmard_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_shagelmard.KeyPress
        If InStr(keynum, e.KeyChar) > 0 Or e.KeyChar = Chr(13) Or e.KeyChar = "."c Or e.KeyChar = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_shagelzan_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_shagelzan.GotFocus
        txt_shagelzan.SelectAll()
    End Sub

    Private Sub txt_shagelzan_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_shagelzan.KeyPress
        If InStr(keynum, e.KeyChar) > 0 Or e.KeyChar = Chr(13) Or e.KeyChar = "."c Or e.KeyChar = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

End Class
