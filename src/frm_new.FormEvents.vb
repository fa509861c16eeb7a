' Runs the events of a record-entry form that share the state `id`, `semat`, `regKey`, `dtable`
' and the reload flags. Load reads back two settings from `Software\lorlavo`, restyles the
' controls when a font is installed, hides tab pages for some `semat` values and seeds defaults
' when `id` is 0. Closing writes the same two settings back. Activation re-runs list loaders that
' other code flags. Key handling turns Enter and the arrow keys into Tab moves, and the
' national-code box is filtered, validated and checked for duplicates. Saving checks the fields in
' a fixed order and then starts `BackgroundWorker2`.
Imports System.Data.OleDb
Imports System.Math
Imports Microsoft.Win32


Partial Public Class frm_new
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs each time the form gains activation, including when another window closes back onto it,
    ''' so it is where deferred reloads are picked up.
    ''' </summary>
    Private Sub frm_new_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' `id` is 0 for a new record, so focus starts in the national-code box. For an existing
        ' record the focus is left where it was.
        If id = 0 Then

            txt_codemeli.Focus()
        End If

        ' Each flag is cleared before its loader runs, so a reload happens once per request even
        ' if the loader activates the form again or fails partway.
        If reloadshagelin = True Then
            reloadshagelin = False

            loadshagelin()

        End If

        If reloadandikator = True Then
            reloadandikator = False
            loadname()
        End If

    End Sub

    ''' <summary>
    ''' Saves the two settings that frm_new_Load reads back from Software\lorlavo. Any exception is
    ''' swallowed, so a registry failure never stops the form from closing.
    ''' </summary>
    Private Sub frm_new_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            regKey = Registry.CurrentUser.OpenSubKey("SOFTWARE", True)
            ' Ensures the lorlavo key exists before it is opened writable. Registry key names are
            ' case-insensitive, so "SOFTWARE" and "Software" are the same key.
            regKey.CreateSubKey("lorlavo")
            ' The key is reopened by its full path because `CreateSubKey`'s return value is
            ' discarded and `regKey` still points at SOFTWARE.
            regKey = Registry.CurrentUser.OpenSubKey("Software\lorlavo", True)
            regKey.SetValue("matnname", txt_matnname.Text)
            ' `Boolean.ToString` stores "True" or "False", and Load compares against the literal
            ' "False".
            regKey.SetValue("rais", chk_rais.Checked.ToString())
            regKey.Close()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The handler receives keys before the focused control does. Each key is tested by a separate
    ''' If, so several branches can run for one press.
    ''' </summary>
    Private Sub frm_new_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then Me.Close()
        ' Enter normally becomes a Tab press, moving focus to the next control in tab order.
        If e.KeyCode = Keys.Enter Then
            ' `txt_mobil` is treated as the last field of its page, so Enter moves to the next tab
            ' page instead of the next control. Example: with `SelectedIndex` 0, it becomes 1.
            If txt_mobil.Focused Then
                With TabControl1
                    .SelectedIndex = .SelectedIndex + 1
                End With
                Exit Sub
            End If

            ' In `txt_tozih`, Enter is left to the box itself and causes no focus move.
            If txt_tozih.Focused Then
                Exit Sub
            End If
            SendKeys.Send("{TAB}")
        End If

        ' With `cmb_sex` focused, the whole arrow-key block is skipped, so Up and Down keep their
        ' usual effect of changing the selection.
        If cmb_sex.Focused Then
        Else
            ' For the listed combos, lists and `txt_tozih`, the handler leaves early so Up and
            ' Down keep scrolling their items rather than moving focus.
            If txt_se3.Focused Then
                Exit Sub
            End If

            If cmb_tahsil.Focused Then

                Exit Sub
            End If

            If cmb_tahol.Focused Then
                Exit Sub
            End If

            If cmb_noebimeh.Focused Then
                Exit Sub
            End If

            If cmb_shahrdari.Focused Then
                Exit Sub
            End If

            If cmb_melk.Focused Then
                Exit Sub
            End If

            If cmb_maskan.Focused Then
                Exit Sub
            End If


            If cmb_shakhs.Focused Then
                Exit Sub
            End If

            If cmb_noepar.Focused Then
                Exit Sub
            End If

            If cmb_daraje.Focused Then
                Exit Sub
            End If

            If cmb_etebar.Focused Then
                Exit Sub
            End If

            If cmb_raste.Focused Then
                Exit Sub
            End If

            If cmb_vazyat.Focused Then
                Exit Sub
            End If
            If cmb_gno.Focused Then
                Exit Sub
            End If
            If cmb_gsadere.Focused Then
                Exit Sub
            End If
            If cmb_khodro.Focused Then
                Exit Sub
            End If

            If list_ghesab.Focused Then
                Exit Sub
            End If
            If list_shagelin.Focused Then
                Exit Sub
            End If
            If list_andikator.Focused Then
                Exit Sub
            End If
            If txt_tozih.Focused Then
                Exit Sub
            End If
            ' For every other control, Down acts as Tab and Up as Shift+Tab ("+" is Shift in
            ' `SendKeys` syntax).
            If e.KeyCode = Keys.Down Then SendKeys.Send("{TAB}")
            If e.KeyCode = Keys.Up Then SendKeys.Send("+{TAB}")

        End If


    End Sub

    ''' <summary>
    ''' `CB_SETITEMHEIGHT` with a wParam of -1 sets the height of a combo's selection field rather
    ''' than its list items. `Refresh` repaints the control at the new size.
    ''' </summary>
    Private Sub SetComboEditHeight(ByVal Control As ComboBox, ByVal NewHeight As Integer)
        SendMessage(Control.Handle, CB_SETITEMHEIGHT, -1, NewHeight)
        Control.Refresh()
    End Sub
    Private Sub frm_new_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' On the first run the lorlavo key does not exist and regKey is Nothing. The reads that
        ' follow then fail and are skipped, leaving the designer defaults.
        On Error Resume Next

        regKey = Registry.CurrentUser.OpenSubKey("Software\lorlavo", True)
        ' If the `matnname` value is absent, `GetValue` returns Nothing and `ToString` raises an
        ' error. That error is passed over under `On Error Resume Next`.
        If regKey.GetValue("matnname").ToString <> "" Then
            txt_matnname.Text = regKey.GetValue("matnname")
        End If

        ' Only the exact stored text "False" unchecks the box. A missing value or "True" leaves
        ' the designer's checked state.
        If regKey?.GetValue("rais") = "False" Then
            chk_rais.Checked = False
        End If
        regKey.Close()

        ' The restyling runs only when this font is present, so without it the designer fonts and
        ' sizes stay.
        If IsFontInstalled("B Titr") Then


            ' One bold 9-point Font instance is assigned to every restyled control.
            Dim titrfont As New System.Drawing.Font("B Titr", 9, FontStyle.Bold)

            ' `AutoSize` is turned off first so the fixed `Height` of 24 is kept instead of being
            ' recomputed from the font.
            lab_vazyat.AutoSize = False
            lab_vazyat.Font = titrfont
            lab_vazyat.Height = 24

            lab_engeza.AutoSize = False
            lab_engeza.Font = titrfont
            lab_engeza.Height = 24

            lab_bedehi.AutoSize = False
            lab_bedehi.Font = titrfont
            lab_bedehi.Height = 24

            ' For combo boxes, `Height` is not set directly. The edit field is sized to 18 through
            ' `SetComboEditHeight` instead.
            cmb_sex.AutoSize = False
            cmb_sex.Font = titrfont
            SetComboEditHeight(cmb_sex, 18)

            txt_codemeli.AutoSize = False
            txt_codemeli.Font = titrfont
            txt_codemeli.Height = 24

            txt_nam.AutoSize = False
            txt_nam.Font = titrfont
            txt_nam.Height = 24

            txt_namkha.AutoSize = False
            txt_namkha.Font = titrfont
            txt_namkha.Height = 24

            txt_namped.AutoSize = False
            txt_namped.Font = titrfont
            txt_namped.Height = 24


            txt_tavalod.AutoSize = False
            txt_tavalod.Font = titrfont
            txt_tavalod.Height = 24


            txt_shenas.AutoSize = False
            txt_shenas.Font = titrfont
            txt_shenas.Height = 24

            txt_se1.AutoSize = False
            txt_se1.Font = titrfont
            txt_se1.Height = 24

            txt_se2.AutoSize = False
            txt_se2.Font = titrfont
            txt_se2.Height = 24

            txt_se3.AutoSize = False
            txt_se3.Font = titrfont
            ' `txt_se3` is passed where a ComboBox is expected, as `txt_sharh` is later, so it
            ' gets the combo treatment despite its prefix.
            SetComboEditHeight(txt_se3, 18)

            txt_sadere.AutoSize = False
            txt_sadere.Font = titrfont
            txt_sadere.Height = 24

            cmb_khedmat.AutoSize = False
            cmb_khedmat.Font = titrfont
            SetComboEditHeight(cmb_khedmat, 18)

            cmb_tahsil.AutoSize = False
            cmb_tahsil.Font = titrfont
            SetComboEditHeight(cmb_tahsil, 18)

            cmb_tahol.AutoSize = False
            cmb_tahol.Font = titrfont
            SetComboEditHeight(cmb_tahol, 18)

            txt_ttahol.AutoSize = False
            txt_ttahol.Font = titrfont
            txt_ttahol.Height = 24

            cmb_noebimeh.AutoSize = False
            cmb_noebimeh.Font = titrfont
            SetComboEditHeight(cmb_noebimeh, 18)


            txt_codebime.AutoSize = False
            txt_codebime.Font = titrfont
            txt_codebime.Height = 24
            txt_telvahed.AutoSize = False
            txt_telvahed.Font = titrfont
            txt_telvahed.Height = 24

            txt_telmanzel.AutoSize = False
            txt_telmanzel.Font = titrfont
            txt_telmanzel.Height = 24

            txt_mobil.AutoSize = False
            txt_mobil.Font = titrfont
            txt_mobil.Height = 24

            cmb_melk.AutoSize = False
            cmb_melk.Font = titrfont
            SetComboEditHeight(cmb_melk, 18)

            ' `txt_advahed` gets the font but no `Height`, so it keeps its designer height. The
            ' same holds for `txt_admanzel` and `txt_tozih`.
            txt_advahed.AutoSize = False
            txt_advahed.Font = titrfont


            txt_pevahed.AutoSize = False
            txt_pevahed.Font = titrfont
            txt_pevahed.Height = 24

            txt_sabti.AutoSize = False
            txt_sabti.Font = titrfont
            txt_sabti.Height = 24

            txt_namvahed.AutoSize = False
            txt_namvahed.Font = titrfont
            txt_namvahed.Height = 24

            txt_codeposti.AutoSize = False
            txt_codeposti.Font = titrfont
            txt_codeposti.Height = 24

            txt_shenasemahal.AutoSize = False
            txt_shenasemahal.Font = titrfont
            txt_shenasemahal.Height = 24

            cmb_shahrdari.AutoSize = False
            cmb_shahrdari.Font = titrfont
            SetComboEditHeight(cmb_shahrdari, 18)

            cmb_raste.AutoSize = False
            cmb_raste.Font = titrfont
            SetComboEditHeight(cmb_raste, 18)

            txt_metr.AutoSize = False
            txt_metr.Font = titrfont
            txt_metr.Height = 24

            txt_anbar.AutoSize = False
            txt_anbar.Font = titrfont
            txt_anbar.Height = 24

            txt_sard.AutoSize = False
            txt_sard.Font = titrfont
            txt_sard.Height = 24

            txt_shagelmard.AutoSize = False
            txt_shagelmard.Font = titrfont
            txt_shagelmard.Height = 24

            txt_shagelzan.AutoSize = False
            txt_shagelzan.Font = titrfont
            txt_shagelzan.Height = 24

            cmb_maskan.AutoSize = False
            cmb_maskan.Font = titrfont
            SetComboEditHeight(cmb_maskan, 18)


            txt_admanzel.AutoSize = False
            txt_admanzel.Font = titrfont


            txt_pemanzel.AutoSize = False
            txt_pemanzel.Font = titrfont
            txt_pemanzel.Height = 24

            cmb_shakhs.AutoSize = False
            cmb_shakhs.Font = titrfont
            SetComboEditHeight(cmb_shakhs, 18)


            cmb_noepar.AutoSize = False
            cmb_noepar.Font = titrfont
            SetComboEditHeight(cmb_noepar, 18)

            cmb_daraje.AutoSize = False
            cmb_daraje.Font = titrfont
            SetComboEditHeight(cmb_daraje, 18)

            cmb_etebar.AutoSize = False
            cmb_etebar.Font = titrfont
            SetComboEditHeight(cmb_etebar, 18)

            cmb_tatil.AutoSize = False
            cmb_tatil.Font = titrfont
            SetComboEditHeight(cmb_tatil, 18)

            cmb_vazyat.AutoSize = False
            cmb_vazyat.Font = titrfont
            SetComboEditHeight(cmb_vazyat, 18)

            txt_shenase.AutoSize = False
            txt_shenase.Font = titrfont
            txt_shenase.Height = 24


            txt_egdam.AutoSize = False
            txt_egdam.Font = titrfont
            txt_egdam.Height = 24


            txt_sodor.AutoSize = False
            txt_sodor.Font = titrfont
            txt_sodor.Height = 24


            txt_engeza.AutoSize = False
            txt_engeza.Font = titrfont
            txt_engeza.Height = 24

            txt_parvane.AutoSize = False
            txt_parvane.Font = titrfont
            txt_parvane.Height = 24

            txt_serial.AutoSize = False
            txt_serial.Font = titrfont
            txt_serial.Height = 24

            cmb_gno.AutoSize = False
            cmb_gno.Font = titrfont
            SetComboEditHeight(cmb_gno, 18)

            txt_gserial.AutoSize = False
            txt_gserial.Font = titrfont
            txt_gserial.Height = 24
            cmb_gsadere.AutoSize = False
            cmb_gsadere.Font = titrfont
            SetComboEditHeight(cmb_gsadere, 18)

            txt_gdate.AutoSize = False
            txt_gdate.Font = titrfont
            txt_gdate.Height = 24

            cmb_getebar.AutoSize = False
            cmb_getebar.Font = titrfont
            SetComboEditHeight(cmb_getebar, 18)

            cmb_khodro.AutoSize = False
            cmb_khodro.Font = titrfont
            SetComboEditHeight(cmb_khodro, 18)


            txt_pe1.AutoSize = False
            txt_pe1.Font = titrfont
            txt_pe1.Height = 24

            cmb_pe2.AutoSize = False
            cmb_pe2.Font = titrfont
            SetComboEditHeight(cmb_pe2, 18)

            txt_pekhodro.AutoSize = False
            txt_pekhodro.Font = titrfont
            txt_pekhodro.Height = 24


            txt_pe4.AutoSize = False
            txt_pe4.Font = titrfont
            txt_pe4.Height = 24


            txt_motor.AutoSize = False
            txt_motor.Font = titrfont
            txt_motor.Height = 24

            txt_shasi.AutoSize = False
            txt_shasi.Font = titrfont
            txt_shasi.Height = 24

            txt_model.AutoSize = False
            txt_model.Font = titrfont
            txt_model.Height = 24

            txt_tip.AutoSize = False
            txt_tip.Font = titrfont
            txt_tip.Height = 24

            txt_vin.AutoSize = False
            txt_vin.Font = titrfont
            txt_vin.Height = 24

            txt_cartesokht.AutoSize = False
            txt_cartesokht.Font = titrfont
            txt_cartesokht.Height = 24

            txt_zarfiat.AutoSize = False
            txt_zarfiat.Font = titrfont
            txt_zarfiat.Height = 24

            txt_datebime.AutoSize = False
            txt_datebime.Font = titrfont
            txt_datebime.Height = 24

            txt_datefani.AutoSize = False
            txt_datefani.Font = titrfont
            txt_datefani.Height = 24

            cmb_nosokht.AutoSize = False
            cmb_nosokht.Font = titrfont
            SetComboEditHeight(cmb_nosokht, 18)

            cmb_noepelak.AutoSize = False
            cmb_noepelak.Font = titrfont
            SetComboEditHeight(cmb_noepelak, 18)

            txt_sharh.AutoSize = False
            txt_sharh.Font = titrfont
            SetComboEditHeight(txt_sharh, 18)


            txt_bedehkar.AutoSize = False
            txt_bedehkar.Font = titrfont
            txt_bedehkar.Height = 24

            txt_bestankar.AutoSize = False
            txt_bestankar.Font = titrfont
            txt_bestankar.Height = 24

            txt_ghesabdate.AutoSize = False
            txt_ghesabdate.Font = titrfont
            txt_ghesabdate.Height = 24

            txt_tozih.AutoSize = False
            txt_tozih.Font = titrfont

        End If


        ' `SelectedIndex` assignments raise an error when a combo has fewer items than the index.
        ' Under resume-next those lines are passed over and later defaults still apply.
        On Error Resume Next

        cmb_semat.SelectedIndex = 0
        cmb_noename.SelectedIndex = 0

        cmb_rpt.SelectedIndex = 0

        ' For `semat` values 2, 3 and 4, seven tab pages are removed by their Name. The remaining
        ' pages and their order stay as designed.
        If semat = 2 Or semat = 3 Or semat = 4 Then
            TabControl1.TabPages.RemoveByKey("Tab_vahed")
            TabControl1.TabPages.RemoveByKey("Tab_par")
            TabControl1.TabPages.RemoveByKey("Tab_other")
            TabControl1.TabPages.RemoveByKey("Tab_madarek")
            TabControl1.TabPages.RemoveByKey("Tab_print")
            TabControl1.TabPages.RemoveByKey("Tab_mali")
            TabControl1.TabPages.RemoveByKey("Tab_mobasherin")
        End If

        ' Defaults apply only to a new record (`id` 0), so loaded records are not overwritten.
        ' Index 1 selects the second item of `cmb_daraje`, `cmb_etebar` and `cmb_vazyat`.
        If id = 0 Then
            cmb_sex.SelectedIndex = 0
            cmb_daraje.SelectedIndex = 1
            cmb_etebar.SelectedIndex = 1
            cmb_shakhs.SelectedIndex = 0
            cmb_vazyat.SelectedIndex = 1

            txt_sabti.Text = "-"

            ' Numbers are converted implicitly to text, so `txt_metr` shows "24" and
            ' `txt_shagelmard` shows "1".
            txt_metr.Text = 24
            txt_shagelmard.Text = 1
            txt_shagelzan.Text = 0
            txt_anbar.Text = 0
            txt_sard.Text = 0

            txt_parvane.Text = 1

        End If

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Selecting all text on entry lets typed digits replace the previous code.
    ''' </summary>
    Private Sub txt_codemeli_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_codemeli.GotFocus

        txt_codemeli.SelectAll()

    End Sub

    ''' <summary>
    ''' Filters keystrokes in the national-code box. `e.Handled = True` discards a character before
    ''' it reaches the text.
    ''' </summary>
    Private Sub txt_codemeli_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_codemeli.KeyPress

        ' A character passes if it appears in `keynum`, or if it is Enter (13), "." (46) or
        ' Backspace (8). Any other key is swallowed.
        If InStr(keynum, e.KeyChar) > 0 Or e.KeyChar = Chr(13) Or e.KeyChar = Chr(46) Or e.KeyChar = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Validates on leaving the box. An empty box is accepted silently so the user can move on
    ''' without entering a code.
    ''' </summary>
    Private Sub txt_codemeli_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_codemeli.LostFocus

        If txt_codemeli.Text = "" Then Exit Sub

        ' When `codemelli` rejects the text, the box is cleared after the warning, so an invalid
        ' code never stays in the field.
        If codemelli(txt_codemeli.Text) = False Then
            MsgBox(" کد ملی وارد شده صحیح نمی باشد ", MsgBoxStyle.Exclamation, "")
            txt_codemeli.Clear()
            Exit Sub
        End If

        ' The issue place is derived from the first three characters of the code. `Left` returns
        ' the whole text if it is shorter than 3.
        txt_sadere.Text = sadereh(Strings.Left(txt_codemeli.Text, 3).ToString)

        ' The duplicate check runs only for new records. Editing an existing record would
        ' otherwise match its own row.
        If id > 0 Then Exit Sub

        Try
            Dim conn As New OleDbConnection(oleconstring)
            ' The parameter is positional ("?"), so its name is ignored and only its value binds.
            ' The same parameter serves all three queries.
            Dim cmd As New OleDbCommand("select codemeli from table1 WHERE codemeli = ?", conn)
            cmd.Parameters.AddWithValue("@codemeli", txt_codemeli.Text)
            Dim da As New OleDbDataAdapter(cmd)

            ' `dtable` is shared form state, so it is emptied first. Rows from earlier use would
            ' otherwise count as duplicates.
            dtable.Clear()
            da.Fill(dtable)

            ' Changing `CommandText` on the same command redirects the adapter's select. Each
            ' `Fill` appends the matching rows into `dtable`, so the count covers `table1`,
            ' `sharik` and `mobasher` together.
            cmd.CommandText = "select codemeli from sharik WHERE codemeli = ?"
            da.Fill(dtable)
            cmd.CommandText = "select codemeli from mobasher WHERE codemeli = ?"
            da.Fill(dtable)

            ' Any row in any of the three tables triggers the warning, but the code is kept. A
            ' database error skips the warning entirely because the catch is empty.
            If dtable.Rows.Count > 0 Then MsgBox("کد ملی وارد شده قبلا در سیستم ثبت شده است", MsgBoxStyle.Exclamation, "")
            dtable.Clear()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Checks run one at a time in this order. The first failure shows its message, focuses that
    ''' control and stops, so only one problem is reported per click.
    ''' </summary>
    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save.Click


        ' `Len` counts characters, and `Len` of an empty text is 0. A selection shorter than 3
        ' characters counts as missing.
        If Len(cmb_sex.Text) < 3 Then
            MsgBox("  جنسیت مشخص نشده است", MsgBoxStyle.Exclamation, "")
            cmb_sex.Focus()
            Exit Sub
        End If

        ' Exactly 10 characters or more are required. Example: "123456789" (9) fails, "0012345678"
        ' (10) passes the length check.
        If Len(txt_codemeli.Text) < 10 Then
            MsgBox("  کد ملی درج نشده است  ", MsgBoxStyle.Exclamation, "")
            txt_codemeli.Focus()
            Exit Sub
        End If

        If Len(txt_nam.Text) < 3 Then
            MsgBox("  نام فرد درج نشده است  ", MsgBoxStyle.Exclamation, "")
            txt_nam.Focus()
            Exit Sub
        End If

        If Len(txt_namkha.Text) < 3 Then
            MsgBox("  نام خانوادگی فرد درج نشده است  ", MsgBoxStyle.Exclamation, "")
            txt_namkha.Focus()
            Exit Sub
        End If

        ' The birth date also needs at least 10 characters, so a shorter date string is rejected
        ' before saving.
        If Len(txt_tavalod.Text) < 10 Then
            MsgBox("  تاریخ تولد درج نشده است  ", MsgBoxStyle.Exclamation, "")
            txt_tavalod.Focus()
            Exit Sub
        End If

        If Len(txt_shenas.Text) < 1 Then
            MsgBox("  شماره شناسنامه درج نشده است  ", MsgBoxStyle.Exclamation, "")
            txt_shenas.Focus()
            Exit Sub
        End If

        If Len(txt_namped.Text) < 3 Then
            MsgBox("  نام پدر درج نشده است  ", MsgBoxStyle.Exclamation, "")
            txt_namped.Focus()
            Exit Sub
        End If

        If Len(txt_sadere.Text) < 2 Then
            MsgBox("  محل صدور شناسنامه درج نشده است  ", MsgBoxStyle.Exclamation, "")
            txt_sadere.Focus()
            Exit Sub
        End If

        If Len(cmb_tahsil.Text) < 3 Then
            MsgBox("  میزان تحصیلات درج نشده است  ", MsgBoxStyle.Exclamation, "")
            cmb_tahsil.Focus()
            Exit Sub
        End If


        If Len(cmb_tahol.Text) < 3 Then
            MsgBox("  وضعیت تاهل درج نشده است  ", MsgBoxStyle.Exclamation, "")
            cmb_tahol.Focus()
            Exit Sub
        End If

        If Len(txt_ttahol.Text) < 1 Then
            MsgBox("  تعداد افراد تحت تکفل درج نشده است  ", MsgBoxStyle.Exclamation, "")
            txt_ttahol.Focus()
            Exit Sub
        End If

        ' Both phone fields need at least 7 characters. Example: "123456" (6) fails.
        If Len(txt_telvahed.Text) < 7 Then
            MsgBox("  شماره تلفن تماس درج نشده است  ", MsgBoxStyle.Exclamation, "")
            txt_telvahed.Focus()
            Exit Sub
        End If

        If Len(txt_telmanzel.Text) < 7 Then
            MsgBox("  شماره تلفن منزل درج نشده است  ", MsgBoxStyle.Exclamation, "")
            txt_telmanzel.Focus()
            Exit Sub
        End If


        ' The mobile number needs 11 characters or more, one more than the national code.
        If Len(txt_mobil.Text) < 11 Then
            MsgBox("  شماره تلفن همراه درج نشده است  ", MsgBoxStyle.Exclamation, "")
            txt_mobil.Focus()
            Exit Sub
        End If

        If Len(cmb_vazyat.Text) < 1 Then
            MsgBox("  وضعیت پرونده درج نشده است  ", MsgBoxStyle.Exclamation, "")
            cmb_vazyat.Focus()
            Exit Sub
        End If

        If Len(cmb_etebar.Text) < 1 Then
            MsgBox("  اعتبار مجوز درج نشده است  ", MsgBoxStyle.Exclamation, "")
            cmb_etebar.Focus()
            Exit Sub

        End If

        ' `btn_save` and `TabControl1` are disabled before the worker starts. A second click would
        ' otherwise call `RunWorkerAsync` while the worker is busy, which raises an exception.
        Cursor = Cursors.AppStarting
        btn_save.Enabled = False
        TabControl1.Enabled = False

        ' Turning off the cross-thread check lets the worker's code read and set this form's
        ' controls from its own thread without an exception.
        CheckForIllegalCrossThreadCalls = False

        ' The save runs on a background thread from here, and this handler returns at once.
        BackgroundWorker2.RunWorkerAsync()

    End Sub


End Class
