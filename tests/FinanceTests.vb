Imports System.Reflection

''' <summary>Opening windows from Frm_Main's menus and calling a form's own private handlers.</summary>
Public NotInheritable Class MenuWindows
    ''' <summary>Clicks a main-window menu item (the main window itself stays unshown, so its Load
    ''' is left to the tests of the main window) and returns the newest open form of type T.</summary>
    Public Shared Function OpenFromMenu(Of T As Form)(ByVal item As Func(Of Frm_Main, ToolStripMenuItem)) As T
        ' The default Frm_Main instance is used, and PerformClick on its menu item works even
        ' though that window is never shown. Clearing Messages first leaves only boxes raised
        ' while the new window opens.
        Dim m = Global.lorlavo.My.MyProject.Forms.Frm_Main
        Ui.Messages.Clear()
        item(m).PerformClick()
        ' Pumping lets the new window's queued Load and Shown work run before the lookup.
        ' LastOrDefault picks the newest form of type T, or returns Nothing if the click opened
        ' none.
        Ui.Pump(100)
        Return Application.OpenForms.OfType(Of T)().LastOrDefault()
    End Function

    ''' <summary>Closes the form and hides the main window (never closed: its FormClosed ends the run).</summary>
    Public Shared Sub Done(ByVal f As Form)
        ' The guard covers a Nothing returned by OpenFromMenu when no window opened.
        If f IsNot Nothing Then f.Close()
        Global.lorlavo.My.MyProject.Forms.Frm_Main.Hide()
    End Sub

    ''' <summary>Runs a form's private event handler, as the user's double-click or focus change does.</summary>
    Public Shared Sub Fire(ByVal f As Form, ByVal handler As String, ByVal sender As Object, ByVal e As EventArgs)
        ' BindingFlags.NonPublic Or Instance finds private handlers declared on the form's own
        ' type. A misspelt name returns Nothing, so Invoke throws, and an exception inside the
        ' handler arrives wrapped in a TargetInvocationException.
        f.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {sender, e})
    End Sub

    ''' <summary>
    ''' This is a left-button event with a click count of 2 at point 5,5, the way a real
    ''' double-click near the top-left of the control reports it.
    ''' </summary>
    Public Shared Function DoubleClick() As MouseEventArgs
        Return New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0)
    End Function

    ''' <summary>
    ''' SubItems(0) is the item's own text, so index 1 is the first extra column. An index past the
    ''' last column throws.
    ''' </summary>
    Public Shared Function Column(ByVal list As ListView, ByVal index As Integer) As String()
        Return list.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(index).Text).ToArray()
    End Function
End Class

''' <summary>
''' Each test logs in against a fresh data folder, seeds rows through Env.Sql or AddMember, and then
''' drives the finance windows inside Ui.Run, reading the results back from the controls, from
''' Ui.Messages and from the database.
''' </summary>
Public Class FinanceTests
    ' The deposit slip writes the amount in words, finds the depositor by file number and
    ' fills the payee's account.
    <Fact>
    Public Sub DepositSlipFillsWordsDepositorAndAccount()
        Login()
        ' The values are given as column/value pairs. The form builds the address from advahed,
        ' the word for plate, and pevahed.
        AddMember(2001, "nam", "مریم", "namkha", "احمدی", "codemeli", "0012345678", "advahed", "خیابان آزادی", "pevahed", "12", "telvahed", "02155555555", "codeposti", "1234567890")
        Ui.Run(Sub()
                   Ui.Messages.Clear()
                   Dim f = MenuWindows.OpenFromMenu(Of frm_printfish)(Function(m) m.mno_printfish)
                   ' Before any choice, the account box holds the union account that Login stored
                   ' in ethesab.
                   Assert.Equal(ethesab, f.txt_hesab.Text)
                   f.cmb_hesab.SelectedIndex = 2
                   ' Choosing index 2 of the account list replaces the box with that entry's fixed
                   ' account number.
                   Assert.Equal("0102073629006", f.txt_hesab.Text)
                   ' Setting Text raises TextChanged, so lab_word updates at once without a button
                   ' click.
                   f.txt_number.Text = "1250000"
                   Assert.Equal("یک میلیون و دویست و پنجاه هزار", f.lab_word.Text)
                   f.txt_id.Text = "2001"
                   Assert.Equal({"مریم احمدی", "0012345678", "خیابان آزادی پلاک 12", "02155555555", "1234567890"},
                                {f.txt_nam.Text, f.txt_codemeli.Text, f.txt_advahed.Text, f.txt_telvahed.Text, f.txt_codeposti.Text})
                   ' "200" is a prefix of 2001 but matches no file, so every depositor field is
                   ' emptied instead of keeping the previous member. Assert.Empty then shows that
                   ' a miss raises no message box.
                   f.txt_id.Text = "200"
                   Assert.Equal("", f.txt_nam.Text & f.txt_codemeli.Text & f.txt_advahed.Text & f.txt_telvahed.Text & f.txt_codeposti.Text)
                   Assert.Empty(Ui.Messages)
                   MenuWindows.Done(f)
               End Sub)
    End Sub

    ' NumToWord's rule as the amount box shows it: units, tens and hundreds joined with " و ",
    ' each group with its scale, empty groups left out, and 0 for an empty box.
    <Fact>
    Public Sub AmountWordsFollowTheGroupRule()
        Login()
        Ui.Run(Sub()
                   Dim f = MenuWindows.OpenFromMenu(Of frm_printfish)(Function(m) m.mno_printfish)
                   ' The lambda sets the amount and reads the label back in the same call, since
                   ' the update is synchronous.
                   Dim words = Function(s As String)
                                   f.txt_number.Text = s
                                   Return f.lab_word.Text
                               End Function
                   Assert.Equal("نوزده", words("19"))
                   Assert.Equal("سیصد و پنج", words("305"))
                   Assert.Equal("نهصد و نود و نه", words("999"))
                   ' 2000021 splits into the groups 2, 000 and 021. The empty thousands group is
                   ' dropped, which leaves only millions and units.
                   Assert.Equal("دو میلیون و بیست و یک", words("2000021"))
                   ' 3400012000 splits into 3, 400, 012 and 000. Billions, millions and thousands
                   ' are written, and the zero units group adds nothing.
                   Assert.Equal("سه میلیارد و چهارصد میلیون و دوازده هزار", words("3400012000"))
                   Assert.Equal("صفر", words(""))
                   MenuWindows.Done(f)
               End Sub)
    End Sub

    ''' <summary>
    ''' Five entries are created for code 7. Each row array holds the date first, but the
    ''' placeholders expect debit, credit, date, so the values are passed as r(1), r(2), r(0).
    ''' </summary>
    Private Shared Sub SeedLedger()
        For Each r In {({"1403/01/10", 500, 0}), ({"1403/02/10", 0, 300}), ({"1403/03/10", 0, 200}), ({"1403/04/10", 100, 0}), ({"1403/05/10", 0, 50})}
            Env.Sql("INSERT INTO hesabaza (code,name,sharh,bedehkar,bestankar,[user],[time],[date]) VALUES (7,'رضا','شرح',?,?,'tester','10:00',?)", r(1), r(2), r(0))
        Next
    End Sub

    ' The ledger report lists the last N receipts (newest first) with their total.
    <Fact>
    Public Sub LedgerReportListsLastReceiptsWithTotal()
        Login()
        SeedLedger()
        Ui.Run(Sub()
                   Ui.Messages.Clear()
                   Dim f = MenuWindows.OpenFromMenu(Of frm_hesabaza)(Function(m) m.mno_hesabaza)
                   ' A count of 2 keeps the two newest credit rows, 1403/05/10 with 50 and
                   ' 1403/03/10 with 200. Their total, 50 + 200, gives 250.
                   f.cmb_count.Text = "2"
                   f.btn_serch.PerformClick()
                   Assert.Equal({"1403/05/10", "1403/03/10"}, MenuWindows.Column(f.list_ghesab, 1))
                   Assert.Equal("250", f.txt_bedehi.Text)
                   Assert.Empty(Ui.Messages)
                   MenuWindows.Done(f)
               End Sub)
    End Sub

    ' All entries, a count below 1 going back to 50, and a date range typed earlier date
    ' first (the code binds the later one first).
    <Fact>
    Public Sub LedgerReportAllEntriesCountResetAndDateRange()
        Login()
        SeedLedger()
        Ui.Run(Sub()
                   Ui.Messages.Clear()
                   Dim f = MenuWindows.OpenFromMenu(Of frm_hesabaza)(Function(m) m.mno_hesabaza)
                   ' With all entries the two debit rows are listed too, so five rows appear. The
                   ' count of 0 is reset to 50, and the total is still the credit sum, 300 + 200 +
                   ' 50 = 550.
                   f.opt_all.Checked = True
                   f.cmb_count.Text = "0"
                   f.btn_serch.PerformClick()
                   Assert.Equal("50", f.cmb_count.Text)
                   Assert.Equal(5, f.list_ghesab.Items.Count)
                   Assert.Equal("550", f.txt_bedehi.Text)
                   ' The range 02/01 to 04/30 keeps the rows for 04/10, 03/10 and 02/10. The total
                   ' is 300 + 200 = 500, because the 100 debit on 04/10 is not added.
                   f.txt_tarikh1.Text = "1403/02/01"
                   f.txt_tarikh2.Text = "1403/04/30"
                   f.btn_serch.PerformClick()
                   Assert.Equal({"1403/04/10", "1403/03/10", "1403/02/10"}, MenuWindows.Column(f.list_ghesab, 1))
                   Assert.Equal("500", f.txt_bedehi.Text)
                   Assert.Empty(Ui.Messages)
                   MenuWindows.Done(f)
               End Sub)
    End Sub

    ''' <summary>
    ''' Only 3001 and 3002 should match: both are active, grade 1, in category 101010. 3002's
    ''' licence type is spelt with the other yeh. 3003 is cancelled, 3006 is deleted, 3004 has grade
    ''' 2, and 3005 has a code absent from raste. The earlier credit of 300 for 3001 sets up a
    ''' balance of 700 after a 1000 fee.
    ''' </summary>
    Private Shared Sub SeedFeeMembers()
        Env.Sql("INSERT INTO raste (code,raste,noepar) VALUES ('101010','نانوایی','تولیدی')")
        Env.Sql("INSERT INTO raste (code,raste,noepar) VALUES ('303030','قنادی','تولیدی')")
        AddMember(3001, "nam", "علی", "namkha", "یکم", "vazyat", "فعال", "noepar", "تولیدی", "daraje", "1", "codeshogl", "101010")
        AddMember(3002, "nam", "رضا", "namkha", "دوم", "vazyat", "فعال", "noepar", "توليدي", "daraje", "1", "codeshogl", "101010")
        AddMember(3003, "nam", "حسن", "namkha", "باطل", "vazyat", "باطل", "noepar", "تولیدی", "daraje", "1", "codeshogl", "101010")
        AddMember(3006, "nam", "مهدی", "namkha", "حذف", "vazyat", "حذف", "noepar", "تولیدی", "daraje", "1", "codeshogl", "101010")
        AddMember(3004, "nam", "نادر", "namkha", "درجه", "vazyat", "فعال", "noepar", "تولیدی", "daraje", "2", "codeshogl", "101010")
        AddMember(3005, "nam", "کاوه", "namkha", "رسته", "vazyat", "فعال", "noepar", "تولیدی", "daraje", "1", "codeshogl", "202020")
        Env.Sql("INSERT INTO hesabaza (code,name,sharh,bedehkar,bestankar,[date]) VALUES (3001,'علی یکم','واریز',0,300,'1403/01/01')")
    End Sub

    Private Shared Sub PickFee(ByVal f As frm_grouphesab)
        ' Focusing first lets the combo's focus handler fill its list, as the find window does.
        ' Index 1 is then the entry whose code, 101010, the test expects in lab_isic.
        f.cmb_raste.Focus()
        f.cmb_raste.SelectedIndex = 1
        f.cmb_noepar.SelectedItem = "تولیدی"
        f.cmb_daraje.SelectedItem = "1"
        f.txt_bedehkar.Text = "1000"
    End Sub

    Private Shared Sub Post(ByVal f As frm_grouphesab)
        ' Saving starts BackgroundWorker1. Waiting for it and then pumping lets the completion
        ' work run before the test asserts, including the final message, the progress value and
        ' the re-enabled button.
        f.btn_save.PerformClick()
        Ui.WaitUntil(Function() Not f.BackgroundWorker1.IsBusy)
        Ui.Pump()
    End Sub

    ' After both confirmations, each active member of the category, licence type (either yeh)
    ' and grade gets one entry and its recomputed balance; the progress bar reaches the count.
    <Fact>
    Public Sub AnnualFeePostsOneEntryPerMatchingMember()
        Login()
        SeedFeeMembers()
        Ui.Run(Sub()
                   Ui.Messages.Clear()
                   Dim f = MenuWindows.OpenFromMenu(Of frm_grouphesab)(Function(m) m.mno_grouphesab)
                   ' The default description ends with the current Persian year, the first four
                   ' characters of Shamsi().
                   Assert.Equal("حق عضویت سال " & Shamsi().Substring(0, 4), f.txt_sharh.Text)
                   PickFee(f)
                   Assert.Equal("101010", f.lab_isic.Text)
                   Post(f)
                   ' The first message is the confirmation, and it reports the two matching
                   ' records.
                   Assert.Contains("حاوی   2  رکورد", Ui.Messages(0))
                   Assert.Equal("عملیات ذخیره سازی اطلاعات با موفقیت به پایان رسید", Ui.Messages.Last())
                   Assert.Equal(2, f.ProgressBar1.Value)
                   Assert.True(f.btn_save.Enabled)
                   Dim rows = Env.Sql("SELECT code,name,bedehkar,[user],[date] FROM hesabaza WHERE sharh=? ORDER BY code", f.txt_sharh.Text)
                   Assert.Equal({"3001|علی یکم|1000|tester|" & Shamsi(), "3002|رضا دوم|1000|tester|" & Shamsi()},
                                rows.Rows.Cast(Of DataRow)().Select(Function(r) r("code") & "|" & r("name") & "|" & r("bedehkar") & "|" & r("user") & "|" & r("date")).ToArray())
                   Dim bal = Env.Sql("SELECT id,bedehkar FROM table1 ORDER BY id")
                   ' 3001 shows 1000 minus the earlier 300, giving 700, and 3002 shows 1000. The
                   ' other members were never touched, so their empty bedehkar reads back as an
                   ' empty string.
                   Assert.Equal({"3001:700", "3002:1000", "3003:", "3004:", "3005:", "3006:"},
                                bal.Rows.Cast(Of DataRow)().Select(Function(r) r("id") & ":" & r("bedehkar")).ToArray())
                   MenuWindows.Done(f)
               End Sub)
    End Sub

    ' The four checks stop the posting with their messages, and a No at either
    ' confirmation writes nothing.
    <Fact>
    Public Sub AnnualFeeChecksAndConfirmations()
        Login()
        SeedFeeMembers()
        Ui.Run(Sub()
                   Ui.Messages.Clear()
                   Dim f = MenuWindows.OpenFromMenu(Of frm_grouphesab)(Function(m) m.mno_grouphesab)
                   ' Each click stops at the first failing check: licence type, then grade, then
                   ' the description "x", then the empty amount. The four messages therefore
                   ' arrive in that order.
                   f.txt_sharh.Text = "x"
                   f.btn_save.PerformClick()
                   f.cmb_noepar.SelectedItem = "تولیدی"
                   f.btn_save.PerformClick()
                   f.cmb_daraje.SelectedItem = "1"
                   f.btn_save.PerformClick()
                   f.txt_sharh.Text = "حق عضویت"
                   f.btn_save.PerformClick()
                   Ui.Pump()
                   Assert.Equal({"لطفا نوع مجوز را مشخص نمایید", "لطفا درجه صنفی را مشخص نمایید",
                                 "لطفا شرح عملکرد را بصورت صحیح وارد نمایید", "لطفا مبلغ عملکرد را بصورت صحیح وارد نمایید"}, Ui.Messages.ToArray())
                   ' With an amount entered, all checks pass. The first post gets No at the first
                   ' confirmation, and the second post gets Yes and then No, which makes three
                   ' messages. The single remaining hesabaza row is the one seeded for 3001.
                   f.txt_bestankar.Text = "1000"
                   Ui.Messages.Clear()
                   Ui.Answers.Enqueue(DialogResult.No)
                   Post(f)
                   Ui.Answers.Enqueue(DialogResult.Yes) : Ui.Answers.Enqueue(DialogResult.No)
                   Post(f)
                   Assert.Equal(3, Ui.Messages.Count)
                   Assert.Equal(1, Env.Sql("SELECT * FROM hesabaza").Rows.Count)
                   MenuWindows.Done(f)
               End Sub)
    End Sub
End Class
