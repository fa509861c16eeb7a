Imports System.IO
Imports Microsoft.Win32

' The main window's picture, links and font check, and the settings window (frm_base).
' Frm_Main is never closed here (its FormClosed ends the program): each test shows a new instance
' and hides it, leaving the default instance's first load to StartTests.MainWindowListsTodaysReminders.
Public Class MainSettingsTests
    Private Shared Function Setting(ByVal name As String) As Object
        Using key = Registry.CurrentUser.OpenSubKey("Software\lorlavo")
            Return If(key Is Nothing, Nothing, key.GetValue(name))
        End Using
    End Function

    Private Shared Function ShowMain() As Frm_Main
        Dim f As New Frm_Main()
        f.Show()
        Ui.Pump()
        Return f
    End Function

    ' A click on a picture or label, as the user's mouse gives it.
    Private Shared Sub ClickOn(ByVal c As Control)
        Ui.Raise(c, "OnClick", EventArgs.Empty)
    End Sub

    ' A chosen .jpg shows, its path is stored and the next main window load shows it; cancelling
    ' the dialog brings back the built-in picture and clears the stored path.
    <Fact>
    Public Sub BackgroundPictureIsKeptAndRestored()
        Login()
        Dim jpg = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".jpg")
        Using b As New Bitmap(37, 23)
            b.Save(jpg, Imaging.ImageFormat.Jpeg)
        End Using
        Ui.Run(Sub()
                   Dim f = ShowMain()
                   Ui.Files.Enqueue(jpg)
                   f.mno_background.PerformClick()
                   Assert.Equal(New Size(37, 23), f.PictureBox1.Image.Size)
                   Assert.Equal(jpg, Setting("background"))
                   Dim g = ShowMain()
                   Assert.Equal(New Size(37, 23), g.PictureBox1.Image.Size)
                   Assert.Equal(New Size(37, 23), g.TabPage3.BackgroundImage.Size)
                   g.mno_background.PerformClick()
                   Assert.Equal(Global.lorlavo.My.Resources.back.Size, g.PictureBox1.Image.Size)
                   Assert.Equal("", Setting("background"))
                   f.Hide() : g.Hide()
               End Sub)
    End Sub

    ' Each link hands its address to the browser. Mono 6.8 finds xdg-open but never runs it
    ' and runs the address itself when an executable of that name is on PATH: so the stand-in
    ' browser is one tiny script per expected address, noting that it ran.
    <Fact>
    Public Sub LinksOpenInTheBrowser()
        Login()
        Dim dir = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "browser-" & Guid.NewGuid().ToString("N"))).FullName
        Dim opened = Path.Combine(dir, "opened.txt")
        Dim otp = "user=tester&otp=" & (CLng(Shamsi().Replace("/", "")) * 13591017L).ToString()
        Dim expected = {"http://sms.portal.example?" & otp, "http://iranianasnaf.ir/Forms/Public/Login/default.aspx",
                        "http://203.0.113.10:7079", "https://gnaf.post.ir/portal/#postcodeFinder",
                        "https://www.iranamlaak.ir/Forms/Contracts/FilterContractsByContractSide.aspx", "http://portal.example",
                        "http://sms.portal.example?" & otp, "http://sms.portal.example/report?" & otp,
                        "http://sms.portal.example/report?" & otp, "http://sms.portal.example/charging?" & otp}
        For Each url In expected
            Dim script = Path.Combine(dir, url)
            Directory.CreateDirectory(Path.GetDirectoryName(script))
            File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo ""$0"" >> '" & opened & "'" & vbLf)
        Next
        Process.Start(New ProcessStartInfo("chmod", "-R +x """ & dir & """") With {.UseShellExecute = False}).WaitForExit()
        Dim oldPath = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", dir & ":" & oldPath)
        Try
            Ui.Run(Sub()
                       Dim f = ShowMain()
                       Ui.Messages.Clear()
                       Dim clicks As New List(Of Action) From {
                           Sub() ClickOn(f.Pic_sms), Sub() ClickOn(f.Pic_iranianasnaf), Sub() ClickOn(f.Pic_auto),
                           Sub() ClickOn(f.pic_post), Sub() ClickOn(f.pic_amlak), Sub() f.lab_valdara.PerformClick(),
                           Sub() f.mno_sendsms.PerformClick(), Sub() f.mno_rptsms.PerformClick(),
                           Sub() f.mno_smsman.PerformClick(), Sub() f.mno_charje.PerformClick()}
                       For i = 0 To clicks.Count - 1
                           clicks(i)()
                           Assert.Empty(Ui.Messages)
                           Ui.WaitUntil(Function() File.Exists(opened) AndAlso File.ReadAllLines(opened).Length = i + 1)
                       Next
                       Assert.Equal(expected, File.ReadAllLines(opened).Select(Function(l) l.Substring(dir.Length + 1)))
                       f.Hide()
                   End Sub)
        Finally
            Environment.SetEnvironmentVariable("PATH", oldPath)
        End Try
    End Sub

    ' Without the SMS permission, or (for the menu) without a data folder, nothing opens; with
    ' no browser on the machine the link's own error box shows.
    <Fact>
    Public Sub SmsLinksNeedPermissionAndDataFolder()
        Login()
        Ui.Run(Sub()
                   Dim f = ShowMain()
                   Ui.Messages.Clear()
                   sms = False
                   ClickOn(f.Pic_sms)
                   f.mno_sendsms.PerformClick() : f.mno_rptsms.PerformClick() : f.mno_smsman.PerformClick() : f.mno_charje.PerformClick()
                   Assert.Equal(Enumerable.Repeat("شما دسترسی به این بخش ندارید", 5), Ui.Messages)
                   Ui.Messages.Clear()
                   sms = True : datapath = ""
                   f.mno_sendsms.PerformClick() : f.mno_rptsms.PerformClick() : f.mno_smsman.PerformClick() : f.mno_charje.PerformClick()
                   Assert.Equal(Enumerable.Repeat("لطفا ابتدا آدرس پایگاه داده را از بخش اطلاعات پایه وارد نمایید", 4), Ui.Messages)
                   Ui.Messages.Clear()
                   ClickOn(f.pic_post)
                   Ui.WaitUntil(Function() Ui.Messages.Count = 1)
                   f.Hide()
               End Sub)
    End Sub

    ' With B Titr / B Mitra missing, the main window's load and frm_base's button write the
    ' three fonts into Desktop\FONTS and ask the user to install them.
    <Fact>
    Public Sub FontsAreWrittenToTheDesktop()
        Login()
        Dim fonts = Path.Combine(My.Computer.FileSystem.SpecialDirectories.Desktop, "FONTS")
        Dim expect = Sub()
                         Assert.Equal("را بر روی سیستم نصب نمایید B Mitrab و B Mitra و B Titr لطفا فونت های", Ui.Messages.Single())
                         Assert.Equal(Global.lorlavo.My.Resources.BTITRBD, File.ReadAllBytes(Path.Combine(fonts, "BTITRBD.TTF")))
                         Assert.Equal(Global.lorlavo.My.Resources.BMITRA, File.ReadAllBytes(Path.Combine(fonts, "BMITRA.TTF")))
                         Assert.Equal(Global.lorlavo.My.Resources.BMITRABD, File.ReadAllBytes(Path.Combine(fonts, "BMITRABD.TTF")))
                         Directory.Delete(fonts, True)
                         Ui.Messages.Clear()
                     End Sub
        If Directory.Exists(fonts) Then Directory.Delete(fonts, True)
        Ui.Run(Sub()
                   Ui.Messages.Clear()
                   Dim f = ShowMain()
                   expect()
                   Dim b As New frm_base()
                   b.Show()
                   b.btn_installfonts.PerformClick()
                   expect()
                   b.Dispose() : f.Hide()
               End Sub)
    End Sub

    ' A browsed folder sets datapath and oleconstring; closing the window keeps the folder and
    ' the date direction, which the login window and the next frm_base read back.
    <Fact>
    Public Sub DataFolderAndDirectionAreKept()
        Login()
        Dim folder = NewDataFolder()
        Ui.Run(Sub()
                   Dim b As New frm_base()
                   b.Show()
                   Ui.Files.Enqueue(folder)
                   b.btn_open.PerformClick()
                   Assert.Equal(folder, datapath)
                   Assert.EndsWith("Data Source=" & folder & "\data.mdb", oleconstring)
                   b.chk_lefttoright.Checked = True
                   b.Close()
                   Assert.Equal(folder, Setting("datapath"))
                   Assert.Equal("True", Setting("lefttoright"))
                   datapath = "" : lefttoright = False
                   Dim l As New frm_new_login()
                   l.Show()
                   Assert.Equal(folder, datapath)
                   Assert.True(lefttoright)
                   l.Dispose()
                   datapath = ""
                   Dim c As New frm_base()
                   c.Show()
                   Assert.Equal(folder, c.txt_datapath.Text)
                   Assert.Equal(folder, datapath)
                   Assert.True(c.chk_lefttoright.Checked)
                   c.chk_lefttoright.Checked = False
                   c.Close()
                   Assert.Equal("False", Setting("lefttoright"))
               End Sub)
    End Sub

    ' On a fresh folder the download brings the templates and the empty database, and a DLL
    ' missing from the program's folder as it was built, without an error box (and the upgrade then
    ' runs on it, as a new user goes on); an existing data.mdb is kept; with no folder set the
    ' code's own box shows.
    <Fact>
    Public Sub DownloadFillsAFreshFolder()
        Login()
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "fresh-" & Guid.NewGuid().ToString("N"))).FullName
        Dim dll = Path.Combine(Application.StartupPath, "Microsoft.ReportViewer.Common.dll"), built = File.ReadAllBytes(dll)
        Dim away = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".dll")
        File.Move(dll, away)
        Try
            Ui.Run(Sub()
                       Ui.Messages.Clear()
                       Dim b As New frm_base()
                       b.Show()
                       b.txt_datapath.Text = folder
                       b.Button1.PerformClick()
                       Assert.Empty(Ui.Messages)
                       Assert.Equal(built, File.ReadAllBytes(dll))
                       For Each name In {"a4", "a5", "a51", "tagaza", "moarefi", "tahod", "sabege", "ejare", "fish"}
                           Assert.Equal(File.ReadAllBytes(Path.Combine(Root, "src", "templates", name & ".doc")),
                                        File.ReadAllBytes(Path.Combine(folder, "templates", name & ".doc")))
                       Next
                       b.Button3.PerformClick()
                       Assert.Equal({"جدول با موفقیت به روز رسانی شد"}, Ui.Messages)
                       Ui.Messages.Clear()
                       AddMember(7001, "nam", "کیان")
                       b.Button1.PerformClick()
                       Assert.Empty(Ui.Messages)
                       Assert.Equal(1, Sql("SELECT id FROM table1 WHERE id = 7001").Rows.Count)
                       b.txt_datapath.Text = ""
                       b.Button1.PerformClick()
                       Assert.Equal({"لطفا ابتدا آدرس پایگاه داده را وارد نمایید"}, Ui.Messages)
                       b.Dispose()
                   End Sub)
        Finally
            File.Delete(dll) : File.Move(away, dll)
        End Try
    End Sub

    ' On a database of an older version (table1 without tatil, raste without id, partners and
    ' agents without id0 and the columns after tahsil, letter numbers as text; two rows each) the
    ' upgrade logs only the columns already there; run twice it keeps every row, numbers the new
    ' counters in row order, makes letter numbers numbers and gives partners semat 2 and agents 3.
    ' Categories and partners are then added, edited and deleted on it. Without data.mdb the "not
    ' found" box shows.
    <Fact>
    Public Sub UpgradeBringsAnOlderDatabaseUpToDate()
        Dim folder = Login()
        Dim rows = Function(q As String) Sql(q).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray()
        Dim person = " (id int, nam varchar(250), namkha varchar(250), namped varchar(250), codemeli varchar(250), shenas varchar(250), tavalod varchar(250), sadere varchar(250), tahsil varchar(250))"
        Sql("ALTER TABLE table1 DROP COLUMN tatil")
        For Each t In {"raste", "sharik", "mobasher", "andikator"}
            Sql("DROP TABLE " & t)
        Next
        Sql("CREATE TABLE raste (code varchar(250), raste varchar(250))")
        Sql("CREATE TABLE andikator (id varchar(250), [date] varchar(250), sr varchar(250), shomare varchar(250), tarikh varchar(250), saheb varchar(250), mozo varchar(250), matn memo, parvande varchar(250))")
        Sql("INSERT INTO raste VALUES ('101010', 'نانوایی'), ('202020', 'قنادی')")
        Sql("INSERT INTO andikator (id, mozo) VALUES ('1001', 'الف'), ('1002', 'ب')")
        For Each t In {"sharik", "mobasher"}
            Sql("CREATE TABLE " & t & person)
            Sql("INSERT INTO " & t & " VALUES (3004, 'مریم', 'کریمی', 'رضا', '0012345679', '77', '1365/01/01', 'تبریز', 'دیپلم'), (3004, 'مینا', 'کریمی', 'رضا', '0012345680', '78', '1366/01/01', 'تبریز', 'دیپلم')")
        Next
        AddMember(3004, "nam", "اکبر")
        Ui.Run(Sub()
                   Ui.Messages.Clear()
                   Dim b As New frm_base()
                   b.Show()
                   b.txt_datapath.Text = Path.GetTempPath()
                   b.Button3.PerformClick()
                   Assert.Equal({"پایگاه داده یافت نشد"}, Ui.Messages)
                   Ui.Messages.Clear()
                   b.txt_datapath.Text = folder
                   For Each existing In {104, 126}
                       b.Button3.PerformClick()
                       Dim log = b.txt_log.Lines.Where(Function(l) l <> "").ToArray()
                       Assert.Equal(existing, log.Length)
                       Assert.Equal(existing, log.Count(Function(l) l.Contains("already exists")))
                   Next
                   Assert.Equal({"جدول با موفقیت به روز رسانی شد", "جدول با موفقیت به روز رسانی شد"}, Ui.Messages)
                   b.Dispose()
               End Sub)
        Assert.Equal(0, Sql("SELECT COUNT(tatil) FROM table1").Rows(0)(0))
        Assert.Equal({"1 نانوایی", "2 قنادی"}, rows("SELECT id || ' ' || raste FROM raste ORDER BY id"))
        Assert.Equal({"1 مریم 2", "2 مینا 2"}, rows("SELECT id0 || ' ' || nam || ' ' || semat FROM sharik ORDER BY id0"))
        Assert.Equal({"1 مریم 3", "2 مینا 3"}, rows("SELECT id0 || ' ' || nam || ' ' || semat FROM mobasher ORDER BY id0"))
        Assert.Equal({"integer 1001 الف", "integer 1002 ب"}, rows("SELECT typeof(id) || ' ' || id || ' ' || mozo FROM andikator ORDER BY id"))
        Ui.Run(Sub()
                   Dim f = MenuWindows.OpenFromMenu(Of frm_raste)(Function(m) m.mno_raste)
                   f.cmb_noepar.Text = "تولیدی" : f.txt_isic.Text = "303030" : f.txt_raste.Text = "بستنی"
                   f.btn_ins.PerformClick()
                   Assert.Equal({"3", "2", "1"}, MenuWindows.Column(f.list_raste, 0))
                   For Each row In {1, 2}
                       f.list_raste.Items(row).Selected = True
                       MenuWindows.Fire(f, "list_raste_MouseDoubleClick", f.list_raste, MenuWindows.DoubleClick())
                       If row = 1 Then f.cmb_noepar.Text = "تولیدی" : f.txt_raste.Text &= " سنتی" : f.btn_ins.PerformClick() Else f.btn_del.PerformClick()
                   Next
                   Assert.Equal({"بستنی", "قنادی سنتی"}, MenuWindows.Column(f.list_raste, 2))
                   MenuWindows.Done(f)
                   Ui.Messages.Clear()
                   For Each id0 In {1, 2}
                       Dim d As New frm_shagelin With {.id = 3004, .id0 = id0, .semat = 2}
                       d.Show()
                       d.open()
                       d.cmb_sex.SelectedIndex = 1 : d.txt_telmanzel.Text = "04133336666" : d.txt_mobil.Text = "09147654321"
                       d.txt_nam.Text = "مرجان"
                       If id0 = 1 Then d.btn_save.PerformClick() : d.Close() Else d.btn_del.PerformClick()
                   Next
                   Assert.Equal({"عملیات ذخیره سازی اطلاعات با موفقیت به پایان رسید", "عملیات حذف اطلاعات با موفقیت به پایان رسید"}, Ui.Messages)
               End Sub)
        Assert.Equal({"1 مرجان 09147654321 2"}, rows("SELECT id0 || ' ' || nam || ' ' || mobil || ' ' || semat FROM sharik"))
        Assert.Equal(2, Sql("SELECT * FROM mobasher").Rows.Count)
    End Sub
End Class
