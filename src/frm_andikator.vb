' Edits one letter record in the andikator table: it validates the form, inserts or updates the
' row, manages numbered JPEG attachments and fills a Word template for viewing or printing. The
' public id field drives everything: 0 means the letter is not yet saved, so saving takes a new
' number from the idandi counter and inserts, while a nonzero id updates the row and allows
' scanning and uploading. open() expects id to be set first; it fills the controls from the row
' and lists the attachments through loadpeyvast. Attachments are stored as
' datapath\docs\<id>-<n>.jpg, and the list shows those file names so double-click and delete can
' rebuild each path.
Imports System.IO
Imports System.Data.OleDb

Public Class frm_andikator
    ''' <summary>
    ''' Letter number; 0 (Nothing for an Integer) marks a letter that has not been saved, which
    ''' every id = Nothing check relies on.
    ''' </summary>
    Public id As Integer
    Public parvande As String
    ''' <summary>
    ''' Word template file name under datapath\templates, either a4.doc or a5.doc via chk_A4; it is
    ''' saved with the letter and read back by open().
    ''' </summary>
    Public template As String
    ''' <summary>
    ''' Base name of an image in datapath\pics that printdoc adds to the document; ".jpg" is
    ''' appended there.
    ''' </summary>
    Public picname As String
    ''' <summary>
    ''' Holds either the INSERT or the UPDATE statement chosen in btn_save_Click.
    ''' </summary>
    Dim cmdstr As String = ""
    Dim Word As Microsoft.Office.Interop.Word.Application
    Dim Doc As Microsoft.Office.Interop.Word.Document
    Dim dt As New DataTable
    Dim dtable As New DataTable
    Dim dtable2 As New DataTable
    Dim ImgList As New ImageList() With {.ImageSize = New Size(24, 24)}

    Private Sub btn_word_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_word.Click
        printdoc(True)
    End Sub

    Private Sub btn_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_print.Click
        printdoc(False)
    End Sub

    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save.Click
        ' Each required text box needs at least three characters and the date must pass IsShamsi;
        ' the first failure focuses its control and stops the save.
        If Len(txt_shomare.Text) < 3 Then
            MsgBox("  شماره نامه مشخص نشده است", MsgBoxStyle.Exclamation, "")
            txt_shomare.Focus()
            Exit Sub
        End If
        If IsShamsi(txt_tarikh.Text) = False Then
            MsgBox("  تاریخ نامه مشخص نشده است", MsgBoxStyle.Exclamation, "")
            txt_tarikh.Focus()
            Exit Sub
        End If
        If Len(txt_saheb.Text) < 3 Then
            MsgBox("  صاحب نامه مشخص نشده است", MsgBoxStyle.Exclamation, "")
            txt_saheb.Focus()
            Exit Sub
        End If
        If Len(txt_mozo.Text) < 3 Then
            MsgBox("  موضوع نامه مشخص نشده است", MsgBoxStyle.Exclamation, "")
            txt_mozo.Focus()
            Exit Sub
        End If

        If Len(txt_matn.Text) < 3 Then
            MsgBox("  متن نامه مشخص نشده است", MsgBoxStyle.Exclamation, "")
            txt_matn.Focus()
            Exit Sub
        End If
        ' A failed insert puts back id 0, so the next save inserts the letter under a new number.
        Dim oldid As Integer = id
        Try
            Dim cn As New OleDbConnection(oleconstring)
            ' A new letter gets its number here; an existing one keeps its id and is updated in
            ' place.
            If id = Nothing Then


                'id
                Dim cmd1 As New OleDbCommand("select id from idandi", cn)
                ' The counter is read and bumped by one, e.g. idandi holding 41 gives this letter
                ' 42 and shows it in lab_id.
                cn.Open() : id = CInt(cmd1.ExecuteScalar + 1) : lab_id.Text = id
                ' The counter is written back before the letter row is inserted, so it stays
                ' advanced even when the insert below fails.
                Dim cmd As New OleDbCommand("UPDATE idandi SET id=" & id, cn)
                cmd.ExecuteNonQuery()
                cn.Close()

                cmdstr = "insert into andikator (id,[date],sr,shomare,tarikh,saheb,mozo,matn,parvande,username,template,picname) Values (?,?,?,?,?,?,?,?,?,?,?,?) "
            Else
                ' The UPDATE sets id to its current value so the same twelve parameters serve both
                ' statements.
                cmdstr = "UPDATE andikator SET id=?,[date]=?,sr=?,shomare=?,tarikh=?,saheb=?,mozo=?,matn=?,parvande=?,username=?,template=?,picname=? WHERE id like '" & id & "'"
            End If

            Dim cmdsave As New OleDbCommand(cmdstr, cn)

            Dim sr As String = "S"
            ' Combo index 1 stores "R"; any other index stores "S". open() maps these two codes
            ' back to indexes 1 and 0.
            If cmb_noename.SelectedIndex = 1 Then sr = "R"
            ' OleDb binds "?" placeholders by position, so these values must be added in the same
            ' order as the columns in both statements.
            cmdsave.Parameters.Clear()
            cmdsave.Parameters.AddWithValue("id", id)
            cmdsave.Parameters.AddWithValue("date", lab_date.Text)
            cmdsave.Parameters.AddWithValue("sr", sr)
            cmdsave.Parameters.AddWithValue("shomare", txt_shomare.Text)
            cmdsave.Parameters.AddWithValue("tarikh", txt_tarikh.Text)
            cmdsave.Parameters.AddWithValue("saheb", txt_saheb.Text)
            cmdsave.Parameters.AddWithValue("mozo", txt_mozo.Text)
            cmdsave.Parameters.AddWithValue("matn", txt_matn.Text)
            cmdsave.Parameters.AddWithValue("parvande", txt_parvande.Text)
            cmdsave.Parameters.AddWithValue("username", username)
            cmdsave.Parameters.AddWithValue("template", template)
            cmdsave.Parameters.AddWithValue("picname", picname)
            ' The connection was closed after the counter update, so it is opened again for the
            ' save.
            cn.Open()
            cmdsave.ExecuteNonQuery()
            cn.Close()
            'پيغام موفقيت عمليات ذخيره سازي اطلاعات
            MsgBox("عمليات ذخيره سازي اطلاعات با موفقيت به پايان رسيد", MsgBoxStyle.Information, "")
        Catch ex As Exception
            id = oldid
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    Sub open()
        Try
            Dim cn As New OleDbConnection(oleconstring)
            ' Reads the row for the current id; when no row matches, Rows(0) below throws and the
            ' catch shows the message.
            Dim da As New OleDbDataAdapter("SELECT * FROM andikator WHERE (id LIKE '" & id & "')", cn)
            Dim table As New DataTable
            table.Clear()
            table.Reset()
            da.Fill(table)
            cn.Dispose()
            da.Dispose()
            ' A code other than "S" or "R" leaves the combo as it was.
            If table.Rows(0).Item("sr") = "S" Then cmb_noename.SelectedIndex = 0

            If table.Rows(0).Item("sr") = "R" Then cmb_noename.SelectedIndex = 1
            lab_id.Text = table.Rows(0).Item("id").ToString
            lab_date.Text = table.Rows(0).Item("date").ToString
            txt_shomare.Text = table.Rows(0).Item("shomare").ToString
            txt_tarikh.Text = table.Rows(0).Item("tarikh").ToString
            txt_saheb.Text = table.Rows(0).Item("saheb").ToString
            txt_mozo.Text = table.Rows(0).Item("mozo").ToString
            txt_matn.Text = table.Rows(0).Item("matn").ToString
            txt_parvande.Text = table.Rows(0).Item("parvande").ToString
            template = table.Rows(0).Item("template").ToString
            picname = table.Rows(0).Item("picname").ToString
            parvande = table.Rows(0).Item("parvande").ToString
            ' Only a4.doc ticks the box, which also re-sets template through
            ' chk_A4_CheckedChanged; any other value leaves the box unchanged.
            If template = "a4.doc" Then
                chk_A4.Checked = True
            End If


            ' Attachments are listed only after a successful load, since they are looked up by id.
            loadpeyvast()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try

    End Sub

    Private Sub btn_serch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_serch.Click
        On Error Resume Next
        ' Users without ins rights are refused; otherwise the search form opens owned by Frm_Main
        ' and this form closes.
        If ins = False Then
            MsgBox("شما دسترسی به این بخش ندارید", MsgBoxStyle.Critical, "")
            Exit Sub
        End If
        Dim add_new_frm As New frm_findname
        add_new_frm.Show(Frm_Main)
        Me.Close()
    End Sub

    Private Sub frm_andikator_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' اگر کاربر در حال ذخیره اطلاعات نباشد مکان نما بر روی تک باکس صاحب نامه قرار بگیرد
        If id = Nothing Then txt_saheb.Focus()
    End Sub
    Private Sub frm_andikator_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Down and Up move focus like Tab and Shift+Tab; Escape closes the form.
        If e.KeyCode = Keys.Down Then SendKeys.Send("{TAB}")
        If e.KeyCode = Keys.Up Then SendKeys.Send("+{TAB}")

        If e.KeyCode = Keys.Escape Then Me.Close()

    End Sub

    Private Sub list_peyvast_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles list_peyvast.MouseDoubleClick
        Try
            ' The item text is the attachment file name; with no selection Item(0) throws and the
            ' message is shown.
            Dim picpath As String = list_peyvast.SelectedItems.Item(0).SubItems(0).Text
            ' Opens the file with the program Windows associates with its type.
            Process.Start(datapath & "\docs\" & picpath)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    Private Sub loadpeyvast()
        Dim fs As FileStream
        Dim _item_peyvast As ListViewItem
        Dim i As Integer
        Try
            ImageList1.Images.Clear()
            ' Checks slots 1 to 20 for this letter and loads each existing image, keyed by its
            ' file name.
            For i = 1 To 20
                If File.Exists(datapath & "\docs\" & id & "-" & i & ".jpg") Then
                    fs = New FileStream(datapath & "\docs\" & id & "-" & i & ".jpg", FileMode.Open, FileAccess.Read)
                    ImageList1.Images.Add(id & "-" & i & ".jpg", Image.FromStream(fs))
                    fs.Close()
                End If
            Next

            list_peyvast.Items.Clear()

            For i = 0 To ImageList1.Images.Count - 1
                ' The image key becomes the item text and its position the image index, so item i
                ' shows image i.
                _item_peyvast = New ListViewItem(ImageList1.Images.Keys(i).ToString, i)
                list_peyvast.Items.Add(_item_peyvast)
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    Private Sub btn_scanpic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_scanpic.Click
        Dim i As Integer
        Try
            ' Scanning needs a saved letter, because the file name is built from id.
            If id = Nothing Then Exit Sub

            If Not Directory.Exists(datapath & "\docs") Then
                Directory.CreateDirectory(datapath & "\docs")
            End If

            ' Finds the lowest free slot: i rises while file i exists and stays once a gap is
            ' found. With files 1 and 2 present and 3 missing, i ends at 3.
            i = 1
            If File.Exists(datapath & "\docs\" & id & "-" & i & ".jpg") Then i = i + 1
            If File.Exists(datapath & "\docs\" & id & "-" & i & ".jpg") Then i = i + 1
            If File.Exists(datapath & "\docs\" & id & "-" & i & ".jpg") Then i = i + 1
            If File.Exists(datapath & "\docs\" & id & "-" & i & ".jpg") Then i = i + 1
            If File.Exists(datapath & "\docs\" & id & "-" & i & ".jpg") Then i = i + 1
            If File.Exists(datapath & "\docs\" & id & "-" & i & ".jpg") Then i = i + 1
            If File.Exists(datapath & "\docs\" & id & "-" & i & ".jpg") Then i = i + 1
            If File.Exists(datapath & "\docs\" & id & "-" & i & ".jpg") Then i = i + 1
            If File.Exists(datapath & "\docs\" & id & "-" & i & ".jpg") Then i = i + 1
            If File.Exists(datapath & "\docs\" & id & "-" & i & ".jpg") Then i = i + 1
            If File.Exists(datapath & "\docs\" & id & "-" & i & ".jpg") Then i = i + 1
            If File.Exists(datapath & "\docs\" & id & "-" & i & ".jpg") Then i = i + 1
            If File.Exists(datapath & "\docs\" & id & "-" & i & ".jpg") Then i = i + 1
            If File.Exists(datapath & "\docs\" & id & "-" & i & ".jpg") Then i = i + 1
            If File.Exists(datapath & "\docs\" & id & "-" & i & ".jpg") Then i = i + 1
            If File.Exists(datapath & "\docs\" & id & "-" & i & ".jpg") Then i = i + 1
            If File.Exists(datapath & "\docs\" & id & "-" & i & ".jpg") Then i = i + 1
            If File.Exists(datapath & "\docs\" & id & "-" & i & ".jpg") Then i = i + 1
            If File.Exists(datapath & "\docs\" & id & "-" & i & ".jpg") Then i = i + 1
            If File.Exists(datapath & "\docs\" & id & "-" & i & ".jpg") Then i = i + 1

            ' When all twenty slots are taken, nothing is scanned.
            If i > 20 Then Exit Sub
            ' Scans straight to the free slot's path, then the list is rebuilt to show it.
            scan(datapath & "\docs\" & id & "-" & i & ".jpg", 100, 25)
            loadpeyvast()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    Private Sub btn_uploadpic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_uploadpic.Click
        Dim i As Integer


        Try
            ' Uploading also needs a saved letter and stores the chosen image under the first free
            ' slot name.
            If id = Nothing Then Exit Sub

            If Not Directory.Exists(datapath & "\docs") Then
                Directory.CreateDirectory(datapath & "\docs")
            End If

            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then


                i = 1
                If File.Exists(datapath & "\docs\" & id & "-" & i & ".jpg") Then i = i + 1
                If File.Exists(datapath & "\docs\" & id & "-" & i & ".jpg") Then i = i + 1
                If File.Exists(datapath & "\docs\" & id & "-" & i & ".jpg") Then i = i + 1
                If File.Exists(datapath & "\docs\" & id & "-" & i & ".jpg") Then i = i + 1
                If File.Exists(datapath & "\docs\" & id & "-" & i & ".jpg") Then i = i + 1
                If File.Exists(datapath & "\docs\" & id & "-" & i & ".jpg") Then i = i + 1
                If File.Exists(datapath & "\docs\" & id & "-" & i & ".jpg") Then i = i + 1
                If File.Exists(datapath & "\docs\" & id & "-" & i & ".jpg") Then i = i + 1
                If File.Exists(datapath & "\docs\" & id & "-" & i & ".jpg") Then i = i + 1

                ' Uploads use only slots 1 to 9, while scanning can fill up to 20.
                If i > 9 Then Exit Sub
                ' The chosen file is resized into the slot path as JPEG, then the list is rebuilt.
                ResizePhoto(OpenFileDialog1.FileName, datapath & "\docs\" & id & "-" & i & ".jpg", 100, 25)
                loadpeyvast()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    Private Sub btn_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_del.Click
        Try
            If list_peyvast.SelectedItems.Count < 1 Then Exit Sub
            ' The path is rebuilt from the list item text, which loadpeyvast set to the file name.
            My.Computer.FileSystem.DeleteFile(datapath & "\docs\" & list_peyvast.SelectedItems.Item(0).SubItems(0).Text)
            loadpeyvast()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    ''' <summary>
    ''' The template choice takes effect for printing at once and is stored on the next save.
    ''' </summary>
    Private Sub chk_A4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_A4.CheckedChanged
        If chk_A4.Checked Then
            template = "a4.doc"

        Else
            template = "a5.doc"
        End If
    End Sub

    ''' <summary>
    ''' Fills the letter's template (datapath\templates\template) with the letter. True leaves it
    ''' open in Word; False prints it and quits Word.
    ''' </summary>
    Private Sub printdoc(ByVal show As Boolean)
        Try
            ' Each call starts a new Word instance and opens the template from datapath\templates.
            Word = New Microsoft.Office.Interop.Word.Application
            Doc = Word.Documents.Open(datapath & "\templates\" & template)
            ' Passes pairs of placeholder name and form value, e.g. "shomare" with the letter
            ' number text.
            wordreplace(Doc, "id", lab_id.Text, "date", lab_date.Text, "shomare", txt_shomare.Text, "tarikh", txt_tarikh.Text, "saheb", txt_saheb.Text, _
                        "mozo", txt_mozo.Text, "matn", txt_matn.Text, "parvande", txt_parvande.Text)
            ' The picture is added only when chk_pic is ticked, picname is set and
            ' datapath\pics\<picname>.jpg exists.
            If chk_pic.Checked And picname <> "" Then
                If File.Exists(datapath & "\pics\" & picname & ".jpg") Then Doc.InlineShapes.AddPicture(datapath & "\pics\" & picname & ".jpg")
            End If
            If show Then
                Word.Visible = True
            Else
                ' Printing is followed by Quit(False), which discards the filled-in changes, so
                ' the template file on disk stays as it was.
                Doc.PrintOut()
                Word.Quit(False)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub
End Class
