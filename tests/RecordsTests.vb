''' <summary>
''' Drives the misc-records, trade-category and user-profile windows from the main menu inside
''' Ui.Run, filling boxes, clicking buttons and firing handlers by name, then checks list columns,
''' shown messages and database rows. Each test calls Login first, opens windows with
''' MenuWindows.OpenFromMenu and closes them with MenuWindows.Done. Ui.Messages collects the message
''' boxes shown, and several asserts compare its whole contents, so the order of clicks fixes the
''' expected list. Checks through Env.Sql run after Ui.Run returns.
''' </summary>
Public Class RecordsTests
    ' The first opening creates the misc-records table (counter from 1001); a record is saved,
    ' found by a name typed with the other yeh/kaf spelling, edited, kept on reopening, deleted.
    <Fact>
    Public Sub MiscRecordsSaveSearchEditDelete()
        Login()
        Ui.Run(Sub()
                   Dim f = MenuWindows.OpenFromMenu(Of frm_ekhtar)(Function(m) m.mno_savabeg)
                   f.txt_nam.Text = "علي" : f.txt_namkha.Text = "كاظمي" : f.txt_mobile.Text = "09120000000"
                   f.txt_tozih.Text = "بدهی معوق"
                   f.btn_ins.PerformClick()
                   ' Column 0 holds the record number, so the first saved record reads 1001, and
                   ' the one-element array shows exactly one row.
                   Assert.Equal({"1001"}, MenuWindows.Column(f.list_ekhtar, 0))
                   f.txt_nam.Text = "علی" : f.txt_namkha.Text = "کاظمی"
                   f.btn_serch.PerformClick()
                   ' The search typed the Persian letters, but the row comes back in the Arabic
                   ' spelling it was saved with.
                   Assert.Equal({"كاظمي"}, MenuWindows.Column(f.list_ekhtar, 2))
                   f.list_ekhtar.Items(0).Selected = True
                   ' The double-click loads the selected row into the boxes, so the next btn_ins
                   ' edits this record rather than adding a second.
                   MenuWindows.Fire(f, "list_ekhtar_MouseDoubleClick", f.list_ekhtar, MenuWindows.DoubleClick())
                   Assert.Equal("بدهی معوق", f.txt_tozih.Text)
                   f.txt_tozih.Text = "تسویه شد"
                   f.btn_ins.PerformClick()
                   ' Two identical save messages: one for the insert, one for the edit.
                   Assert.Equal({"عمليات ذخيره سازي اطلاعات با موفقيت به پايان رسيد", "عمليات ذخيره سازي اطلاعات با موفقيت به پايان رسيد"}, Ui.Messages.ToArray())
                   MenuWindows.Done(f)
                   f = MenuWindows.OpenFromMenu(Of frm_ekhtar)(Function(m) m.mno_savabeg)
                   ' Still a single row after reopening, with the edited text in column 5, so the
                   ' edit changed the saved record and added none.
                   Assert.Equal({"تسویه شد"}, MenuWindows.Column(f.list_ekhtar, 5))
                   f.list_ekhtar.Items(0).Selected = True
                   MenuWindows.Fire(f, "list_ekhtar_MouseDoubleClick", f.list_ekhtar, MenuWindows.DoubleClick())
                   f.btn_del.PerformClick()
                   Assert.Empty(f.list_ekhtar.Items)
                   ' Only the delete message is listed, so the earlier save messages are no longer
                   ' in Ui.Messages here.
                   Assert.Equal({"عمليات حذف اطلاعات با موفقيت به پايان رسيد"}, Ui.Messages.ToArray())
                   MenuWindows.Done(f)
               End Sub)
        ' Queried after the window work ends, to prove the delete reached the table and not only
        ' the list.
        Assert.Equal(0, Env.Sql("SELECT * FROM ekhtar").Rows.Count)
    End Sub

    ' Leaving the mobile box with an 11-digit number already on member files warns with the
    ' count; a shorter number is not looked up.
    <Fact>
    Public Sub MiscRecordMobileOnMemberFilesWarns()
        Login()
        AddMember(4001, "mobil", "09121234567")
        AddMember(4002, "mobil", "09121234567")
        Ui.Run(Sub()
                   Dim f = MenuWindows.OpenFromMenu(Of frm_ekhtar)(Function(m) m.mno_savabeg)
                   ' Ten digits, one short of the eleven that trigger the lookup, so no message
                   ' follows.
                   f.txt_mobile.Text = "0912123456"
                   MenuWindows.Fire(f, "txt_mobile_LostFocus", f.txt_mobile, EventArgs.Empty)
                   Assert.Empty(Ui.Messages)
                   f.txt_mobile.Text = "09121234567"
                   MenuWindows.Fire(f, "txt_mobile_LostFocus", f.txt_mobile, EventArgs.Empty)
                   ' The 2 in the message is the count of the two member files added above with
                   ' this number.
                   Assert.Equal({"توجه...!    2 پرونده صنفی با این تلفن همراه قبلا ثبت شده است"}, Ui.Messages.ToArray())
                   MenuWindows.Done(f)
               End Sub)
    End Sub

    ' A trade category is added, edited by double-click, updated and deleted; frm_grouphesab
    ' and a member file pick the categories up.
    <Fact>
    Public Sub TradeCategoriesAddEditDeleteAndPickedUp()
        Login()
        Ui.Run(Sub()
                   Dim f = MenuWindows.OpenFromMenu(Of frm_raste)(Function(m) m.mno_raste)
                   For Each c In {({"تولیدی", "101010", "نانوایی"}), ({"خدمات", "202020", "آرایشگاه"})}
                       f.cmb_noepar.Text = c(0) : f.txt_isic.Text = c(1) : f.txt_raste.Text = c(2)
                       f.btn_ins.PerformClick()
                   Next
                   ' The list is not in insertion order: the second category added comes first.
                   Assert.Equal({"آرایشگاه", "نانوایی"}, MenuWindows.Column(f.list_raste, 2))
                   f.list_raste.Items(0).Selected = True
                   MenuWindows.Fire(f, "list_raste_MouseDoubleClick", f.list_raste, MenuWindows.DoubleClick())
                   Assert.Equal({"202020", "آرایشگاه", "خدمات"}, {f.txt_isic.Text, f.txt_raste.Text, f.cmb_noepar.Text})
                   f.txt_raste.Text = "آرایشگاه مردانه"
                   ' After the double-click, btn_ins replaces the name, and the list still has two
                   ' entries.
                   f.btn_ins.PerformClick()
                   Assert.Equal({"آرایشگاه مردانه", "نانوایی"}, MenuWindows.Column(f.list_raste, 2))
                   MenuWindows.Done(f)

                   Dim g = MenuWindows.OpenFromMenu(Of frm_grouphesab)(Function(m) m.mno_grouphesab)
                   g.cmb_raste.Focus()
                   g.cmb_raste.SelectedIndex = 1
                   ' Picking a category fills lab_isic from it, here the 101010 saved with
                   ' نانوایی.
                   Assert.Equal({"نانوایی", "101010"}, {g.cmb_raste.Text, g.lab_isic.Text})
                   MenuWindows.Done(g)
                   Dim n = MenuWindows.OpenFromMenu(Of frm_new)(Function(m) m.mno_new)
                   n.TabControl1.SelectedTab = n.Tab_vahed
                   n.cmb_raste.Focus()
                   n.cmb_raste.SelectedIndex = 1
                   ' The member file fills both the ISIC code and the license type from the picked
                   ' category.
                   Assert.Equal({"101010", "تولیدی"}, {n.lab_isic.Text, n.cmb_noepar.Text})
                   MenuWindows.Done(n)

                   f = MenuWindows.OpenFromMenu(Of frm_raste)(Function(m) m.mno_raste)
                   ' Index 1 is نانوایی, so the edited آرایشگاه مردانه is the one left.
                   f.list_raste.Items(1).Selected = True
                   MenuWindows.Fire(f, "list_raste_MouseDoubleClick", f.list_raste, MenuWindows.DoubleClick())
                   f.btn_del.PerformClick()
                   Assert.Equal({"آرایشگاه مردانه"}, MenuWindows.Column(f.list_raste, 2))
                   MenuWindows.Done(f)
               End Sub)
        Assert.Equal(1, Env.Sql("SELECT * FROM raste").Rows.Count)
    End Sub

    ' The three checks stop an addition with their messages; without the base permission
    ' the main window does not open the categories.
    <Fact>
    Public Sub TradeCategoryChecksAndPermission()
        Login()
        Ui.Run(Sub()
                   Dim f = MenuWindows.OpenFromMenu(Of frm_raste)(Function(m) m.mno_raste)
                   ' With every box empty, only the license-type message appears, so the checks
                   ' stop at the first failure.
                   f.btn_ins.PerformClick()
                   f.cmb_noepar.Text = "سیار"
                   f.txt_isic.Text = "12345"
                   ' A five-digit code gets the same message as a missing one; the six-digit code
                   ' below passes and reaches the name check.
                   f.btn_ins.PerformClick()
                   f.txt_isic.Text = "123456"
                   f.btn_ins.PerformClick()
                   Assert.Equal({" نوع مجوز مشخص نشده است ", "  کد آیسیک وارد نشده است  ", "  نام رسته وارد نشده است  "}, Ui.Messages.ToArray())
                   MenuWindows.Done(f)
                   ' Clearing the base permission makes OpenFromMenu return Nothing after the
                   ' refusal message.
                   [base] = False
                   Assert.Null(MenuWindows.OpenFromMenu(Of frm_raste)(Function(m) m.mno_raste))
                   Assert.Equal({"شما دسترسی به این بخش ندارید"}, Ui.Messages.ToArray())
                   MenuWindows.Done(Nothing)
               End Sub)
        ' None of the refused additions wrote a row.
        Assert.Equal(0, Env.Sql("SELECT * FROM raste").Rows.Count)
    End Sub

    ' The profile shows the signed-in user's names and shows the sign-in service's refusal.
    <Fact>
    Public Sub UserProfileShowsNamesAndServiceRefusal()
        Login()
        Ui.Run(Sub()
                   Dim f = MenuWindows.OpenFromMenu(Of frm_user)(Function(m) m.mno_user)
                   Assert.Equal({"کاربر", "آزمون"}, {f.txt_nam.Text, f.txt_namkha.Text})
                   f.txt_pass.Text = "secret" : f.txt_newpass.Text = "newsecret"
                   f.btn_save.PerformClick()
                   ' The service refuses the change, and the window shows this message instead of
                   ' saving.
                   Assert.Equal({"تغییر مشخصات کاربر انجام نشد"}, Ui.Messages.ToArray())
                   MenuWindows.Done(f)
               End Sub)
    End Sub
End Class
