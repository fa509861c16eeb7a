
''' <summary>Opening windows from the main menu, raising control events, waiting for the search.</summary>
Friend Module FindUi
    Function FromMenu(Of T As Form)(ByVal item As ToolStripMenuItem) As T
        item.PerformClick()
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    Sub Search(ByVal f As Frm_find, Optional ByVal button As Button = Nothing)
        If button Is Nothing Then button = f.btn_serch
        button.PerformClick()
        Ui.WaitUntil(Function() Not f.BackgroundWorker1.IsBusy)
        Ui.Pump()
    End Sub

    ' Selects only the given rows, as clicks (Ctrl+clicks) do.
    Sub Pick(ByVal lv As ListView, ByVal ParamArray rows() As Integer)
        lv.SelectedItems.Clear()
        For Each r In rows
            lv.Items(r).Selected = True
        Next
    End Sub

    Function Ids(ByVal lv As ListView) As String
        Return String.Join(",", lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
    End Function

    Function Main() As Frm_Main
        Return Global.lorlavo.My.MyProject.Forms.Frm_Main
    End Function

    ' Four files: 1001 valid licence, 1002 expired, 1003 cancelled (name in Arabic letters), 1004
    ' deleted; a partner of 1002
    ' and an agent of 1003 named علی like member 1001.
    Sub SeedMembers()
        AddMember(1001, "nam", "علی", "namkha", "رضایی", "codemeli", "1111111111", "mobil", "09121111111", "telvahed", "02155551234",
                  "vazyat", "فعال", "engeza", Shamsi(100), "noepar", "توزیعی", "daraje", "1", "bedehkar", 500000, "daray", "True",
                  "bimeh", "تامین اجتماعی", "pevahed", "10", "codeshogl", "5211")
        AddMember(1002, "nam", "حسن", "namkha", "کریمی", "codemeli", "2222222222", "mobil", "09122222222", "vazyat", "فعال",
                  "engeza", Shamsi(-10), "noepar", "خدمات", "daraje", "2", "bedehkar", 0, "daray", "False", "bimeh", "ندارد", "pevahed", "2")
        AddMember(1003, "nam", "مریم", "namkha", "احمدي", "vazyat", "باطل", "engeza", Shamsi(200), "pevahed", "7")
        AddMember(1004, "nam", "رضا", "namkha", "نوری", "vazyat", "حذف")
        Sql("INSERT INTO sharik (id, nam, namkha) VALUES (1002, 'علی', 'کاظمی')")
        Sql("INSERT INTO mobasher (id, nam, namkha) VALUES (1003, 'علی', 'صادقی')")
    End Sub
End Module

Public Class FindTests
    ' A name search lists the member, then the partners and agents of that name; the count is
    ' of members. The next search without a name lists members only.
    <Fact>
    Public Sub NameSearchAddsPartnersAndAgents()
        Login() : SeedMembers()
        Ui.Run(Sub()
                   Dim f = FromMenu(Of Frm_find)(Main.mno_find)
                   f.txt_nam.Text = "علی"
                   Search(f)
                   Assert.Equal("1001,1002,1003", FindUi.Ids(f.ListView1))
                   Assert.Equal({"اصلی", "شریک", "مباشر"}, f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(3).Text))
                   Assert.Equal("علی کاظمی", f.ListView1.Items(1).SubItems(4).Text)
                   Assert.Equal("1", f.lab_cunt.Text)
                   f.txt_nam.Text = ""
                   Search(f)
                   Assert.Equal("1003,1002,1001", FindUi.Ids(f.ListView1))
                   f.Close()
               End Sub)
    End Sub

    ' Each filter, preset and order narrows or orders the list as its SQL says; deleted files
    ' show only when asked for. Date presets put the later date first in BETWEEN.
    <Fact>
    Public Sub FiltersPresetsAndOrder()
        Login() : SeedMembers()
        Sql("INSERT INTO raste (code, raste) VALUES ('5211', 'خواربار'), ('1810', 'پوشاک')")
        Ui.Run(Sub()
                   Dim f = FromMenu(Of Frm_find)(Main.mno_find)
                   Dim check = Sub(expected As String)
                                   Search(f)
                                   Assert.Equal(expected, FindUi.Ids(f.ListView1))
                               End Sub
                   f.txt_id.Text = "1001" : check("1001") ' selecting the first row found empties the box
                   f.txt_codemeli.Text = "2222222222" : check("1002") : f.txt_codemeli.Text = ""
                   f.txt_namkha.Text = "احمدی" : check("1003") : f.txt_namkha.Text = ""
                   f.txt_telvahed.Text = "09122222222" : check("1002")
                   f.txt_telvahed.Text = "1234" : check("1001") : f.txt_telvahed.Text = ""
                   f.cmb_noepar.Text = "توزیعی" : check("1001") : f.cmb_noepar.Text = ""
                   f.cmb_daraje.Text = "2" : check("1002") : f.cmb_daraje.Text = ""
                   f.txt_bedehi.Text = "1000" : check("1001") : f.txt_bedehi.Text = ""
                   f.cmb_daray.Text = "ناقص" : check("1002") : f.cmb_daray.Text = ""
                   f.cmb_noebimeh.Text = "تامین اجتماعی" : check("1001") : f.cmb_noebimeh.Text = ""
                   Ui.Raise(f.cmb_raste, "OnGotFocus", EventArgs.Empty)
                   f.cmb_raste.SelectedIndex = 1
                   Assert.Equal("5211", f.lab_isic.Text)
                   check("1001") : f.cmb_raste.Text = ""
                   f.cmb_vazyat.SelectedIndex = 5 : check("1003")
                   f.cmb_vazyat.SelectedIndex = 6 : check("1002,1001")
                   f.cmb_vazyat.SelectedIndex = 7 : check("1004")
                   f.cmb_noeserch.SelectedIndex = 1 : check("1001")
                   f.cmb_noeserch.SelectedIndex = 2 : check("1002")
                   f.cmb_noeserch.SelectedIndex = 0
                   f.cmb_order.SelectedIndex = 3 : check("1002,1003,1001")
                   f.cmb_Count.Text = "2" : check("1002,1003")
                   Assert.Equal("3", f.lab_cunt.Text)
                   f.Close()
               End Sub)
    End Sub

    ' Ctrl+Enter marks the selected file and again unmarks it; the "marked" preset lists it.
    <Fact>
    Public Sub CtrlEnterMarksAndUnmarks()
        Login() : SeedMembers()
        Ui.Run(Sub()
                   Dim f = FromMenu(Of Frm_find)(Main.mno_find)
                   Search(f)
                   Pick(f.ListView1, 2)
                   Ui.Raise(f.ListView1, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.Enter))
                   Assert.Equal("*", f.ListView1.Items(2).SubItems(1).Text)
                   Assert.Equal("*", Sql("SELECT mark FROM table1 WHERE id = 1001").Rows(0)(0))
                   f.cmb_noeserch.SelectedIndex = 9
                   Search(f)
                   Assert.Equal("1001", FindUi.Ids(f.ListView1))
                   Ui.Raise(f.ListView1, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.Enter))
                   Assert.Equal("", f.ListView1.Items(0).SubItems(1).Text)
                   Assert.Equal("", Sql("SELECT mark FROM table1 WHERE id = 1001").Rows(0)(0))
                   f.Close()
               End Sub)
    End Sub

    ' Enter, or a double-click, opens the selected file in frm_new with its data.
    <Fact>
    Public Sub EnterOrDoubleClickOpensTheFile()
        Login() : SeedMembers()
        Ui.Run(Sub()
                   Dim f = FromMenu(Of Frm_find)(Main.mno_find)
                   Search(f)
                   Pick(f.ListView1, 1)
                   Ui.Raise(f.ListView1, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   Pick(f.ListView1, 2)
                   Ui.Raise(f.ListView1, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
                   Dim opened = Application.OpenForms.OfType(Of frm_new)().ToList()
                   Ui.WaitUntil(Function() opened.All(Function(o) Not o.BackgroundWorker1.IsBusy))
                   Ui.Pump()
                   Assert.Equal({"1002 حسن", "1001 علی"}, opened.Select(Function(o) o.lab_id.Text & " " & o.txt_nam.Text))
                   opened.ForEach(Sub(o) o.Close())
                   f.Close()
               End Sub)
    End Sub

    ' The listed mobiles go to the clipboard and, with the sms right, the SMS portal opens (no
    ' browser here, so the code's error box shows); with no rows nothing is copied.
    <Fact>
    Public Sub SmsCopiesMobilesAndOpensThePortal()
        Login() : SeedMembers()
        Ui.Run(Sub()
                   Dim f = FromMenu(Of Frm_find)(Main.mno_find)
                   f.cmb_vazyat.SelectedIndex = 1
                   Search(f)
                   Ui.Messages.Clear()
                   f.btn_sms.PerformClick()
                   Ui.Pump()
                   Assert.Equal("09122222222" & vbCrLf & "09121111111" & vbCrLf, Clipboard.GetText())
                   Assert.StartsWith("شماره ها در حافظه موقت کپی شد", Ui.Messages(0))
                   Assert.Equal(2, Ui.Messages.Count)
                   sms = False
                   Ui.Messages.Clear()
                   f.btn_sms.PerformClick()
                   Assert.Equal(1, Ui.Messages.Count)
                   Clipboard.SetText("x")
                   f.txt_nam.Text = "هیچکس"
                   Search(f)
                   Ui.Messages.Clear()
                   f.btn_sms.PerformClick()
                   Ui.Pump()
                   Assert.Equal("x", Clipboard.GetText())
                   Assert.Empty(Ui.Messages)
                   f.Close()
               End Sub)
    End Sub

    ' Selecting several rows puts their ids in the file-number box; searching on it lists them.
    <Fact>
    Public Sub SeveralSelectedFilesAreSearched()
        Login() : SeedMembers()
        Ui.Run(Sub()
                   Dim f = FromMenu(Of Frm_find)(Main.mno_find)
                   Search(f)
                   Pick(f.ListView1, 0, 2)
                   Assert.Equal("1003,1001,", f.txt_id.Text)
                   Search(f)
                   Assert.Equal("1003,1001", FindUi.Ids(f.ListView1))
                   f.Close()
               End Sub)
    End Sub
End Class
