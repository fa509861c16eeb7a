Imports Microsoft.Win32

''' <summary>
''' Member file (frm_new): view licence, account entries and balance, notes badge and
''' the report settings kept in the registry.
''' </summary>
Public Class MemberAccountTests
    ' A file opened as search opens it, on its account tab.
    Private Shared Function OpenFile(ByVal id As Integer) As frm_new
        Dim f = Env.OpenFile(id)
        f.TabControl1.SelectedTab = f.Tab_mali
        Return f
    End Function

    ' An entry typed on the account tab and inserted (or saved over the picked one).
    Private Shared Sub Entry(ByVal f As frm_new, ByVal sharh As String, ByVal debit As String, ByVal credit As String)
        f.txt_sharh.Text = sharh : f.txt_bedehkar.Text = debit : f.txt_bestankar.Text = credit
        f.btn_ins.PerformClick()
    End Sub

    ' Double-clicks the account row with that description.
    Private Shared Sub DoubleClickEntry(ByVal f As frm_new, ByVal sharh As String)
        For Each i As ListViewItem In f.list_ghesab.Items
            i.Selected = (i.SubItems(2).Text = sharh)
        Next
        MenuWindows.Fire(f, "list_ghesab_MouseDoubleClick", f.list_ghesab, MenuWindows.DoubleClick())
    End Sub

    Private Shared Function Stored(ByVal id As Integer) As String
        Return Env.Sql("SELECT bedehkar FROM table1 WHERE id=?", id).Rows(0)(0).ToString()
    End Function

    ' "view licence" opens frm_parvane with the file's fields and the guild's name and head.
    <Fact>
    Public Sub ViewLicenceShowsTheFilesFields()
        Login()
        AddMember(6001, "nam", "رضا", "namkha", "توکلی", "codemeli", "0079876543", "namped", "محمود", "shenas", "123",
                  "tavalod", "1360/05/04", "raste", "نانوایی", "codeshogl", "1071", "shakhs", "حقیقی", "noepar", "توزیعی",
                  "daraje", "1", "barcode", "9988", "sodor", "1402/01/15", "engeza", "1407/01/15",
                  "advahed", "خیابان بهار", "pevahed", "18", "sabti", "45/2", "codeposti", "1111122222")
        IO.Directory.CreateDirectory(IO.Path.Combine(datapath, "pics"))
        Using b As New Bitmap(3, 4)
            b.Save(IO.Path.Combine(datapath, "pics", "6001.jpg"), Imaging.ImageFormat.Jpeg)
        End Using
        Ui.Run(Sub()
                   Ui.Messages.Clear()
                   Dim f = OpenFile(6001)
                   f.btn_parvane.PerformClick()
                   Dim p = Application.OpenForms.OfType(Of frm_parvane)().Single()
                   Assert.Equal({etsarbarg, etrais, "نانوایی", "نوع شخص : حقیقی", "نوع فعالیت : توزیعی", "درجه واحد صنفی : 1", "کد آیسیک : 1071", "شناسه صنفی : 9988"},
                                {p.lab_etsarbarg.Text, p.lab_etrais.Text, p.lab_raste.Text, p.lab_shakhs.Text, p.lab_noepar.Text, p.lab_daraje.Text, p.lab_isic.Text, p.lab_shenase.Text})
                   Assert.Equal({"تاریخ صدور : 1402/01/15", "تاریخ انقضاء : 1407/01/15", "نام : رضا", "نام خانوادگی : توکلی", "شماره شناسنامه : 123", "کدملی : 0079876543", "نام پدر : محمود", "تاریخ تولد : 1360/05/04"},
                                {p.lab_sodor.Text, p.lab_engeza.Text, p.lab_nam.Text, p.lab_namkha.Text, p.lab_shenas.Text, p.lab_codemeli.Text, p.lab_namped.Text, p.lab_tavalod.Text})
                   Assert.Equal({"نشانی : خیابان بهار", "پلاک آبی : 18", "پلاک ثبتی : 45/2", "کدپستی : 1111122222"},
                                {p.lab_advahed.Text, p.lab_pevahed.Text, p.lab_sabti.Text, p.lab_codeposti.Text})
                   Assert.Equal(New Size(3, 4), p.PictureBox1.Image.Size)
                   Assert.Empty(Ui.Messages)
                   p.Close()
                   f.Close()
               End Sub)
    End Sub

    ' Entries are inserted, edited by double-click and deleted after confirmation; each time
    ' the list, the balance on the file and table1.bedehkar follow.
    <Fact>
    Public Sub AccountEntriesInsertEditDeleteKeepTheBalance()
        Login()
        AddMember(6002, "nam", "لیلا", "namkha", "نوری")
        Ui.Run(Sub()
                   Ui.Messages.Clear()
                   Dim f = OpenFile(6002)
                   Entry(f, "حق عضویت", "500", "")
                   Entry(f, "واریز فیش", "", "200")
                   Assert.Equal({"300", "300", "300"}, {f.txt_bedehi.Text, f.lab_bedehi.Text, Stored(6002)})
                   Assert.Equal({"حق عضویت", "واریز فیش"}, MenuWindows.Column(f.list_ghesab, 2).OrderBy(Function(s) s).ToArray())
                   DoubleClickEntry(f, "حق عضویت")
                   Assert.Equal({Shamsi(), "500", ""}, {f.txt_ghesabdate.Text, f.txt_bedehkar.Text, f.txt_bestankar.Text})
                   f.txt_bedehkar.Text = "800"
                   f.btn_ins.PerformClick()
                   Assert.Equal({"600", "600"}, {f.txt_bedehi.Text, Stored(6002)})
                   Assert.Equal(2, f.list_ghesab.Items.Count)
                   DoubleClickEntry(f, "واریز فیش")
                   f.btn_del.PerformClick()
                   Assert.Equal({"800", "800", "800"}, {f.txt_bedehi.Text, f.lab_bedehi.Text, Stored(6002)})
                   Assert.Equal({"800"}, MenuWindows.Column(f.list_ghesab, 3))
                   Dim row = Env.Sql("SELECT name, [user] FROM hesabaza WHERE code=6002").Rows.Cast(Of DataRow)().Single()
                   Assert.Equal({"لیلا نوری", username}, {row(0), row(1)})
                   Dim ok = "عملیات ذخیره سازی اطلاعات با موفقیت به پایان رسید"
                   Assert.Equal({ok, ok, ok, "آیا برای حذف این اطلاعات مطمئن هستید؟"}, Ui.Messages.ToArray())
                   f.Close()
               End Sub)
    End Sub

    ' A description under two characters is refused with its message; a file not yet saved
    ' takes no entry; delete does nothing until an entry is picked, and nothing when answered No;
    ' with the database out of reach the error shows and the typed entry stays for another try.
    <Fact>
    Public Sub EntryChecksAndDeleteConfirmation()
        Login()
        AddMember(6003, "nam", "کامران", "namkha", "شیرازی", "bedehkar", 0)
        Ui.Run(Sub()
                   Ui.Messages.Clear()
                   Dim f = OpenFile(6003)
                   Entry(f, "ت", "100", "")
                   Assert.Equal({"لطفا شرح عملکرد را بصورت صحیح وارد نمایید"}, Ui.Messages.ToArray())
                   Entry(f, "ورودیه", "100", "")
                   Ui.Messages.Clear()
                   f.btn_del.PerformClick()
                   DoubleClickEntry(f, "ورودیه")
                   Ui.Answers.Enqueue(DialogResult.No)
                   f.btn_del.PerformClick()
                   Assert.Equal({"آیا برای حذف این اطلاعات مطمئن هستید؟"}, Ui.Messages.ToArray())
                   Dim db = IO.Path.Combine(datapath, "data.mdb")
                   IO.File.Move(db, db & ".away")
                   Ui.Messages.Clear()
                   Entry(f, "ورودیه", "50", "")
                   IO.File.Move(db & ".away", db)
                   Assert.Contains("data.mdb", Ui.Messages.Single())
                   Assert.Equal({"100", "100", "50"}, {f.txt_bedehi.Text, Stored(6003), f.txt_bedehkar.Text})
                   Assert.Single(f.list_ghesab.Items)
                   f.Close()
                   Dim n As New frm_new()
                   n.Show()
                   Ui.Messages.Clear()
                   Entry(n, "ورودیه", "100", "")
                   Assert.Empty(Ui.Messages)
                   n.Close()
                   Assert.Equal(1, Env.Sql("SELECT * FROM hesabaza").Rows.Count)
               End Sub)
    End Sub

    ' The file shows the balance kept in table1 until an entry changes it; then the balance is
    ' worked out again from every entry of this file (none of another file's), an edit keeps the
    ' entry's own date, and deleting the last entry leaves 0.
    <Fact>
    Public Sub BalanceIsWorkedOutFromAllTheFilesEntries()
        Login()
        AddMember(6004, "nam", "پرویز", "namkha", "جمالی", "bedehkar", 75)
        AddMember(60040, "nam", "دیگر", "bedehkar", 5000)
        Env.Sql("INSERT INTO hesabaza (code, sharh, bedehkar, bestankar, [date]) VALUES (6004, 'حق عضویت سالانه', 1000, 0, '1401/03/01')")
        Env.Sql("INSERT INTO hesabaza (code, sharh, bedehkar, bestankar, [date]) VALUES (60040, 'حق عضویت سالانه', 5000, 0, '1401/03/01')")
        Ui.Run(Sub()
                   Ui.Messages.Clear()
                   Dim f = OpenFile(6004)
                   Assert.Equal({"75", "75"}, {f.txt_bedehi.Text, f.lab_bedehi.Text})
                   DoubleClickEntry(f, "حق عضویت سالانه")
                   f.txt_bestankar.Text = "400"
                   f.btn_ins.PerformClick()
                   Assert.Equal({"-400", "-400"}, {f.txt_bedehi.Text, Stored(6004)})
                   Assert.Equal({"1401/03/01"}, MenuWindows.Column(f.list_ghesab, 1))
                   DoubleClickEntry(f, "حق عضویت سالانه")
                   f.btn_del.PerformClick()
                   Assert.Equal({"0", "0"}, {f.txt_bedehi.Text, Stored(6004)})
                   Assert.Empty(f.list_ghesab.Items)
                   Assert.Equal("5000", Stored(60040))
                   f.Close()
               End Sub)
    End Sub

    ' The notes badge shows on a file with notes, not on one without, and follows the notes box.
    <Fact>
    Public Sub NotesBadgeShowsWhenNotesArePresent()
        Login()
        AddMember(6005, "nam", "مینا", "tozih", "پیگیری مدارک")
        AddMember(6006, "nam", "سیما")
        Ui.Run(Sub()
                   Dim f = OpenFile(6005)
                   Dim g = OpenFile(6006)
                   Assert.True(f.lab_notification.Visible)
                   Assert.False(g.lab_notification.Visible)
                   f.txt_tozih.Text = ""
                   Assert.False(f.lab_notification.Visible)
                   f.Close()
                   g.Close()
               End Sub)
    End Sub

    ' The report text and the chief's-signature choice are kept in the registry when a file
    ' closes and come back on the next opening; a cleared text brings back the form's own text.
    <Fact>
    Public Sub ReportSettingsAreKeptAcrossOpenings()
        Login()
        AddMember(6007, "nam", "هادی")
        Dim key = Registry.CurrentUser.CreateSubKey("Software\lorlavo")
        Dim matn = key.GetValue("matnname"), rais = key.GetValue("rais")
        key.Close()
        Try
            Ui.Run(Sub()
                       Dim designed As String
                       Using d As New frm_new()
                           designed = d.txt_matnname.Text
                       End Using
                       Dim f = OpenFile(6007)
                       f.txt_matnname.Text = "لطفا تا پایان ماه پرداخت نمایید"
                       f.chk_rais.Checked = False
                       f.Close()
                       f = OpenFile(6007)
                       Assert.Equal("لطفا تا پایان ماه پرداخت نمایید", f.txt_matnname.Text)
                       Assert.False(f.chk_rais.Checked)
                       f.txt_matnname.Text = ""
                       f.chk_rais.Checked = True
                       f.Close()
                       f = OpenFile(6007)
                       Assert.Equal(designed, f.txt_matnname.Text)
                       Assert.True(f.chk_rais.Checked)
                       f.Close()
                   End Sub)
        Finally
            key = Registry.CurrentUser.CreateSubKey("Software\lorlavo")
            If matn Is Nothing Then key.DeleteValue("matnname", False) Else key.SetValue("matnname", matn)
            If rais Is Nothing Then key.DeleteValue("rais", False) Else key.SetValue("rais", rais)
            key.Close()
        End Try
    End Sub
End Class
