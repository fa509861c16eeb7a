
''' <summary>
''' Letters: frm_andikator and frm_findname as the main window opens them. The tests click
''' the menus of a main window of their own, never shown (it does not load, so the default instance's
''' first load stays with the tests that read it) and disposed, not closed.
''' </summary>
Public Class LetterTests
    ' "ثبت نامه" opens a letter numbered idandi+1 dated today; the first save takes the
    ' number from idandi and inserts, a second save updates the same row, and the next letter
    ' gets the next number.
    <Fact>
    Public Sub NewLettersAreNumberedSavedAndUpdated()
        Login()
        Ui.Run(Sub()
                   Ui.Messages.Clear()
                   Dim main As New Frm_Main()
                   main.mno_addname.PerformClick()
                   Dim f = Application.OpenForms.OfType(Of frm_andikator)().Last()
                   ' The first number is one past idandi, which starts at 1000 (the refused-save
                   ' test reads 1000 when nothing was saved), so 1000 + 1 gives 1001.
                   Assert.Equal("1001", f.lab_id.Text)
                   Assert.Equal(Shamsi(), f.txt_tarikh.Text)
                   Letter.Fill(f, "شهرداری", "پروانه", "متن نامه")
                   ' Three saves in this test leave only two rows, so this first save inserts and
                   ' the second save below must update that row rather than add another.
                   f.btn_save.PerformClick()
                   ' The subject changes between the two saves, so the row read later holds
                   ' "پروانه کسب" only if the second save reached the same row.
                   f.txt_mozo.Text = "پروانه کسب"
                   f.btn_save.PerformClick()
                   f.Close()
                   main.btn_andikator.PerformClick()
                   Dim g = Application.OpenForms.OfType(Of frm_andikator)().Last()
                   Assert.Equal("1002", g.lab_id.Text)
                   Letter.Fill(g, "دارایی", "مالیات", "متن دوم")
                   ' Index 1 stores sr "R", as the second row shows; the first letter keeps the
                   ' default and stores "S".
                   g.cmb_noename.SelectedIndex = 1
                   g.btn_save.PerformClick()
                   g.Close()
                   main.Dispose()
                   ' Each of the three saves gives one success message, the update included.
                   Assert.Equal(3, Ui.Messages.Where(Function(m) m.StartsWith("عمليات ذخيره سازي")).Count())
               End Sub)
        Dim rows = Sql("SELECT id, sr, shomare, mozo, template, username, [date] FROM andikator ORDER BY id")
        Assert.Equal(2, rows.Rows.Count)
        ' The first row also shows the defaults a new letter takes: template a5.doc, the logged-in
        ' user and today's date.
        Assert.Equal({"1001", "S", "1001", "پروانه کسب", "a5.doc", "tester", Shamsi()}, rows.Rows(0).ItemArray.Select(Function(v) v.ToString()).ToArray())
        Assert.Equal({"1002", "R", "1002"}, rows.Rows(1).ItemArray.Take(3).Select(Function(v) v.ToString()).ToArray())
        ' idandi ends at 1002, the last number given out, not the next one to give.
        Assert.Equal(1002L, CLng(Sql("SELECT id FROM idandi").Rows(0)(0)))
    End Sub

    ' Save refuses each missing field with its own message and writes nothing.
    <Fact>
    Public Sub SaveChecksEachField()
        Login()
        Ui.Run(Sub()
                   Dim f As New frm_andikator()
                   f.Show()
                   ' Each case breaks one field of an otherwise valid letter: four use
                   ' two-character values where three or more pass, and the date uses month 13.
                   Dim cases = {
                       ({"12", Shamsi(), "شهرداری", "پروانه", "متن"}, "  شماره نامه مشخص نشده است"),
                       ({"123", "1403/13/01", "شهرداری", "پروانه", "متن"}, "  تاریخ نامه مشخص نشده است"),
                       ({"123", Shamsi(), "شه", "پروانه", "متن"}, "  صاحب نامه مشخص نشده است"),
                       ({"123", Shamsi(), "شهرداری", "پر", "متن"}, "  موضوع نامه مشخص نشده است"),
                       ({"123", Shamsi(), "شهرداری", "پروانه", "مت"}, "  متن نامه مشخص نشده است")}
                   ' The same form is reused, so each pass overwrites all five fields and no bad
                   ' value from an earlier case carries over.
                   For Each c In cases
                       Ui.Messages.Clear()
                       f.txt_shomare.Text = c.Item1(0) : f.txt_tarikh.Text = c.Item1(1)
                       Letter.Fill(f, c.Item1(2), c.Item1(3), c.Item1(4))
                       f.btn_save.PerformClick()
                       ' The exact array proves one message per click, with no success message
                       ' after it.
                       Assert.Equal({c.Item2}, Ui.Messages.ToArray())
                   Next
                   f.Dispose()
               End Sub)
        Assert.Equal(0, Sql("SELECT * FROM andikator").Rows.Count)
        ' idandi stays at 1000, so a refused save uses up no number.
        Assert.Equal(1000L, CLng(Sql("SELECT id FROM idandi").Rows(0)(0)))
    End Sub

    ' "جستجوی نامه" with empty criteria lists every letter, newest first; Enter and a
    ' double-click open the selected letter filled in frm_andikator (received, A4). Enter on the
    ' list before the search opens nothing.
    <Fact>
    Public Sub SearchListsAllAndOpensTheLetter()
        Login()
        ' After the id, the values fill date, sr, shomare, tarikh, saheb, mozo, matn, parvande and
        ' template, in that order.
        Letter.Seed(1001, "1403/01/10", "S", "الف-1", "1403/01/09", "شهرداری", "پروانه", "متن یک", "7", "a5.doc")
        Letter.Seed(1002, "1403/02/10", "R", "ب-2", "1403/02/08", "دارایی", "مالیات", "متن دو", "8", "a4.doc")
        Ui.Run(Sub()
                   Dim main As New Frm_Main()
                   main.mno_findname.PerformClick()
                   Dim s = Application.OpenForms.OfType(Of frm_findname)().Last()
                   Ui.Raise(s.list_andikator, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   s.btn_serch.PerformClick()
                   Assert.Equal({"1002", "1001"}, Letter.Ids(s))
                   ' The second column shows a word for sr "R", not the stored letter code.
                   Assert.Equal({"1002", "رسیده", "ب-2", "1403/02/08", "دارایی", "مالیات"}, s.list_andikator.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(i) i.Text).ToArray())
                   Ui.Raise(s.list_andikator, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   Dim f = Application.OpenForms.OfType(Of frm_andikator)().Last()
                   Assert.Equal({"1002", "1403/02/10", "ب-2", "1403/02/08", "دارایی", "مالیات", "متن دو", "8"}, {f.lab_id.Text, f.lab_date.Text, f.txt_shomare.Text, f.txt_tarikh.Text, f.txt_saheb.Text, f.txt_mozo.Text, f.txt_matn.Text, f.txt_parvande.Text})
                   ' sr "R" selects index 1 and template a4.doc ticks A4; the older letter, with
                   ' "S" and a5.doc, gives index 0 and no tick.
                   Assert.Equal(1, f.cmb_noename.SelectedIndex)
                   Assert.True(f.chk_A4.Checked)
                   f.Close()
                   ' Only the older letter stays selected, so the double-click opens that one.
                   s.list_andikator.Items(1).Selected = True
                   s.list_andikator.Items(0).Selected = False
                   Ui.Raise(s.list_andikator, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
                   f = Application.OpenForms.OfType(Of frm_andikator)().Last()
                   Assert.Equal("1001", f.lab_id.Text)
                   Assert.Equal(0, f.cmb_noename.SelectedIndex)
                   Assert.False(f.chk_A4.Checked)
                   f.Close()
                   s.Close()
                   main.Dispose()
               End Sub)
    End Sub

    ' The search branches: registration number / date range (later date first), letter number /
    ' letter date, recipient, subject and body in either spelling of ی and ک, file number, type.
    <Fact>
    Public Sub SearchBranchesFilterTheLetters()
        Login()
        ' saheb and matn use the Arabic letters ك and ي; the later searches type the Persian ک and
        ' ی, so they match only when the search treats both alike.
        Letter.Seed(1001, "1403/01/10", "S", "الف-1", "1402/12/01", "شركت نفت", "پروانه", "متن يك", "7", "a5.doc")
        Letter.Seed(1002, "1403/02/10", "R", "ب-2", "1403/02/08", "دارایی", "مالیات کسب", "درخواست", "71", "a5.doc")
        Letter.Seed(1103, "1403/03/10", "S", "ج-3", "1403/03/01", "بانک ملی", "وام", "متن سه", "9", "a5.doc")
        Ui.Run(Sub()
                   Dim s As New frm_findname()
                   s.Show()
                   ' Each search first clears every field and resets the number/date choice, so
                   ' one branch's criteria never leak into the next.
                   Dim find = Function(setup As Action) As String()
                                  s.txt_shomare.Text = "" : s.txt_tarikh1.Text = "" : s.txt_tarikh2.Text = ""
                                  s.txt_saheb.Text = "" : s.txt_mozo.Text = "" : s.txt_matn.Text = "" : s.txt_parvande.Text = ""
                                  s.cmb_noename.SelectedIndex = -1 : s.rbtn_sabt.Checked = True
                                  setup()
                                  s.btn_serch.PerformClick()
                                  Return Letter.Ids(s)
                              End Function
                   ' 1103 contains "10" but does not start with it, so this branch matches from
                   ' the start of the number.
                   Assert.Equal({"1002", "1001"}, find(Sub() s.txt_shomare.Text = "10"))
                   Assert.Equal({"1002", "1001"}, find(Sub()
                                                           ' The range holds the registration dates 1403/01/10
                                                           ' and 1403/02/10, not 1403/03/10.
                                                           s.txt_tarikh1.Text = "1403/01/01" : s.txt_tarikh2.Text = "1403/02/31"
                                                       End Sub))
                   Assert.Equal({"1002"}, find(Sub()
                                                   s.rbtn_name.Checked = True : s.txt_shomare.Text = "ب"
                                               End Sub))
                   Assert.Equal({"1103", "1002"}, find(Sub()
                                                           s.rbtn_name.Checked = True
                                                           ' The upper bound equals 1103's letter date,
                                                           ' 1403/03/01, so that letter still matches; 1001's
                                                           ' letter date of 1402/12/01 falls before the range.
                                                           s.txt_tarikh1.Text = "1403/01/01" : s.txt_tarikh2.Text = "1403/03/01"
                                                       End Sub))
                   Assert.Equal({"1001"}, find(Sub() s.txt_saheb.Text = "شرکت"))
                   Assert.Equal({"1002"}, find(Sub() s.txt_mozo.Text = "کسب"))
                   Assert.Equal({"1001"}, find(Sub() s.txt_matn.Text = "متن یک"))
                   ' "7" matches file numbers 7 and 71 but not 9, so this is a partial match.
                   Assert.Equal({"1002", "1001"}, find(Sub() s.txt_parvande.Text = "7"))
                   Assert.Equal({"1002"}, find(Sub() s.cmb_noename.SelectedIndex = 1))
                   ' Index 0 is the "S" type, held by 1001 and 1103.
                   Assert.Equal({"1103", "1001"}, find(Sub() s.cmb_noename.SelectedIndex = 0))
                   s.Close()
               End Sub)
    End Sub

    ' A first save whose insert fails (the letters table is away) shows Jet's error; the next save
    ' inserts the letter, under the next number.
    <Fact>
    Public Sub FailedInsertIsInsertedOnTheNextSave()
        Login()
        ' With the table renamed, the first save's insert fails inside the form.
        Sql("ALTER TABLE andikator RENAME TO away")
        Ui.Run(Sub()
                   ' Created without the main window, the form gets template and picname set here.
                   Dim f As New frm_andikator With {.template = "a5.doc", .picname = ""}
                   f.Show()
                   f.txt_shomare.Text = "123" : f.txt_tarikh.Text = Shamsi()
                   Letter.Fill(f, "شهرداری", "پروانه", "متن نامه")
                   Ui.Messages.Clear()
                   f.btn_save.PerformClick()
                   Sql("ALTER TABLE away RENAME TO andikator")
                   f.btn_save.PerformClick()
                   Assert.Equal({"The Microsoft Jet database engine cannot find the input table or query 'andikator'.", "عمليات ذخيره سازي اطلاعات با موفقيت به پايان رسيد"}, Ui.Messages)
                   f.Dispose()
               End Sub)
        ' The single row carries 1002, not 1001, so the failed first save still used up a number.
        Assert.Equal("1002", Sql("SELECT id FROM andikator").Rows.Cast(Of DataRow)().Single()(0).ToString())
    End Sub

    ' The search button inside frm_andikator opens the letter search and closes the letter.
    <Fact>
    Public Sub LetterSearchButtonOpensTheSearch()
        Login()
        Ui.Run(Sub()
                   Dim f As New frm_andikator()
                   f.Show()
                   ' The count is taken before the click, so the check holds whatever search
                   ' windows are already open.
                   Dim before = Application.OpenForms.OfType(Of frm_findname)().Count()
                   f.btn_serch.PerformClick()
                   Assert.Equal(before + 1, Application.OpenForms.OfType(Of frm_findname)().Count())
                   ' IsDisposed being True shows the letter form was closed, not just hidden.
                   Assert.True(f.IsDisposed)
                   Application.OpenForms.OfType(Of frm_findname)().Last().Close()
               End Sub)
    End Sub
End Class

''' <summary>Small helpers for the letter and picture tests.</summary>
Friend Module Letter
    ''' <summary>
    ''' These are the three text fields that save checks besides the number and date.
    ''' </summary>
    Sub Fill(ByVal f As frm_andikator, ByVal saheb As String, ByVal mozo As String, ByVal matn As String)
        f.txt_saheb.Text = saheb : f.txt_mozo.Text = mozo : f.txt_matn.Text = matn
    End Sub

    ''' <summary>
    ''' Nine values must follow the id, one for each remaining placeholder; username is fixed to
    ''' 'tester' and picname to an empty string.
    ''' </summary>
    Sub Seed(ByVal id As Integer, ParamArray v() As String)
        Sql("INSERT INTO andikator (id,[date],sr,shomare,tarikh,saheb,mozo,matn,parvande,username,template,picname) VALUES (?,?,?,?,?,?,?,?,?,'tester',?,'')",
            {CObj(id)}.Concat(v).ToArray())
    End Sub

    ''' <summary>
    ''' Returns the first-column text of each row, in the list's display order.
    ''' </summary>
    Function Ids(ByVal s As frm_findname) As String()
        Return s.list_andikator.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
    End Function

End Module
