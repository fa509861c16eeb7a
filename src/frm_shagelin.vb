' Edits one person record stored in either the sharik or mobasher table, chosen by semat, and ties
' it to a table1 row through id. The caller sets id, id0 and semat. For an existing record it also
' calls open, which loads the record and its table1 row into dtable and fills the controls. An id0
' of zero means the record has not been stored yet. Saving checks field lengths, inserts or
' updates, captures the new id0 and sets a flag in table1. The photo is a JPEG under datapath\pics
' named after the codemeli value, and the letter button passes record data to frm_andikator.
Imports System.IO
Imports System.Data.OleDb

Public Class frm_shagelin
    ''' <summary>
    ''' id is written into the record and selects the matching table1 row. id0 is the record's key
    ''' in its own table and stays zero until a save or open supplies it. semat picks the table (2
    ''' means sharik, any other value means mobasher) and is also stored as a column.
    ''' </summary>
    Public id, id0, semat As Integer
    ''' <summary>
    ''' Set only by btn_save_Click and open, so btn_del_Click relies on one of them having run
    ''' first.
    ''' </summary>
    Private tablename As String
    ''' <summary>
    ''' Shared by open and btn_addname_Click. After open, row 0 holds the record and row 1 holds the
    ''' table1 row for id.
    ''' </summary>
    Private dtable As New DataTable
    ''' <summary>
    ''' File name stem of the photo under datapath\pics. open and each successful save set it from
    ''' codemeli, so upload, scan and load all use the same file.
    ''' </summary>
    Dim picid As String

    ''' <summary>
    ''' Checks each field in order, stops at the first one that fails and focuses it, and writes
    ''' nothing until every check passes. The checks test length only. For example, a mobile entry
    ''' of 10 characters fails the 11-character minimum.
    ''' </summary>
    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save.Click
        If Len(cmb_sex.Text) < 3 Then
            MsgBox("  جنسیت مشخص نشده است", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "")
            cmb_sex.Focus()
            Exit Sub
        End If
        If Len(txt_codemeli.Text) < 10 Then
            MsgBox("  کد ملی درج نشده است  ", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "")
            txt_codemeli.Focus()
            Exit Sub
        End If

        If Len(txt_nam.Text) < 3 Then
            MsgBox("  نام فرد درج نشده است  ", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "")
            txt_nam.Focus()
            Exit Sub
        End If
        If Len(txt_namkha.Text) < 3 Then
            MsgBox("  نام خانوادگی فرد درج نشده است  ", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "")
            txt_namkha.Focus()
            Exit Sub
        End If
        If Len(txt_tavalod.Text) < 10 Then
            MsgBox("  تاریخ تولد درج نشده است  ", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "")
            txt_tavalod.Focus()
            Exit Sub
        End If
        If Len(txt_shenas.Text) < 1 Then
            MsgBox("  شماره شناسنامه درج نشده است  ", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "")
            txt_shenas.Focus()
            Exit Sub
        End If
        If Len(txt_namped.Text) < 3 Then
            MsgBox("  نام پدر درج نشده است  ", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "")
            txt_namped.Focus()
            Exit Sub
        End If

        If Len(txt_sadere.Text) < 2 Then
            MsgBox("  محل صدور شناسنامه درج نشده است  ", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "")
            txt_sadere.Focus()
            Exit Sub
        End If
        If Len(cmb_tahsil.Text) < 3 Then
            MsgBox("  میزان تحصیلات درج نشده است  ", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "")
            cmb_tahsil.Focus()
            Exit Sub
        End If
        If Len(txt_telmanzel.Text) < 7 Then
            MsgBox("  شماره تلفن منزل درج نشده است  ", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "")
            txt_telmanzel.Focus()
            Exit Sub
        End If
        If Len(txt_mobil.Text) < 11 Then
            MsgBox("  شماره تلفن همراه درج نشده است  ", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "")
            txt_mobil.Focus()
            Exit Sub
        End If
        ' Uses the same rule as open, so a record is read from and written to the same table.
        If semat = 2 Then
            tablename = "sharik"
        Else
            tablename = "mobasher"
        End If

        Try
            Dim oleconn As New OleDb.OleDbConnection(oleconstring)
            ' The command starts as an INSERT. For an existing record (id0 not zero) its text is
            ' replaced by an UPDATE with the same column order, so one parameter list serves both.
            Dim olecmd As New OleDb.OleDbCommand("insert into " + tablename + " (id,sex,nam,namkha,namped,codemeli,shenas,se1,se2,se3,tavalod,sadere,tahsil,semat,telmanzel,mobil) Values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?) ", oleconn)
            If id0 <> 0 Then
                ' The value holds no wildcard, so LIKE matches only rows whose id0 equals the
                ' form's id0.
                olecmd.CommandText = "UPDATE " & tablename & " SET id=?,sex=?,nam=?,namkha=?,namped=?,codemeli=?,shenas=?,se1=?,se2=?,se3=?,tavalod=?,sadere=?,tahsil=?,semat=?,telmanzel=?,mobil=? WHERE id0 like '" & id0 & "'"
            End If

            ' OleDb binds ? placeholders by position and ignores the names. These Add calls must
            ' stay in the same order as the column lists in both statements above.
            olecmd.Parameters.Clear()
            olecmd.Parameters.AddWithValue("id", id)
            olecmd.Parameters.AddWithValue("sex", cmb_sex.Text)
            olecmd.Parameters.AddWithValue("nam", txt_nam.Text)
            olecmd.Parameters.AddWithValue("namkha", txt_namkha.Text)
            olecmd.Parameters.AddWithValue("namped", txt_namped.Text)
            olecmd.Parameters.AddWithValue("codemeli", txt_codemeli.Text)
            olecmd.Parameters.AddWithValue("shenas", txt_shenas.Text)
            olecmd.Parameters.AddWithValue("se1", txt_se1.Text)
            olecmd.Parameters.AddWithValue("se2", txt_se2.Text)
            olecmd.Parameters.AddWithValue("se3", txt_se3.Text)
            olecmd.Parameters.AddWithValue("tavalod", txt_tavalod.Text)
            olecmd.Parameters.AddWithValue("sadere", txt_sadere.Text)
            olecmd.Parameters.AddWithValue("tahsil", cmb_tahsil.Text)
            olecmd.Parameters.AddWithValue("semat", semat)
            olecmd.Parameters.AddWithValue("telmanzel", txt_telmanzel.Text)
            olecmd.Parameters.AddWithValue("mobil", txt_mobil.Text)

            ' The connection stays open across all statements below because @@IDENTITY is scoped
            ' to the connection that made the insert.
            oleconn.Open()
            olecmd.ExecuteNonQuery()
            ' After an insert, id0 takes the new key. Later clicks on save then take the UPDATE
            ' path instead of inserting again.
            If id0 = 0 Then
                olecmd.CommandText = "SELECT @@IDENTITY"
                id0 = olecmd.ExecuteScalar()
            End If
            ' Sets the table1 column that has the same name as the record's table to 'True' for
            ' this id. For example, semat 2 sets table1.sharik on the row whose id matches.
            olecmd.CommandText = "UPDATE table1 SET " & tablename & "='True' WHERE id like '" & id & "'"
            olecmd.ExecuteNonQuery()
            oleconn.Close()
            oleconn.Dispose()
            olecmd.Dispose()
            ' Keeps the photo name in step with a codemeli value that this save may have changed.
            picid = txt_codemeli.Text
            MsgBox("عملیات ذخیره سازی اطلاعات با موفقیت به پایان رسید", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "")


        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub
    ''' <summary>
    ''' Called by the owner before an existing record is shown, and by btn_addname_Click to refresh
    ''' dtable. Any error, including a missing row, is reported in a message box and the controls
    ''' are left as they were.
    ''' </summary>
    Public Sub open()
        Try
            If semat = 2 Then
                tablename = "sharik"
            Else
                tablename = "mobasher"
            End If
            Dim oleconn As New OleDb.OleDbConnection(oleconstring)
            Dim oleda As New OleDbDataAdapter("SELECT * FROM " & tablename & " WHERE (id0 LIKE '" & id0 & "')", oleconn)
            dtable.Clear()
            ' Reset also drops the columns from the previous load, so the schema is rebuilt from
            ' these two queries.
            dtable.Reset()
            oleda.Fill(dtable)

            oleda.SelectCommand.CommandText = "SELECT * FROM table1 WHERE (id LIKE '" & id & "')"
            ' The second Fill appends the table1 row and adds its columns to dtable, leaving the
            ' record's columns empty in that row. Rows(0) is the record only when the first query
            ' found a match.
            oleda.Fill(dtable)
            oleconn.Dispose()
            oleda.Dispose()

            picid = dtable.Rows(0)("codemeli").ToString
            cmb_sex.Text = dtable.Rows(0)("sex").ToString
            txt_codemeli.Text = dtable.Rows(0)("codemeli").ToString
            txt_nam.Text = dtable.Rows(0)("nam").ToString
            txt_namkha.Text = dtable.Rows(0)("namkha").ToString
            txt_namped.Text = dtable.Rows(0)("namped").ToString
            txt_tavalod.Text = dtable.Rows(0)("tavalod").ToString
            txt_shenas.Text = dtable.Rows(0)("shenas").ToString
            txt_se1.Text = dtable.Rows(0)("se1").ToString
            txt_se2.Text = dtable.Rows(0)("se2").ToString
            txt_se3.Text = dtable.Rows(0)("se3").ToString
            txt_sadere.Text = dtable.Rows(0)("sadere").ToString
            cmb_tahsil.Text = dtable.Rows(0)("tahsil").ToString
            txt_telmanzel.Text = dtable.Rows(0)("telmanzel").ToString
            txt_mobil.Text = dtable.Rows(0)("mobil").ToString

            ' Copying into a new Bitmap detaches the image from the stream. The file can then be
            ' closed here and later overwritten by upload or scan.
            If File.Exists(datapath + "\pics\" + picid + ".jpg") Then
                Dim fs As New FileStream(datapath + "\pics\" + picid + ".jpg", FileMode.Open, FileAccess.Read)
                PictureBox1.Image = New Bitmap(Image.FromStream(fs))
                fs.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    ''' <summary>
    ''' Selecting all on focus lets typing replace the current value. Every other GotFocus handler
    ''' below does the same.
    ''' </summary>
    Private Sub txt_codemeli_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_codemeli.GotFocus
        Me.txt_codemeli.SelectAll()
    End Sub

    ''' <summary>
    ''' Accepts only characters found in keynum, plus Enter, period and Backspace; all other keys
    ''' are swallowed. The same filter is repeated for txt_se1, txt_se2, txt_shenas, txt_tavalod,
    ''' txt_telmanzel and txt_mobil.
    ''' </summary>
    Private Sub txt_codemeli_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_codemeli.KeyPress
        If InStr(keynum, e.KeyChar, CompareMethod.Binary) > 0 Or e.KeyChar = Chr(13) Or e.KeyChar = "." Or e.KeyChar = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' An empty box is left alone. If codemelli rejects the text, the box is cleared. Otherwise the
    ''' first three characters are passed to sadereh and its result fills txt_sadere.
    ''' </summary>
    Private Sub txt_codemeli_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_codemeli.LostFocus
        If txt_codemeli.Text = "" Then
            Exit Sub
        End If
        If codemelli(txt_codemeli.Text) = False Then
            MsgBox(" کد ملی وارد شده صحیح نمی باشد ", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "")
            txt_codemeli.Clear()
            Exit Sub
        End If
        txt_sadere.Text = sadereh(Strings.Left(txt_codemeli.Text, 3).ToString)
    End Sub

    ''' <summary>
    ''' Works only once id0 is set, meaning the record was saved or opened, so picid names the right
    ''' file. ResizePhoto writes the chosen image to that path, and the result is then reloaded into
    ''' PictureBox1.
    ''' </summary>
    Private Sub btn_uploadpic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_uploadpic.Click
        Try
            If id0 = 0 Then Exit Sub
            If Not Directory.Exists(datapath + "\pics") Then
                Directory.CreateDirectory(datapath + "\pics")
            End If
            If Me.OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ResizePhoto(OpenFileDialog1.FileName, datapath + "\pics\" + picid + ".jpg", 100, 50)
                Dim fs As New FileStream(datapath + "\pics\" + picid + ".jpg", FileMode.Open)
                PictureBox1.Image = New Bitmap(Image.FromStream(fs))
                fs.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the upload button, except that scan produces the file at the photo path.
    ''' </summary>
    Private Sub btn_scanpic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_scanpic.Click
        Try
            If id0 = 0 Then Exit Sub
            If Not Directory.Exists(datapath + "\pics") Then
                Directory.CreateDirectory(datapath + "\pics")
            End If
            scan(datapath + "\pics\" + picid + ".jpg", 100, 50)
            Dim fs As New FileStream(datapath + "\pics\" + picid + ".jpg", FileMode.Open)
            PictureBox1.Image = New Bitmap(Image.FromStream(fs))
            fs.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the record row from tablename only. The table1 flag set by save is not changed, and
    ''' the form closes after the message.
    ''' </summary>
    Private Sub btn_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_del.Click
        Try
            If id0 = 0 Then Exit Sub
            Dim oleconn As New OleDb.OleDbConnection(oleconstring)
            Dim olecmd As New OleDb.OleDbCommand("delete from " & tablename & " WHERE id0 like '" & id0 & "'", oleconn)

            oleconn.Open()
            olecmd.ExecuteNonQuery()
            oleconn.Close()
            MsgBox("عملیات حذف اطلاعات با موفقیت به پایان رسید", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "")
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    ''' <summary>
    ''' Requires the ins flag and a stored record, then calls open so dtable holds fresh data before
    ''' the letter text is built from it.
    ''' </summary>
    Private Sub btn_addname_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_addname.Click
        Try
            If ins = False Then
                MsgBox("شما دسترسی به این بخش ندارید", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "")
                Exit Sub
            End If
            If id0 = 0 Then
                MsgBox("  این پرونده هنوز ثبت نشده است", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "")
                Exit Sub
            End If

            Call open()

            Dim frm As New frm_andikator
            frm.parvande = id
            Dim azian As String
            ' The title placed before the name follows the stored sex value.
            If dtable.Rows(0)("sex").ToString = "خانم" Then
                azian = "خانم "
            Else

                azian = "آقای "
            End If

            Dim oleconn As New OleDb.OleDbConnection(oleconstring)
            ' ExecuteScalar returns the id from the first row of idandi, and the letter number is
            ' that value plus one. For example, 41 gives 42.
            Dim olecmd As New OleDb.OleDbCommand("select id from idandi", oleconn)
            oleconn.Open()

            frm.txt_shomare.Text = olecmd.ExecuteScalar + 1
            frm.lab_id.Text = frm.txt_shomare.Text
            oleconn.Close()
            frm.lab_date.Text = shamsidate()
            frm.txt_tarikh.Text = shamsidate()
            frm.txt_saheb.Text = ""
            frm.txt_mozo.Text = ""
            frm.txt_matn.Text = ""
            ' The selected cmb_noename index sets the recipient, subject, body and Word template.
            ' Each block tests its own index. An index outside 0 to 4 leaves the three text fields
            ' blank and no template set.
            If cmb_noename.SelectedIndex = 0 Then
                frm.txt_saheb.Text = "دایره تشخیص هویت اداره آگاهی"
                frm.txt_mozo.Text = "اخذ گواهی عدم سوء پیشینه کیفری"
                frm.txt_matn.Text = "احتراما بدینوسیله " & azian & dtable.Rows(0)("nam") & " " & dtable.Rows(0)("namkha") & " به کد ملی " & dtable.Rows(0)("codemeli") & "به همراه مدارک پیوستی جهت اخذ گواهی عدم سوء پیشینه کیفری به حضور معرفی می گردند. "
                frm.template = "a5.doc"
                frm.picname = dtable.Rows(0)("codemeli").ToString
            End If
            If cmb_noename.SelectedIndex = 1 Then

                frm.txt_saheb.Text = "بهداری نیروی انتظامی کلینیک کوثر"
                frm.txt_mozo.Text = "انجام آزمایش تست مرفین"

                frm.txt_matn.Text = "احتراما بدینوسیله " & azian & dtable.Rows(0)("nam") & " " & dtable.Rows(0)("namkha") & " به کد ملی " & dtable.Rows(0)("codemeli") & "جهت انجام آزمایش تست مرفین به حضور معرفی می گردند لذا خواهشمند است نسبت به ارسال نتیجه آزمایش تست مرفین  نامبرده به این اتحادیه اقدامات لازم را معمول فرمائید."
                frm.template = "a5.doc"
                frm.picname = dtable.Rows(0)("codemeli").ToString

            End If
            If cmb_noename.SelectedIndex = 2 Then

                frm.txt_saheb.Text = "اداره نظارت بر اماکن عمومی استان"
                frm.txt_mozo.Text = "معرفی به پلیس نظارت بر اماکن عمومی"
                frm.txt_matn.Text = "معرفی " & azian & dtable.Rows(0)("nam") & " " & dtable.Rows(0)("namkha") & " به اداره نظارت بر اماکن عمومی"
                frm.template = "moarefi.doc"
                frm.picname = dtable.Rows(0)("codemeli").ToString

            End If
            If cmb_noename.SelectedIndex = 3 Then

                frm.txt_saheb.Text = "اداره نظارت بر اماکن عمومی استان"
                frm.txt_mozo.Text = "تعهد"

                frm.txt_matn.Text = "تعهد " & azian & dtable.Rows(0)("nam") & " " & dtable.Rows(0)("namkha")
                frm.template = "tahod.doc"
                frm.picname = dtable.Rows(0)("codemeli").ToString

            End If
            If cmb_noename.SelectedIndex = 4 Then
                frm.txt_saheb.Text = "اداره کل آموزش فنی و حرفه ای  استان"
                frm.txt_mozo.Text = "معرفی به آزمون"

                ' This body reads raste from Rows(1), the table1 row that open appended. It fails
                ' if no table1 row matched id.
                frm.txt_matn.Text = "احتراما بدینوسیله " & azian & dtable.Rows(0)("nam") & " " & dtable.Rows(0)("namkha") & " به کد ملی " & dtable.Rows(0)("codemeli") & " جهت آزمون در رسته " & dtable.Rows(1)("raste") & " به حضور معرفی می گردند لذا خواهشمند است نسبت به ارسال نتیجه آزمون فنی نامبرده به این اتحادیه اقدامات لازم را معمول فرمائید."

                frm.template = "a5.doc"
                frm.picname = dtable.Rows(0)("codemeli").ToString
            End If

            ' The letter form always receives the record's id, whichever letter type was chosen.
            frm.txt_parvande.Text = id

            frm.cmb_noename.SelectedIndex = 0
            ' Shown modally with this form as owner, so this form waits until the letter form
            ' closes.
            frm.ShowDialog(Me)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    ''' <summary>
    ''' Escape closes the form, and Enter becomes Tab in every control because it is handled before
    ''' the focus checks. Up and Down move focus backward and forward, except in cmb_sex, txt_se3
    ''' and cmb_tahsil, where the early exits leave the arrow keys to the control.
    ''' </summary>
    Private Sub frm_shagelin_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If cmb_sex.Focused = True Then Exit Sub
        If txt_se3.Focused = True Then Exit Sub
        If cmb_tahsil.Focused = True Then Exit Sub
        If e.KeyCode = Keys.Down Then
            SendKeys.Send("{TAB}")
        End If
        If e.KeyCode = Keys.Up Then
            SendKeys.Send("+{TAB}")
        End If

    End Sub

    ''' <summary>
    ''' A new record starts input at codemeli, which in turn moves focus on to the name field.
    ''' </summary>
    Private Sub frm_shagelin_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If id0 = 0 Then
            txt_codemeli.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A new record gets the first sex entry, so the sex length check in save passes without user
    ''' action.
    ''' </summary>
    Private Sub frm_shagelin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If id0 = 0 Then
            cmb_sex.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Once the text passes 9 characters and codemelli accepts it, focus moves to txt_nam. That
    ''' fires LostFocus, which checks the code again and fills txt_sadere. For example, typing the
    ''' tenth character of a valid code triggers this jump.
    ''' </summary>
    Private Sub txt_codemeli_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_codemeli.TextChanged
        If Len(txt_codemeli.Text) > 9 Then
            If codemelli(txt_codemeli.Text) = True Then
                txt_nam.Focus()
            End If
        End If
    End Sub


    Private Sub txt_se1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_se1.GotFocus
        Me.txt_se1.SelectAll()
    End Sub

    Private Sub txt_se1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_se1.KeyPress
        If InStr(keynum, e.KeyChar, CompareMethod.Binary) > 0 Or e.KeyChar = Chr(13) Or e.KeyChar = "." Or e.KeyChar = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' After 6 characters, focus moves to txt_se2.
    ''' </summary>
    Private Sub txt_se1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_se1.TextChanged
        If Len(txt_se1.Text) = 6 Then
            txt_se2.Focus()
        End If
    End Sub

    Private Sub txt_se2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_se2.GotFocus
        Me.txt_se2.SelectAll()
    End Sub

    Private Sub txt_se2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_se2.KeyPress
        If InStr(keynum, e.KeyChar, CompareMethod.Binary) > 0 Or e.KeyChar = Chr(13) Or e.KeyChar = "." Or e.KeyChar = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' After 2 characters, focus moves to txt_se3.
    ''' </summary>
    Private Sub txt_se2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_se2.TextChanged
        If Len(txt_se2.Text) = 2 Then
            txt_se3.Focus()
        End If
    End Sub

    Private Sub txt_nam_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_nam.GotFocus
        Me.txt_nam.SelectAll()
    End Sub

    Private Sub txt_nam_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_nam.KeyPress
        ' Same filter pattern, but based on keyfa and also allowing a space. It is repeated for
        ' txt_namkha, txt_namped, txt_sadere and txt_se3.
        If InStr(keyfa, e.KeyChar, CompareMethod.Binary) > 0 Or e.KeyChar = Chr(13) Or e.KeyChar = "." Or e.KeyChar = Chr(8) Or e.KeyChar = " " Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_namkha_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_namkha.GotFocus
        Me.txt_namkha.SelectAll()
    End Sub

    Private Sub txt_namkha_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_namkha.KeyPress
        If InStr(keyfa, e.KeyChar, CompareMethod.Binary) > 0 Or e.KeyChar = Chr(13) Or e.KeyChar = "." Or e.KeyChar = Chr(8) Or e.KeyChar = " " Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_namped_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_namped.GotFocus
        Me.txt_namped.SelectAll()
    End Sub

    Private Sub txt_namped_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_namped.KeyPress
        If InStr(keyfa, e.KeyChar, CompareMethod.Binary) > 0 Or e.KeyChar = Chr(13) Or e.KeyChar = "." Or e.KeyChar = Chr(8) Or e.KeyChar = " " Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_shenas_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_shenas.GotFocus
        Me.txt_shenas.SelectAll()
    End Sub

    Private Sub txt_shenas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_shenas.KeyPress
        If InStr(keynum, e.KeyChar, CompareMethod.Binary) > 0 Or e.KeyChar = Chr(13) Or e.KeyChar = "." Or e.KeyChar = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_tavalod_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_tavalod.GotFocus
        Me.txt_tavalod.SelectAll()
    End Sub

    Private Sub txt_tavalod_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_tavalod.KeyPress
        If InStr(keynum, e.KeyChar, CompareMethod.Binary) > 0 Or e.KeyChar = Chr(13) Or e.KeyChar = "." Or e.KeyChar = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_sadere_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_sadere.GotFocus
        Me.txt_sadere.SelectAll()
    End Sub

    Private Sub txt_sadere_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_sadere.KeyPress
        If InStr(keyfa, e.KeyChar, CompareMethod.Binary) > 0 Or e.KeyChar = Chr(13) Or e.KeyChar = "." Or e.KeyChar = Chr(8) Or e.KeyChar = " " Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_se3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_se3.GotFocus
        Me.txt_se3.SelectAll()
    End Sub

    Private Sub txt_se3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_se3.KeyPress
        If InStr(keyfa, e.KeyChar, CompareMethod.Binary) > 0 Or e.KeyChar = Chr(13) Or e.KeyChar = "." Or e.KeyChar = Chr(8) Or e.KeyChar = " " Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_telmanzel_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_telmanzel.GotFocus
        Me.txt_telmanzel.SelectAll()
    End Sub

    Private Sub txt_telmanzel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_telmanzel.KeyPress
        If InStr(keynum, e.KeyChar, CompareMethod.Binary) > 0 Or e.KeyChar = Chr(13) Or e.KeyChar = "." Or e.KeyChar = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_mobil_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_mobil.GotFocus
        Me.txt_mobil.SelectAll()
    End Sub

    Private Sub txt_mobil_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_mobil.KeyPress
        If InStr(keynum, e.KeyChar, CompareMethod.Binary) > 0 Or e.KeyChar = Chr(13) Or e.KeyChar = "." Or e.KeyChar = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Swallowing every key press means the text changes only through list selection or code. The
    ''' save check then sees only list entries.
    ''' </summary>
    Private Sub cmb_sex_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmb_sex.KeyPress
        e.Handled = True
    End Sub

    Private Sub cmb_tahsil_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmb_tahsil.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Opens the JPEG named after the current codemeli box text with the system's default handler
    ''' for that file type. Any failure, such as a missing file, is ignored silently.
    ''' </summary>
    Private Sub PictureBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.DoubleClick
        Try
            System.Diagnostics.Process.Start(datapath + "\pics\" + txt_codemeli.Text + ".jpg")
        Catch ex As Exception

        End Try
    End Sub
End Class
