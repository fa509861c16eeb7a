Imports System.IO
Imports Microsoft.Reporting.WinForms

''' <summary>
''' Printing: the RDLC reports shown in frm_report and the Word templates filled by the
''' letter, deposit slip and member-file print buttons. Word documents are read
''' where the Word stand-in writes them: $TMPDIR/word/printed (PrintOut) and word/shown (Visible).
''' </summary>
Public Class PrintTests
    ''' <summary>
    ''' Each test reads documents back from subfolders of this root, one per kind (printed, shown),
    ''' and Templates deletes it so that no documents are left over from an earlier test.
    ''' </summary>
    Private Shared ReadOnly WordDir As String = Path.Combine(Path.GetTempPath(), "word")

    ' Every template the code names, fetched from the vendor stand-in into <datapath>\templates as
    ' the download job fetches them; no earlier Word output.
    Private Shared Sub Templates()
        ' The templates folder is created first so that each download has a folder to land in.
        Directory.CreateDirectory(Path.Combine(datapath, "templates"))
        Using client As New Net.WebClient()
            ' Sixteen names, each saved as name.doc, which is the file name the print code looks
            ' up; a test that needs a template to be missing deletes it afterwards, as
            ' MissingTemplateShowsTheErrorBox does with tahod.doc.
            For Each name In {"a4", "a5", "a51", "tagaza", "moarefi", "tahod", "sabege", "ejare", "fish", "form1", "form2", "form3", "form4", "form5", "form6", "driverpar"}
                client.DownloadFile("http://www.vendor.example/downloads/app/templates/" & name & ".doc", Path.Combine(datapath, "templates", name & ".doc"))
            Next
        End Using
        ' Deleting the whole output tree makes Docs start from empty, so the Single calls in the
        ' tests see only documents produced by the test itself.
        If Directory.Exists(WordDir) Then Directory.Delete(WordDir, True)
    End Sub

    ' The documents the Word stand-in wrote to word/<kind>, oldest first.
    Private Shared Function Docs(ByVal kind As String) As String()
        Dim dir = Path.Combine(WordDir, kind)
        ' A kind with no folder yet means nothing of that kind was written, and returning an empty
        ' array lets Assert.Empty pass without GetFiles throwing.
        If Not Directory.Exists(dir) Then Return New String() {}
        ' Files are sorted by the number after the three-letter prefix, not by name: doc2, doc10
        ' and doc9 sort as 2, 9, 10. CInt throws if a matching file has no integer there.
        Return Directory.GetFiles(dir, "doc*.txt").OrderBy(Function(f) CInt(Path.GetFileNameWithoutExtension(f).Substring(3))) _
                        .Select(Function(f) File.ReadAllText(f)).ToArray()
    End Function

    ' Clicks, and when the window of type T that the click opens with ShowDialog shows, runs check
    ' on it and closes it; rethrows what check threw.
    Private Shared Sub ClickWithDialog(Of T As Form)(ByVal click As Action, ByVal check As Action(Of T))
        ' The Tick lambda captures err and seen, and the method reads them after click returns;
        ' they are how the outcome gets out of the timer.
        Dim err As Exception = Nothing, seen = False
        ' A Windows Forms timer ticks on the UI thread, so its Tick runs inside the modal loop
        ' that ShowDialog starts within click; that is how check reaches the dialog while
        ' PerformClick is still blocked.
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   ' Only a visible form counts, so an instance of T that is
                                   ' created but not yet shown is skipped and polled again 50 ms
                                   ' later.
                                   Dim d = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                   If d Is Nothing Then Return
                                   ' The timer is stopped before check runs so that no later tick
                                   ' can fire while check runs or after the dialog has closed.
                                   timer.Stop() : seen = True
                                   Try
                                       check(d)
                                   Catch ex As Exception
                                       ' The exception is kept rather than let out of the Tick
                                       ' handler, and it is thrown after click has returned.
                                       err = ex
                                   End Try
                                   ' Closing the dialog ends its ShowDialog, which is what lets
                                   ' click return.
                                   d.Close()
                               End Sub
        timer.Start()
        click()
        ' The timer is disposed whether or not a dialog appeared, so it cannot act on a form
        ' opened later.
        timer.Dispose()
        ' A failure in check is reported first; seen is asserted after it, so a click that never
        ' opened a T fails the test instead of passing silently.
        If err IsNot Nothing Then Throw err
        Assert.True(seen)
    End Sub

    ' The letter goes into its template; False prints it (with the photo), True leaves it
    ' open in Word; chk_A4 switches to the A4 template.
    <Fact>
    Public Sub LetterPrintsAndOpensInWord()
        Login() : Templates()
        ' The photo file is named after picname with a .jpg extension under pics; its full path
        ' shows up as the picture marker asserted below.
        Directory.CreateDirectory(Path.Combine(datapath, "pics"))
        Using b As New Bitmap(4, 4)
            b.Save(Path.Combine(datapath, "pics", "77.jpg"), Imaging.ImageFormat.Jpeg)
        End Using
        Ui.Run(Sub()
                   Ui.Messages.Clear()
                   ' The template names a file under templates; chk_A4 switches the letter to the
                   ' A4 template, as the title checks below show.
                   Dim f As New frm_andikator With {.template = "a5.doc", .picname = "77"}
                   f.Show()
                   f.lab_id.Text = "42" : f.txt_shomare.Text = "42/ص" : f.txt_tarikh.Text = Shamsi()
                   f.txt_saheb.Text = "شهرداری منطقه یک" : f.txt_mozo.Text = "درخواست" : f.txt_matn.Text = "متن نامه" : f.txt_parvande.Text = "1001"
                   f.btn_print.PerformClick()
                   ' Single requires btn_print to have produced exactly one printed document.
                   Dim printed = Docs("printed").Single()
                   Assert.StartsWith("نامه (A5)", printed)
                   Assert.Contains("شماره: 42/ص", printed)
                   Assert.Contains("گیرنده: شهرداری منطقه یک", printed)
                   Assert.Contains("شماره پرونده: 1001", printed)
                   Assert.Contains("[picture: " & datapath & "\pics\77.jpg]", printed)
                   ' Unticking chk_pic drops the photo marker from the next document, and ticking
                   ' chk_A4 changes its title from A5 to A4.
                   f.chk_A4.Checked = True : f.chk_pic.Checked = False
                   f.btn_word.PerformClick()
                   Dim shown = Docs("shown").Single()
                   Assert.StartsWith("نامه (A4)", shown)
                   Assert.Contains("موضوع: درخواست", shown)
                   Assert.DoesNotContain("[picture", shown)
                   ' btn_word writes only to the shown kind, so printed still holds just the one
                   ' letter from btn_print.
                   Assert.Single(Docs("printed"))
                   Assert.Empty(Ui.Messages)
                   f.Close()
               End Sub)
    End Sub

    ' A template missing from <datapath>\templates shows the code's error box; nothing prints.
    <Fact>
    Public Sub MissingTemplateShowsTheErrorBox()
        Login() : Templates()
        ' Only this one template is removed, so the error comes from the missing file and not from
        ' a missing folder.
        File.Delete(Path.Combine(datapath, "templates", "tahod.doc"))
        Ui.Run(Sub()
                   Ui.Messages.Clear()
                   Dim f As New frm_andikator With {.template = "tahod.doc"}
                   f.Show()
                   f.btn_print.PerformClick()
                   ' Pumping lets any message box queued by the click show before Messages is
                   ' read.
                   Ui.Pump()
                   ' Single also fails if more than one box was shown; the one message must name
                   ' the missing file.
                   Assert.Contains("tahod.doc", Ui.Messages.Single())
                   Assert.Empty(Docs("printed"))
                   f.Close()
               End Sub)
    End Sub

    ' The slip carries the account, the amount in digits and words and the depositor found
    ' by file number; printed, or left open in Word.
    <Fact>
    Public Sub DepositSlipPrintsAmountInWordsAndDepositor()
        Login() : Templates()
        ' AddMember takes column and value pairs after the id; advahed, pevahed, telvahed and
        ' codeposti feed the depositor's address and postal lines.
        AddMember(2001, "nam", "مریم", "namkha", "احمدی", "codemeli", "1234567891", "advahed", "خیابان امام", "pevahed", "12", "telvahed", "04133334444", "codeposti", "5155555555")
        Ui.Run(Sub()
                   Ui.Messages.Clear()
                   Dim f As New frm_printfish()
                   f.Show()
                   f.txt_id.Text = "2001"
                   ' 1250000 splits into 1 million and 250 thousand, and the amount-in-words line
                   ' expected below gives these two groups joined by "و".
                   f.txt_number.Text = "1250000"
                   f.btn_print.PerformClick()
                   Dim slip = Docs("printed").Single()
                   ' The account owner and account number lines must carry the values of etsarbarg
                   ' and ethesab.
                   Assert.Contains("صاحب حساب: " & etsarbarg, slip)
                   Assert.Contains("شماره حساب: " & ethesab, slip)
                   Assert.Contains("مبلغ (ریال): 1250000", slip)
                   Assert.Contains("مبلغ به حروف: یک میلیون و دویست و پنجاه هزار", slip)
                   Assert.Contains("نام واریز کننده: مریم احمدی", slip)
                   ' The address line joins advahed and pevahed with the plate label between them.
                   Assert.Contains("نشانی: خیابان امام پلاک 12", slip)
                   Assert.Contains("کد پستی: 5155555555", slip)
                   f.btn_word.PerformClick()
                   Assert.Contains("مبلغ به حروف: یک میلیون و دویست و پنجاه هزار", Docs("shown").Single())
                   AddMember(2002, "nam", "سارا", "namkha", "نیک")
                   ' Setting txt_id alone, with no button, refills the depositor fields from row
                   ' 2002. That row has no codemeli or codeposti, so those boxes come out empty
                   ' instead of keeping 2001's values.
                   f.txt_id.Text = "2002"
                   Assert.Equal({"سارا نیک", "", ""}, {f.txt_nam.Text, f.txt_codemeli.Text, f.txt_codeposti.Text})
                   Assert.Empty(Ui.Messages)
                   f.Close()
               End Sub)
    End Sub

    ' Each of the seven buttons on the "other" tab prints its own form with the open file's
    ' data.
    <Fact>
    Public Sub FileFormButtonsPrintTheirForms()
        Login() : Templates()
        AddMember(3001, "nam", "رضا", "namkha", "کریمی", "codemeli", "1111111111", "namvahed", "تاکسی سرویس", "motor", "M-778")
        Ui.Run(Sub()
                   Ui.Messages.Clear()
                   Dim f = OpenFile(3001)
                   f.TabControl1.SelectedTab = f.Tab_other
                   ' The buttons are clicked in this order, and Docs sorts files by their number,
                   ' so the titles asserted below line up with the buttons one to one.
                   For Each b In {f.btn_form1, f.btn_form2, f.btn_form3, f.btn_form4, f.btn_form5, f.btn_form6, f.btn_driverpar}
                       b.PerformClick()
                   Next
                   Dim printed = Docs("printed")
                   Assert.Equal({"اطلاعات اولیه", "تقاضای پروانه فعالیت", "تعهد نامه فعالیت", "پروانه فعالیت و اشتغال", "تقاضای پروانه اشتغال", "تعهدنامه اشتغال", "پروانه فعالیت راننده"},
                                printed.Select(Function(d) d.Split(ControlChars.Lf)(0)).ToArray())
                   Assert.All(printed, Sub(d)
                                           ' The first and last names must sit on consecutive
                                           ' lines in every form.
                                           Assert.Contains("نام: رضا" & vbLf & "نام خانوادگی: کریمی", d)
                                           Assert.Contains("شماره پرونده: 3001", d)
                                           Assert.Contains("نام واحد صنفی: تاکسی سرویس", d)
                                           Assert.Contains("شماره موتور: M-778", d)
                                       End Sub)
                   Assert.Empty(Ui.Messages)
                   f.Close()
               End Sub)
    End Sub

    ' A letter preset of the member file opens frm_andikator filled in (recipient, subject,
    ' body, template, photo name) and prints it as a letter prints.
    <Fact>
    Public Sub LetterPresetOpensTheLetterAndPrints()
        Login() : Templates()
        AddMember(3002, "sex", "خانم", "nam", "زهرا", "namkha", "نوری", "codemeli", "2222222222")
        ' With idandi set to 41, the new letter is numbered 42, which is asserted below as "شماره:
        ' 42".
        Env.Sql("UPDATE idandi SET id = 41")
        Ui.Run(Sub()
                   Ui.Messages.Clear()
                   Dim f = OpenFile(3002)
                   f.TabControl1.SelectedTab = f.Tab_print
                   ' Preset index 6 must fill the recipient, the subject and moarefi.doc, as
                   ' checked inside the dialog.
                   f.cmb_noename.SelectedIndex = 6
                   ClickWithDialog(Of frm_andikator)(Sub() f.btn_addname.PerformClick(),
                       Sub(d)
                           Assert.Equal("اداره نظارت بر اماکن عمومی استان", d.txt_saheb.Text)
                           Assert.Equal("معرفی به پلیس نظارت بر اماکن عمومی", d.txt_mozo.Text)
                           Assert.Equal("moarefi.doc", d.template)
                           ' For a member file, picname is the file id (3002); the partner preset
                           ' below uses the national id instead.
                           Assert.Equal("3002", d.picname)
                           ' The letter is printed while the dialog is still open, and its
                           ' document is read once ClickWithDialog returns.
                           d.btn_print.PerformClick()
                       End Sub)
                   Dim letter = Docs("printed").Single()
                   Assert.StartsWith("معرفی نامه", letter)
                   Assert.Contains("شماره: 42", letter)
                   ' The sex column supplies the title "خانم" that comes before the name in the
                   ' body.
                   Assert.Contains("معرفی خانم زهرا نوری به اداره نظارت بر اماکن عمومی", letter)
                   Assert.Contains("شماره پرونده: 3002", letter)
                   Assert.Empty(Ui.Messages)
                   f.Close()
               End Sub)
    End Sub

    ' Letter preset rules: an unpaid debt with "چاپ" ticked blocks the letter; the file's partners are named
    ' after the holder in the body.
    <Fact>
    Public Sub LetterPresetBlockedByDebtAndNamesPartners()
        Login()
        ' A bedehkar of 5000 gives the file a debt; no templates are fetched because this test
        ' never prints.
        AddMember(3003, "nam", "جواد", "namkha", "صالحی", "codemeli", "3333333333", "raste", "نانوایی", "bedehkar", 5000)
        Env.Sql("INSERT INTO sharik (id, sex, nam, namkha, codemeli) VALUES (3003, 'خانم', 'لیلا', 'صالحی', '4444444444')")
        Ui.Run(Sub()
                   Ui.Messages.Clear()
                   Dim f = OpenFile(3003)
                   f.TabControl1.SelectedTab = f.Tab_print
                   f.cmb_noename.SelectedIndex = 1
                   ' The test relies on chk_bedehi being ticked when the file opens, so this first
                   ' click is refused with the debt message and no letter opens.
                   f.btn_addname.PerformClick()
                   Assert.Equal({"قبل از تسویه بدهی امکان چاپ وجود ندارد"}, Ui.Messages.ToArray())
                   ' Once the box is unticked, the same click opens the letter dialog despite the
                   ' debt.
                   f.chk_bedehi.Checked = False
                   ClickWithDialog(Of frm_andikator)(Sub() f.btn_addname.PerformClick(),
                       Sub(d)
                           Assert.Equal("شهرداری منطقه مربوطه", d.txt_saheb.Text)
                           ' The partner from sharik comes after the holder, each with a title and
                           ' national id, and "و" joins the two.
                           Assert.Contains("آقای جواد صالحی به کد ملی 3333333333 و خانم لیلا صالحی به کد ملی 4444444444 متقاضی", d.txt_matn.Text)
                           Assert.Contains("در رسته نانوایی", d.txt_matn.Text)
                           Assert.Equal("a5.doc", d.template)
                       End Sub)
                   ' The one message is still the earlier debt refusal; the second click added
                   ' none.
                   Assert.Single(Ui.Messages)
                   f.Close()
               End Sub)
    End Sub

    ' A preset of a partner's record (frm_shagelin) takes the partner's name and photo and the
    ' file's trade.
    <Fact>
    Public Sub PartnerLetterPresetTakesTheFilesTrade()
        Login()
        AddMember(3004, "nam", "اکبر", "namkha", "رحیمی", "raste", "قنادی")
        Env.Sql("INSERT INTO sharik (id, nam, namkha, codemeli) VALUES (3004, 'امید', 'رحیمی', '5555555555')")
        ' The insert does not set id0, so it is read back to open this exact partner row.
        Dim id0 = CInt(Env.Sql("SELECT id0 FROM sharik WHERE id = 3004").Rows(0)(0))
        Ui.Run(Sub()
                   Ui.Messages.Clear()
                   Dim s As New frm_shagelin With {.id = 3004, .id0 = id0, .semat = 2}
                   s.Show()
                   ' open loads the partner row named by id and id0 before the preset is chosen.
                   s.open()
                   s.TabControl1.SelectedTab = s.TabPage2
                   s.cmb_noename.SelectedIndex = 4
                   ClickWithDialog(Of frm_andikator)(Sub() s.btn_addname.PerformClick(),
                       Sub(d)
                           Assert.Equal("معرفی به آزمون", d.txt_mozo.Text)
                           Assert.Contains("آقای امید رحیمی به کد ملی 5555555555 جهت آزمون در رسته قنادی", d.txt_matn.Text)
                           Assert.Equal("a5.doc", d.template)
                           Assert.Equal("5555555555", d.picname)
                           ' The file number field takes the member file id (3004), not anything
                           ' from the partner row.
                           Assert.Equal("3004", d.txt_parvande.Text)
                       End Sub)
                   Assert.Empty(Ui.Messages)
                   s.Close()
               End Sub)
    End Sub

    ' Frm_find's print shows the search's rows in the chosen report.
    <Fact>
    Public Sub FindPrintShowsTheSearchedFiles()
        Login()
        AddMember(4001, "nam", "کاوه", "namkha", "صدری", "raste", "نانوایی", "vazyat", "فعال")
        AddMember(4002, "nam", "کاوه", "namkha", "نیکو", "raste", "قنادی", "vazyat", "فعال")
        AddMember(4003, "nam", "بهرام", "namkha", "دلیری", "raste", "قصابی", "vazyat", "فعال")
        Ui.Run(Sub()
                   Ui.Messages.Clear()
                   Dim f As New Frm_find()
                   f.Show()
                   f.txt_nam.Text = "کاوه"
                   f.btn_print.PerformClick()
                   ' The search runs on BackgroundWorker1; the test waits for it and then pumps so
                   ' that the report form is shown before it is read.
                   Ui.WaitUntil(Function() Not f.BackgroundWorker1.IsBusy)
                   Ui.Pump()
                   ' This is the default frm_report instance from My.Forms, the one whose viewer
                   ' the test inspects.
                   Dim report = Global.lorlavo.My.MyProject.Forms.frm_report
                   Assert.Equal("lorlavo.Report_1.rdlc", report.ReportViewer1.LocalReport.ReportEmbeddedResource)
                   Dim text = report.ReportViewer1.Text
                   ' Rows read as id, first name, last name and trade; only the two files named
                   ' کاوه match, so 4003 must be absent.
                   Assert.Contains("4001 | کاوه | صدری | نانوایی", text)
                   Assert.Contains("4002 | کاوه | نیکو | قنادی", text)
                   Assert.DoesNotContain("بهرام", text)
                   Assert.Empty(Ui.Messages)
                   report.Close()
                   f.Close()
               End Sub)
    End Sub

    ' The account tab's print shows the statement with the file's name, balance and entries.
    <Fact>
    Public Sub AccountStatementShowsNameBalanceAndEntries()
        Login()
        ' The member's bedehkar of 250000 equals the entries below: a 300000 debit minus a 50000
        ' credit.
        AddMember(5001, "nam", "سارا", "namkha", "امینی", "advahed", "بازار", "pevahed", "7", "bedehkar", 250000)
        Env.Sql("INSERT INTO hesabaza (code, sharh, bedehkar, bestankar, [date]) VALUES (5001, 'حق عضویت', 300000, 0, '1403/01/10')")
        Env.Sql("INSERT INTO hesabaza (code, sharh, bedehkar, bestankar, [date]) VALUES (5001, 'واریز', 0, 50000, '1403/02/10')")
        Ui.Run(Sub()
                   Ui.Messages.Clear()
                   Dim f = OpenFile(5001)
                   f.TabControl1.SelectedTab = f.Tab_mali
                   ' Index 0 selects the statement.
                   f.cmb_rpt.SelectedIndex = 0
                   f.btn_print.PerformClick()
                   Dim report = Global.lorlavo.My.MyProject.Forms.frm_report
                   Dim text = report.ReportViewer1.Text
                   Assert.Contains("صورتحساب آقای سارا امینی", text)
                   Assert.Contains("بازار پلاک 7", text)
                   Assert.Contains("مبلغ قابل پرداخت : 250000", text)
                   Assert.Contains("1403/01/10 | حق عضویت | 300000 | 0", text)
                   Assert.Contains("1403/02/10 | واریز | 0 | 50000", text)
                   Assert.Empty(Ui.Messages)
                   report.Close()
                   f.Close()
               End Sub)
    End Sub

    ' Both arrears notices (A4, A5) take the nine parameters and show the notice text, without
    ' the head's name when it is unticked; a parameter name the report does not declare is refused.
    <Fact>
    Public Sub ArrearsNoticesShowTheTextAndUnknownParameterIsRefused()
        Login()
        AddMember(5002, "nam", "نادر", "namkha", "پاکزاد", "bedehkar", 90000)
        Ui.Run(Sub()
                   Ui.Messages.Clear()
                   Dim f = OpenFile(5002)
                   f.TabControl1.SelectedTab = f.Tab_mali
                   ' The original notice text is kept so it can be restored before the form
                   ' closes.
                   Dim matn = f.txt_matnname.Text
                   f.txt_matnname.Text = "لطفا بدهی خود را پرداخت نمایید"
                   ' With chk_rais unticked, etrais must not appear in either notice.
                   f.chk_rais.Checked = False
                   Dim report = Global.lorlavo.My.MyProject.Forms.frm_report
                   For Each i In {1, 2}
                       f.cmb_rpt.SelectedIndex = i
                       f.btn_print.PerformClick()
                       ' The embedded report name is the index plus one: index 1 gives
                       ' Report_hesab2, and index 2 gives Report_hesab3.
                       Assert.Equal("lorlavo.Report_hesab" & (i + 1) & ".rdlc", report.ReportViewer1.LocalReport.ReportEmbeddedResource)
                       Assert.Contains("لطفا بدهی خود را پرداخت نمایید", report.ReportViewer1.Text)
                       Assert.Contains("مبلغ قابل پرداخت : 90000", report.ReportViewer1.Text)
                       Assert.DoesNotContain(etrais, report.ReportViewer1.Text)
                   Next
                   ' SetParameters rejects a parameter name that the loaded report (Report_hesab3,
                   ' the last one shown) does not declare, and throws LocalProcessingException.
                   Assert.Throws(Of LocalProcessingException)(Sub() report.ReportViewer1.LocalReport.SetParameters(New ReportParameter("mablagh", "1")))
                   Assert.Empty(Ui.Messages)
                   report.Close()
                   f.txt_matnname.Text = matn : f.chk_rais.Checked = True ' closing keeps both in the registry
                   f.Close()
               End Sub)
    End Sub
End Class
