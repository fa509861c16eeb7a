' Member file (frm_new) and its partners / agents / drivers (frm_shagelin).
Public Class MemberTests
    ' A national id whose check digit passes the rule the program uses (codemelli).
    Private Shared Function NationalId(ByVal nine As String) As String
        Dim s = 0
        For i = 0 To 8
            s += (AscW(nine(i)) - 48) * (10 - i)
        Next
        Dim r = s Mod 11
        Return nine & If(r < 2, r, 11 - r).ToString()
    End Function

    ' Opens a new member file as the menu "متقاضی جدید" does.
    Private Shared Function OpenNew() As frm_new
        Dim f As New frm_new()
        f.semat = 1
        f.Show()
        Return f
    End Function

    ' Fills every field the save checks ask for with valid values.
    Private Shared Sub Fill(ByVal f As frm_new, ByVal code As String)
        f.cmb_sex.SelectedIndex = 0 : f.txt_codemeli.Text = code : f.txt_sadere.Text = sadereh(code.Substring(0, 3))
        f.txt_nam.Text = "علی" : f.txt_namkha.Text = "رضایی" : f.txt_namped.Text = "حسن"
        f.txt_tavalod.Text = "1360/05/12" : f.txt_shenas.Text = "123" : f.cmb_tahsil.SelectedIndex = 4
        f.cmb_tahol.SelectedIndex = 0 : f.txt_ttahol.Text = "2" : f.txt_telvahed.Text = "04133334444"
        f.txt_telmanzel.Text = "04133335555" : f.txt_mobil.Text = "09121234567"
    End Sub

    Private Shared Sub Save(ByVal f As frm_new)
        f.btn_save.PerformClick()
        Ui.WaitUntil(Function() Not f.BackgroundWorker2.IsBusy)
        Ui.Pump()
    End Sub

    ' Saves a complete new file through the form and returns its id.
    Private Shared Function SaveNew(ByVal code As String) As Integer
        Dim id = 0
        Ui.Run(Sub()
                   Dim f = OpenNew()
                   Fill(f, code)
                   Save(f)
                   id = f.id
                   f.Close()
               End Sub)
        Return id
    End Function

    Private Shared Function Row(ByVal id As Integer) As DataRow
        Return Env.Sql("SELECT * FROM table1 WHERE id = ?", id).Rows(0)
    End Function

    ' The menu opens an empty file; a complete form is saved as id 1001 with every column of
    ' the insert filled, the next as max(id)+1, and the id table follows.
    <Fact>
    Public Sub NewFileFromTheMenuIsSaved()
        Login()
        Ui.Run(Sub()
                   Ui.Messages.Clear()
                   Dim main = Global.lorlavo.My.MyProject.Forms.Frm_Main
                   main.mno_new.PerformClick()
                   Dim f = Application.OpenForms.OfType(Of frm_new)().Last()
                   Fill(f, NationalId("001234567"))
                   Save(f)
                   Assert.Contains("عملیات ذخیره سازی اطلاعات با موفقیت به پایان رسید", Ui.Messages)
                   Assert.Equal("1001", f.lab_id.Text)
                   f.Close()
               End Sub)
        Dim r = Row(1001)
        Assert.Equal({"علی", "تهران مرکزی", "اقدام"}, {r("nam"), r("sadere"), r("vazyat")})
        Dim empty = r.Table.Columns.Cast(Of DataColumn)().Where(Function(c) IsDBNull(r(c))).Select(Function(c) c.ColumnName)
        Assert.Equal({"pekhodro", "mark", "sharik", "mobasher"}, empty.ToArray())
        Env.Sql("UPDATE table1 SET id = 1041 WHERE id = 1001")
        Assert.Equal(1042, SaveNew(NationalId("001234568")))
        Assert.Equal(1042L, Env.Sql("SELECT id FROM id").Rows(0)(0))
    End Sub

    ' The checks stop at the first short field with its message, and nothing is written.
    <Fact>
    Public Sub SaveStopsAtTheFirstShortField()
        Login()
        Ui.Run(Sub()
                   Dim f = OpenNew()
                   Fill(f, NationalId("001234567"))
                   f.txt_mobil.Text = "0912123456"
                   Ui.Messages.Clear()
                   Save(f)
                   Assert.Equal({"  شماره تلفن همراه درج نشده است  "}, Ui.Messages.ToArray())
                   f.txt_nam.Text = "ع"
                   Ui.Messages.Clear()
                   Save(f)
                   Assert.Equal({"  نام فرد درج نشده است  "}, Ui.Messages.ToArray())
                   f.Close()
               End Sub)
        Assert.Equal(0, Env.Sql("SELECT * FROM table1").Rows.Count)
    End Sub

    ' A file opened from search shows its row (expired licence as منقضی), an edit updates
    ' the same row, and the plate number does not grow over load and save.
    <Fact>
    Public Sub OpenedFileIsEditedAndSaved()
        Login()
        Dim id = SaveNew(NationalId("001234567"))
        Env.Sql("UPDATE table1 SET vazyat = 'فعال', engeza = ?, pe3 = '12', pekhodro = 'ب' WHERE id = ?", Env.Shamsi(-5), id)
        For i = 1 To 2
            Ui.Run(Sub()
                       Dim f = OpenFile(id)
                       Assert.Equal({"علی", "منقضی", "Red"}, {f.txt_nam.Text, f.lab_vazyat.Text, f.lab_vazyat.ForeColor.Name})
                       f.txt_mobil.Text = "0914000000" & i
                       Save(f)
                       f.Close()
                   End Sub)
        Next
        Dim rows = Env.Sql("SELECT mobil, pe3 FROM table1").Rows
        Assert.Equal({"09140000002", "12"}, rows.Cast(Of DataRow)().Single().ItemArray)
    End Sub

    ' A bad check digit is refused and cleared; a good one fills the issuing office and, on a
    ' new file only, warns when the code is in table1, sharik or mobasher.
    <Fact>
    Public Sub NationalIdIsCheckedAndDuplicatesWarned()
        Login()
        Dim taken = NationalId("001234567"), partner = NationalId("011111111"), agent = NationalId("015111111")
        Env.AddMember(1001, "codemeli", taken)
        Env.Sql("INSERT INTO sharik (id, codemeli) VALUES (1001, ?)", partner)
        Env.Sql("INSERT INTO mobasher (id, codemeli) VALUES (1001, ?)", agent)
        Ui.Run(Sub()
                   Dim f = OpenNew()
                   Ui.Messages.Clear()
                   Leave(f.txt_codemeli, "0012345678", f.txt_telvahed)
                   Assert.Equal("", f.txt_codemeli.Text)
                   Leave(f.txt_codemeli, "+012345678", f.txt_telvahed)
                   Assert.Equal("", f.txt_codemeli.Text)
                   Leave(f.txt_codemeli, taken, f.txt_telvahed)
                   Assert.Equal("تهران مرکزی", f.txt_sadere.Text)
                   Leave(f.txt_codemeli, partner, f.txt_telvahed)
                   Leave(f.txt_codemeli, agent, f.txt_telvahed)
                   Leave(f.txt_codemeli, NationalId("020000000"), f.txt_telvahed)
                   Assert.Equal("تهران شرق", f.txt_sadere.Text)
                   f.Close()
                   Dim opened = OpenFile(1001)
                   Leave(opened.txt_codemeli, partner, opened.txt_telvahed)
                   opened.Close()
                   Dim dup = "کد ملی وارد شده قبلا در سیستم ثبت شده است"
                   Assert.Equal({" کد ملی وارد شده صحیح نمی باشد ", " کد ملی وارد شده صحیح نمی باشد ", dup, dup, dup}, Ui.Messages.ToArray())
               End Sub)
    End Sub

    ' Types text into the box and moves on to the next control, as the user leaves a field.
    Private Shared Sub Leave(ByVal box As TextBox, ByVal text As String, ByVal [next] As Control)
        box.Focus()
        box.Text = text
        [next].Focus()
        Ui.Pump(50)
    End Sub


    ' Runs the action on the first dialog of type T once it shows, then closes it (for forms the
    ' program opens with ShowDialog); a failure inside is thrown again by Rethrow.
    Private Shared dialogError As Exception
    Private Shared Sub WhenShown(Of T As Form)(ByVal act As Action(Of T))
        dialogError = Nothing
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim d = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                   If d Is Nothing Then Return
                                   timer.Stop()
                                   Try
                                       act(d)
                                   Catch ex As Exception
                                       dialogError = ex
                                   End Try
                                   If Not d.IsDisposed Then d.Close()
                               End Sub
        timer.Start()
    End Sub
    Private Shared Sub Rethrow(Optional ByVal owner As Form = Nothing)
        Ui.Pump()
        ' The window under the closed dialog is activated again, as the window system does for the
        ' user (Xvfb has no window manager to do it).
        If owner IsNot Nothing Then Ui.Raise(owner, "OnActivated", EventArgs.Empty)
        If dialogError IsNot Nothing Then Throw dialogError
    End Sub

    ' Selects the list row whose column col reads text and double-clicks it.
    Private Shared Sub DoubleClick(ByVal list As ListView, ByVal col As Integer, ByVal text As String)
        Dim item = list.Items.Cast(Of ListViewItem)().First(Function(x) x.SubItems(col).Text = text)
        list.SelectedItems.Clear()
        item.Selected = True
        Ui.Raise(list, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
    End Sub

    Private Shared Sub FillPerson(ByVal d As frm_shagelin, ByVal code As String, ByVal nam As String)
        d.txt_codemeli.Text = code : d.txt_sadere.Text = sadereh(code.Substring(0, 3))
        d.txt_nam.Text = nam : d.txt_namkha.Text = "کریمی" : d.txt_namped.Text = "رضا"
        d.txt_tavalod.Text = "1365/01/01" : d.txt_shenas.Text = "77" : d.cmb_tahsil.SelectedIndex = 4
        d.txt_telmanzel.Text = "04133336666" : d.txt_mobil.Text = "09147654321"
    End Sub

    ' Issue is refused while a document or the guild id is missing, then sets فعال, issue
    ' date and expiry (today + etebar years); renew and cancel set their statuses; save keeps all.
    <Fact>
    Public Sub LicenceIsIssuedRenewedAndCancelled()
        Login()
        Dim id = SaveNew(NationalId("001234567"))
        Dim today = Env.Shamsi()
        Dim expiry = (CInt(today.Substring(0, 4)) + 5).ToString() & today.Substring(4)
        Ui.Run(Sub()
                   Dim f = OpenFile(id)
                   Ui.Messages.Clear()
                   f.btn_sodor.PerformClick()
                   f.chk_selectall.Checked = True
                   f.list_madarek.SetItemChecked(16, False)
                   f.btn_sodor.PerformClick()
                   f.list_madarek.SetItemChecked(16, True)
                   f.btn_sodor.PerformClick()
                   Assert.Equal({"  عکس متقاضی ناقص است", "  نتیجه استعلام بهداشت ناقص است", "  شناسه صنفی وارد نشده است"}, Ui.Messages.ToArray())
                   f.txt_shenase.Text = "987654"
                   f.btn_sodor.PerformClick()
                   Assert.Equal("فعال", f.lab_vazyat.Text)
                   Assert.Equal(expiry, f.lab_engeza.Text)
                   Save(f)
                   f.Close()
               End Sub)
        Dim r = Row(id)
        Assert.Equal({"فعال", today, expiry, id.ToString()}, {r("vazyat"), r("sodor"), r("engeza"), r("parvane")})
        Ui.Run(Sub()
                   Dim f = OpenFile(id)
                   Assert.Equal(Color.Green, f.lab_vazyat.ForeColor)
                   f.btn_tamdid.PerformClick()
                   Assert.Equal("تمدید", f.cmb_vazyat.Text)
                   Assert.Equal(0, f.list_madarek.CheckedItems.Count)
                   f.btn_ebtal.PerformClick()
                   Assert.Equal("باطل", f.cmb_vazyat.Text)
                   Save(f)
                   f.Close()
               End Sub)
        Assert.Equal("باطل", Row(id)("vazyat"))
    End Sub

    ' Partners and agents are added from the file once it is saved, edited and deleted from
    ' its list; partners go to sharik, the others to mobasher.
    <Fact>
    Public Sub PartnersAndAgentsAreKeptWithTheFile()
        Login()
        Dim id = SaveNew(NationalId("001234567"))
        Ui.Run(Sub()
                   Dim n = OpenNew()
                   n.TabControl1.SelectedTab = n.Tab_mobasherin
                   Ui.Messages.Clear()
                   n.btn_add.PerformClick()
                   Assert.Equal({"  این پرونده هنوز ثبت نشده است"}, Ui.Messages.ToArray())
                   n.Close()
                   Dim f = OpenFile(id)
                   f.TabControl1.SelectedTab = f.Tab_mobasherin
                   ' Enter on the empty person and letter lists opens nothing.
                   Ui.Raise(f.list_shagelin, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   Ui.Raise(f.list_andikator, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   Dim add = Sub(kind As Integer, code As String, nam As String)
                                 f.cmb_semat.SelectedIndex = kind
                                 WhenShown(Of frm_shagelin)(Sub(d)
                                                                FillPerson(d, code, nam)
                                                                d.btn_save.PerformClick()
                                                            End Sub)
                                 f.btn_add.PerformClick()
                                 Rethrow(f)
                             End Sub
                   add(0, NationalId("002000001"), "مریم")
                   add(1, NationalId("003000001"), "کاظم")
                   Assert.Equal({"شریک|مریم کریمی", "مباشر|کاظم کریمی"}, f.list_shagelin.Items.Cast(Of ListViewItem)().Select(Function(x) x.SubItems(3).Text & "|" & x.SubItems(4).Text).ToArray())
                   WhenShown(Of frm_shagelin)(Sub(d)
                                                  Assert.Equal("کاظم", d.txt_nam.Text)
                                                  d.txt_nam.Text = "ناصر"
                                                  d.btn_save.PerformClick()
                                              End Sub)
                   DoubleClick(f.list_shagelin, 4, "کاظم کریمی")
                   Rethrow(f)
                   WhenShown(Of frm_shagelin)(Sub(d) d.btn_del.PerformClick())
                   DoubleClick(f.list_shagelin, 4, "مریم کریمی")
                   Rethrow(f)
                   Assert.Equal({"ناصر کریمی"}, f.list_shagelin.Items.Cast(Of ListViewItem)().Select(Function(x) x.SubItems(4).Text).ToArray())
                   f.Close()
               End Sub)
        Assert.Equal(0, Env.Sql("SELECT * FROM sharik").Rows.Count)
        Dim m = Env.Sql("SELECT id, semat, nam FROM mobasher").Rows(0)
        Assert.Equal({id.ToString(), "3", "ناصر"}, m.ItemArray.Select(Function(v) v.ToString()).ToArray())
        Assert.Equal({"True", "True"}, {Row(id)("sharik"), Row(id)("mobasher")})
    End Sub

    ' With the database gone the save shows the database error and closes the file.
    <Fact>
    Public Sub SaveWithoutDatabaseShowsTheErrorAndCloses()
        Login()
        IO.File.Delete(IO.Path.Combine(datapath, "data.mdb"))
        Ui.Run(Sub()
                   Dim f = OpenNew()
                   Fill(f, NationalId("001234567"))
                   Ui.Messages.Clear()
                   Save(f)
                   Assert.StartsWith("عملیات ذخیره سازی اطلاعات با خطای پایگاه داده مواجه شد", Ui.Messages.Single())
                   Assert.False(f.Visible)
                   f.Dispose()
               End Sub)
    End Sub

    ' Status colours on open: a future expiry keeps فعال green and shows the date; باطل wins
    ' over a past expiry; تغییرمحل is red.
    <Fact>
    Public Sub OpenShowsTheStatusRules()
        Login()
        Env.AddMember(1001, "vazyat", "فعال", "engeza", Env.Shamsi(30))
        Env.AddMember(1002, "vazyat", "باطل", "engeza", Env.Shamsi(-30))
        Env.AddMember(1003, "vazyat", "تغییرمحل")
        Dim seen As New List(Of String)
        Ui.Run(Sub()
                   For Each id In {1001, 1002, 1003}
                       Dim f = OpenFile(id)
                       seen.Add(f.lab_vazyat.Text & "|" & f.lab_vazyat.ForeColor.Name & "|" & f.lab_engeza.Text)
                       f.Close()
                   Next
               End Sub)
        Assert.Equal({"فعال|Green|" & Env.Shamsi(30), "باطل|Red|" & Env.Shamsi(-30), "تغییرمحل|Red|-"}, seen.ToArray())
    End Sub

    ' Leaving the last name or the mobile warns of misc records (ekhtar) that match, also when
    ' stored with Arabic letters; before ekhtar exists nothing shows.
    <Fact>
    Public Sub MiscRecordsAreWarnedOnNameAndMobile()
        Login()
        Ui.Run(Sub()
                   Dim f = OpenNew()
                   f.txt_nam.Text = "محمد"
                   Ui.Messages.Clear()
                   Leave(f.txt_namkha, "کریمی", f.txt_telvahed)
                   Assert.Empty(Ui.Messages)
                   Env.Sql("CREATE TABLE ekhtar (id INTEGER PRIMARY KEY AUTOINCREMENT, nam varchar(250), namkha varchar(250), mobile varchar(250), advahed varchar(250), tozih TEXT)")
                   Env.Sql("INSERT INTO ekhtar (nam, namkha, mobile) VALUES ('محمد', 'كريمي', '09351112233')")
                   Leave(f.txt_namkha, "کریمی", f.txt_telvahed)
                   Leave(f.txt_namkha, "احمدی", f.txt_telvahed)
                   Leave(f.txt_mobil, "09351112233", f.txt_telvahed)
                   Leave(f.txt_mobil, "09350000000", f.txt_telvahed)
                   Assert.Equal({"توجه...!    1 سابقه متفرقه مشابه با این نام قبلا ثبت شده است", "توجه...!    1 سابقه متفرقه با این تلفن همراه قبلا ثبت شده است"}, Ui.Messages.ToArray())
                   f.Close()
               End Sub)
    End Sub

    ' Typing a shop name lists (and shows) at most six stored names that contain it, in order,
    ' matching Arabic ي/ك too.
    <Fact>
    Public Sub ShopNamesAreSuggestedWhileTyping()
        Login()
        Env.AddMember(1001, "namvahed", "نانوايي بربري")
        Env.AddMember(1002, "namvahed", "نانوایی سنتی")
        Env.AddMember(1003, "namvahed", "قصابی")
        For i = 1 To 6
            Env.AddMember(1003 + i, "namvahed", "نان " & i)
        Next
        Ui.Run(Sub()
                   Dim f = OpenNew()
                   f.TabControl1.SelectedTab = f.Tab_vahed
                   f.txt_namvahed.Focus()
                   Dim shown = Function() f.list_namvahed.Items.Cast(Of Object)().Select(Function(r) f.list_namvahed.GetItemText(r)).ToArray()
                   f.txt_namvahed.Text = "نانوایی"
                   Assert.Equal({"نانوايي بربري", "نانوایی سنتی"}, shown())
                   f.txt_namvahed.Text = "نان"
                   Assert.Equal({"نان 1", "نان 2", "نان 3", "نان 4", "نان 5", "نان 6"}, shown())
                   f.Close()
               End Sub)
    End Sub

    ' The category combo lists the raste rows; choosing one fills the ISIC code and licence
    ' type, and save keeps them.
    <Fact>
    Public Sub CategoryFillsIsicAndLicenceType()
        Login()
        Env.Sql("INSERT INTO raste (code, raste, noepar) VALUES ('5211', 'خواربار فروشی', 'توزیعی'), ('9302', 'آرایشگاه', 'خدمات')")
        Ui.Run(Sub()
                   Dim f = OpenNew()
                   Fill(f, NationalId("001234567"))
                   f.TabControl1.SelectedTab = f.Tab_vahed
                   f.cmb_raste.Focus()
                   Assert.Equal(2, f.cmb_raste.Items.Count)
                   f.cmb_raste.SelectedIndex = 1
                   Assert.Equal({"5211", "توزیعی"}, {f.lab_isic.Text, f.cmb_noepar.Text})
                   Save(f)
                   f.Close()
               End Sub)
        Dim r = Row(1001)
        Assert.Equal({"خواربار فروشی", "5211", "توزیعی"}, {r("raste"), r("codeshogl"), r("noepar")})
    End Sub

    ' Select-all ticks the 22 documents; each is stored in its own flag column and restored
    ' on open.
    <Fact>
    Public Sub DocumentsChecklistIsStoredAndRestored()
        Login()
        Dim id = SaveNew(NationalId("001234567"))
        Ui.Run(Sub()
                   Dim f = OpenFile(id)
                   f.TabControl1.SelectedTab = f.Tab_madarek
                   f.chk_selectall.Checked = True
                   Assert.Equal(22, f.list_madarek.CheckedItems.Count)
                   f.list_madarek.SetItemChecked(4, False)
                   f.list_madarek.SetItemChecked(11, False)
                   Save(f)
                   f.Close()
               End Sub)
        Dim r = Row(id)
        Dim flags = {"aks", "photoejare", "photokhedmat", "photoshenas", "photomelli", "shahdar", "daray", "azmon", "angosht", "amaken", "par", "gabztel", "ozvyat", "20", "tambar", "bazargani", "maj", "bazras", "tahsil1", "behdasht", "emza", "tahvil"}
        Assert.Equal({"photokhedmat", "20"}, flags.Where(Function(c) CStr(r(c)) = "False").ToArray())
        Assert.Equal(20, flags.Count(Function(c) CStr(r(c)) = "True"))
        Ui.Run(Sub()
                   Dim f = OpenFile(id)
                   Assert.Equal({4, 11}, Enumerable.Range(0, 22).Where(Function(i) Not f.list_madarek.GetItemChecked(i)).ToArray())
                   f.chk_selectall.Checked = True
                   f.chk_selectall.Checked = False
                   Assert.Equal(0, f.list_madarek.CheckedItems.Count)
                   f.Close()
               End Sub)
    End Sub

    ' The person form checks its fields and the national id, keeps a driver in mobasher, and
    ' a second save updates the same row.
    <Fact>
    Public Sub PersonFormChecksAndSavesADriver()
        Login()
        Ui.Run(Sub()
                   Dim d As New frm_shagelin()
                   d.id = 1001
                   d.semat = 4
                   d.Show()
                   Ui.Messages.Clear()
                   d.btn_save.PerformClick()
                   Leave(d.txt_codemeli, "0012345678", d.txt_nam)
                   FillPerson(d, NationalId("001234567"), "جواد")
                   d.txt_mobil.Text = "0914765432"
                   d.btn_save.PerformClick()
                   Assert.Equal({"  کد ملی درج نشده است  ", " کد ملی وارد شده صحیح نمی باشد ", "  شماره تلفن همراه درج نشده است  "}, Ui.Messages.ToArray())
                   d.txt_mobil.Text = "09147654321"
                   d.btn_save.PerformClick()
                   d.txt_nam.Text = "جلال"
                   d.btn_save.PerformClick()
                   d.Close()
               End Sub)
        Dim rows = Env.Sql("SELECT semat, nam FROM mobasher").Rows
        Assert.Equal({"4", "جلال"}, rows.Cast(Of DataRow)().Single().ItemArray)
        Assert.Equal(0, Env.Sql("SELECT * FROM sharik").Rows.Count)
    End Sub
End Class
