' Checks a button click and, if it passes, builds a pre-filled official letter for the current
' case and opens it in a modal frm_andikator. The checks cover a debt, the ins permission and
' whether the case is saved. The handler then reads the case's main record, the next letter number
' and any partner rows through one reused OleDb adapter. The index chosen in cmb_noename picks a
' recipient, subject, body text and template file name, which are written onto the new form before
' ShowDialog. Every database or row-index failure falls into a single Catch that shows the
' exception message.
Imports System.Data.OleDb
Partial Public Class frm_new
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each early exit returns before any query runs or any letter form is created.
    ''' </summary>
    Private Sub btn_addname_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_addname.Click
        ' Printing is blocked only when the debt box holds a positive number and the debt check
        ' box is ticked. Val reads leading numeric text, so "250abc" gives 250 and blocks, while
        ' empty or non-numeric text gives 0 and passes. Both operands of And are always evaluated,
        ' but neither has side effects.
        If Val(txt_bedehi.Text) > 0 And chk_bedehi.Checked = True Then
            MessageBox.Show("قبل از تسویه بدهی امکان چاپ وجود ندارد", "", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Return
        End If
        Try
            ' ins gates access and id = 0 means the case has not been saved yet. Both checks
            ' return before the reloadandikator flag changes or any database work starts.
            If ins = False Then MsgBox("شما دسترسی به این بخش ندارید", MsgBoxStyle.Critical, "") : Return
            If id = 0 Then MsgBox("  این پرونده هنوز ثبت نشده است", MsgBoxStyle.Exclamation, "") : Return
            ' The flag is set once the guards pass and before any query, so it stays True even
            ' when a later step throws into the Catch.
            reloadandikator = True
            ' The connection is never opened explicitly, because each Fill opens a closed
            ' connection itself and closes it again afterwards.
            Dim oleconn As New OleDbConnection(oleconstring)
            ' The id is passed as text to a positional ? placeholder. Because the value has no
            ' wildcard characters, LIKE here acts as an equality test on the id text.
            Dim myadapter As New OleDbDataAdapter("SELECT * FROM table1 WHERE (id LIKE ?)", oleconn)
            myadapter.SelectCommand.Parameters.AddWithValue("@id", CStr(id))
            ' Clear followed by Reset empties both the rows and the schema of the form-level
            ' dtable. This way the columns come fresh from table1 and row 0 is this case's main
            ' record.
            dtable.Clear()
            dtable.Reset()
            myadapter.Fill(dtable)
            Dim sp As String
            ' Only the exact stored value for women selects the female honorific, and any other
            ' value, including an empty one, gets the male form. If the case query returned no
            ' row, Rows(0) throws and the Catch reports it.
            If dtable.Rows(0).Item("sex").ToString = "خانم" Then
                sp = "خانم "
            Else
                sp = "آقای "
            End If
            ' The case parameter is removed because the idandi query has no placeholder. It is
            ' added again below for the partner query.
            myadapter.SelectCommand.Parameters.Clear()
            myadapter.SelectCommand.CommandText = "select id from idandi"
            Dim dt As New DataTable
            dt.Reset()
            dt.Clear()
            myadapter.Fill(dt)
            Dim frm As New frm_andikator

            frm.parvande = id
            ' Only the first row of idandi is read, and its id plus one becomes the proposed
            ' letter number, so a stored 41 gives 42. If idandi is empty, Rows(0) throws.
            frm.lab_id.Text = (dt.Rows(0).Item("id") + 1)
            frm.txt_shomare.Text = (dt.Rows(0).Item("id") + 1)
            ' The date label and the editable date box both get the same value from shamsidate.
            frm.lab_date.Text = shamsidate()
            frm.txt_tarikh.Text = shamsidate()
            ' The three letter fields are blanked first, so a combo index not handled below leaves
            ' the recipient, subject and body empty.
            frm.txt_saheb.Text = ""
            frm.txt_mozo.Text = ""
            frm.txt_matn.Text = ""
            ' This Fill runs into dtable without clearing it, so the partner rows are appended
            ' after the main record. Row 0 stays the case holder and rows 1 onward are partners,
            ' and any sharik columns missing from table1 are added to the schema.
            myadapter.SelectCommand.CommandText = ("SELECT * FROM sharik WHERE (id LIKE ?)")
            myadapter.SelectCommand.Parameters.AddWithValue("@id", CStr(id))
            myadapter.Fill(dtable)
            ' avl starts as Nothing, and string concatenation treats Nothing as empty, so letters
            ' that embed it gain nothing when the case has no partners.
            Dim avl As String
            Dim spsharik As String
            ' The loop starts at index 1 so the holder in row 0 is not repeated. Each partner row
            ' appends one segment that begins with the joining word and carries its honorific and
            ' its nam, namkha and codemeli values. For example, two partner rows give two segments
            ' in row order.
            If dtable.Rows.Count > 1 Then
                For i As Integer = 1 To (dtable.Rows.Count - 1)
                    If dtable.Rows(i).Item("sex").ToString = "خانم" Then
                        spsharik = "خانم "
                    Else
                        spsharik = "آقای "
                    End If
                    avl += " و " & spsharik & dtable.Rows(i).Item("nam") & " " & dtable.Rows(i).Item("namkha") & " به کد ملی " & dtable.Rows(i).Item("codemeli")
                Next
            End If
            ' Each index from 0 to 18 has its own If rather than ElseIf, so every test runs but at
            ' most one matches. An index outside that range, such as -1 when nothing is selected,
            ' keeps the blank texts and assigns neither template nor picname.
            If cmb_noename.SelectedIndex = 0 Then
                frm.txt_saheb.Text = "ریاست محترم اتحادیه"
                frm.txt_mozo.Text = "درخواست"
                ' Index 0 is a short request letter that uses only the holder's columns and the
                ' tagaza.doc template.
                frm.txt_matn.Text = "احتراما بدینوسیله درخواست " & sp & dtable.Rows(0).Item("nam") & " " & dtable.Rows(0).Item("namkha") & " به کد ملی " & dtable.Rows(0).Item("codemeli") & "به حضور تقدیم می گردد."
                frm.template = "tagaza.doc"
                frm.picname = id
            End If
            
            If cmb_noename.SelectedIndex = 1 Then
                frm.txt_saheb.Text = "شهرداری منطقه مربوطه"
                frm.txt_mozo.Text = "درخواست صدور قبض عوارض مشاغل"
                ' Indices 1, 2, 3 and 11 share one long body built from the holder's licence and
                ' shop columns, with avl inserted right after the holder's codemeli. They differ
                ' only in recipient, subject and closing sentence.
                frm.txt_matn.Text = "احتراما بدینوسیله به استحضار می رساند " & sp & dtable.Rows(0).Item("nam") & " " & dtable.Rows(0).Item("namkha") & " به کد ملی " & dtable.Rows(0).Item("codemeli") & "" & avl & " متقاضی اخذ/تمدید پروانه کسب " & dtable.Rows(0).Item("noepar") & " درجه " & dtable.Rows(0).Item("daraje") & " در رسته " & dtable.Rows(0).Item("raste") & " با کد شغلی " & dtable.Rows(0).Item("codeshogl") & " برای واحد صنفی به آدرس " & dtable.Rows(0).Item("advahed") & " پلاک " & dtable.Rows(0).Item("pevahed") & "  پلاک ثبتی " & dtable.Rows(0).Item("sabti") & " به کدپستی " & dtable.Rows(0).Item("codeposti") & " و نام واحد صنفی " & dtable.Rows(0).Item("namvahed") & " می باشند لذا خواهشمند است نسبت به صدور قبض عوارض مشاغل واحد فوق اقدامات لازم را معمول فرمائید. "
                frm.template = "a5.doc"
                frm.picname = id
            End If

            
            If cmb_noename.SelectedIndex = 2 Then
                frm.txt_saheb.Text = "اداره کل امور مالیاتی استان"
                frm.txt_mozo.Text = "استعلام مالیاتی"
                frm.txt_matn.Text = "احتراما بدینوسیله به استحضار می رساند " & sp & dtable.Rows(0).Item("nam") & " " & dtable.Rows(0).Item("namkha") & " به کد ملی " & dtable.Rows(0).Item("codemeli") & "" & avl & " متقاضی اخذ/تمدید پروانه کسب " & dtable.Rows(0).Item("noepar") & " درجه " & dtable.Rows(0).Item("daraje") & " در رسته " & dtable.Rows(0).Item("raste") & " با کد شغلی " & dtable.Rows(0).Item("codeshogl") & " برای واحد صنفی به آدرس " & dtable.Rows(0).Item("advahed") & " پلاک " & dtable.Rows(0).Item("pevahed") & "  پلاک ثبتی " & dtable.Rows(0).Item("sabti") & " به کدپستی " & dtable.Rows(0).Item("codeposti") & " و نام واحد صنفی " & dtable.Rows(0).Item("namvahed") & " می باشند لذا خواهشمند است نسبت به ارسال نتیجه استعلام مالیاتی  نامبرده به این اتحادیه اقدامات لازم را معمول فرمائید. "
                frm.template = "a5.doc"
                frm.picname = id
            End If
            
            If cmb_noename.SelectedIndex = 3 Then
                frm.txt_saheb.Text = "مرکز بهداشت شهرستان تبریز"
                frm.txt_mozo.Text = "استعلام بهداشت واحد صنفی"
                frm.txt_matn.Text = "احتراما بدینوسیله به استحضار می رساند " & sp & dtable.Rows(0).Item("nam") & " " & dtable.Rows(0).Item("namkha") & " به کد ملی " & dtable.Rows(0).Item("codemeli") & "" & avl & " متقاضی اخذ/تمدید پروانه کسب " & dtable.Rows(0).Item("noepar") & " درجه " & dtable.Rows(0).Item("daraje") & " در رسته " & dtable.Rows(0).Item("raste") & " با کد شغلی " & dtable.Rows(0).Item("codeshogl") & " برای واحد صنفی به آدرس " & dtable.Rows(0).Item("advahed") & " پلاک " & dtable.Rows(0).Item("pevahed") & "  پلاک ثبتی " & dtable.Rows(0).Item("sabti") & " به کدپستی " & dtable.Rows(0).Item("codeposti") & " و نام واحد صنفی " & dtable.Rows(0).Item("namvahed") & " می باشند لذا خواهشمند است نسبت به ارسال نتیجه استعلام بهداشت نامبرده به این اتحادیه اقدامات لازم را معمول فرمائید. "
                frm.template = "a5.doc"
                frm.picname = id
            End If


            If cmb_noename.SelectedIndex = 4 Then
                frm.txt_saheb.Text = "دایره تشخیص هویت اداره آگاهی"
                frm.txt_mozo.Text = "اخذ گواهی عدم سوء پیشینه کیفری"
                ' Indices 4, 5, 9, 16 and 17 introduce only the holder, never the partners, and
                ' all of them use a5.doc.
                frm.txt_matn.Text = "احتراما بدینوسیله " & sp & dtable.Rows(0).Item("nam") & " " & dtable.Rows(0).Item("namkha") & " به کد ملی " & dtable.Rows(0).Item("codemeli") & "به همراه مدارک پیوستی جهت اخذ گواهی عدم سوء پیشینه کیفری به حضور معرفی می گردند. "
                frm.template = "a5.doc"
                frm.picname = id
            End If

            
            If cmb_noename.SelectedIndex = 5 Then
                frm.txt_saheb.Text = "بهداری نیروی انتظامی کلینیک کوثر"
                frm.txt_mozo.Text = "انجام آزمایش تست مرفین"
                frm.txt_matn.Text = "احتراما بدینوسیله " & sp & dtable.Rows(0).Item("nam") & " " & dtable.Rows(0).Item("namkha") & " به کد ملی " & dtable.Rows(0).Item("codemeli") & "جهت انجام آزمایش تست مرفین به حضور معرفی می گردند لذا خواهشمند است نسبت به ارسال نتیجه آزمایش تست مرفین  نامبرده به این اتحادیه اقدامات لازم را معمول فرمائید."
                frm.template = "a5.doc"
                frm.picname = id
            End If
            
            If cmb_noename.SelectedIndex = 6 Then
                frm.txt_saheb.Text = "اداره نظارت بر اماکن عمومی استان"
                frm.txt_mozo.Text = "معرفی به پلیس نظارت بر اماکن عمومی"
                ' Indices 6, 7, 8 and 18 build the body from a short title plus the holder's name,
                ' and each one sets its own template file.
                frm.txt_matn.Text = "معرفی " & sp & dtable.Rows(0).Item("nam") & " " & dtable.Rows(0).Item("namkha") & " به اداره نظارت بر اماکن عمومی"
                frm.template = "moarefi.doc"
                frm.picname = id
            End If
            
            If cmb_noename.SelectedIndex = 7 Then
                frm.txt_saheb.Text = "اداره نظارت بر اماکن عمومی استان"
                frm.txt_mozo.Text = "تعهد"
                frm.txt_matn.Text = "تعهد " & sp & dtable.Rows(0).Item("nam") & " " & dtable.Rows(0).Item("namkha")
                frm.template = "tahod.doc"
                frm.picname = id
            End If
            
            If cmb_noename.SelectedIndex = 8 Then
                frm.txt_saheb.Text = "اداره نظارت بر اماکن عمومی استان"
                frm.txt_mozo.Text = "سابقه صنفی"
                frm.txt_matn.Text = "سابقه صنفی " & sp & dtable.Rows(0).Item("nam") & " " & dtable.Rows(0).Item("namkha")
                frm.template = "sabege.doc"
                frm.picname = id
            End If
            
            If cmb_noename.SelectedIndex = 9 Then
                frm.txt_saheb.Text = "اداره کل آموزش فنی و حرفه ای استان"
                frm.txt_mozo.Text = "معرفی به آزمون"
                frm.txt_matn.Text = "احتراما بدینوسیله " & sp & dtable.Rows(0).Item("nam") & " " & dtable.Rows(0).Item("namkha") & " به کد ملی " & dtable.Rows(0).Item("codemeli") & " جهت آزمون در رسته " & dtable.Rows(0).Item("raste") & " به حضور معرفی می گردند لذا خواهشمند است نسبت به ارسال نتیجه آزمون فنی نامبرده به این اتحادیه اقدامات لازم را معمول فرمائید."
                frm.template = "a5.doc"
                frm.picname = id
            End If
            
            If cmb_noename.SelectedIndex = 10 Then
                frm.txt_saheb.Text = "مدیریت محترم آموزش و آزمون اتاق اصناف"
                frm.txt_mozo.Text = "معرفی"
                ' Index 10 adds the namped, shenas, sadere, tavalod and barcode columns. It then
                ' appends fixed payment and schedule lines, each separated by vbCrLf.
                frm.txt_matn.Text = "احتراما بدینوسیله " & sp & dtable.Rows(0).Item("nam") & " " & dtable.Rows(0).Item("namkha") & " فرزند " & dtable.Rows(0).Item("namped") & " به شماره شناسنامه " & dtable.Rows(0).Item("shenas") & " صادره از " & dtable.Rows(0).Item("sadere") & " متولد " & dtable.Rows(0).Item("tavalod") & " به کد ملی " & dtable.Rows(0).Item("codemeli") & " با شناسه صنفی " & dtable.Rows(0).Item("barcode") & " جهت شرکت در آموزش و آزمون نظام صنفی به حضور معرفی می گردد." & vbCrLf & vbCrLf & "مدارک پیوستی : " & vbCrLf & "فیش واریزی به مبلغ 1000000 ریال به شماره حساب 0102073629006 بانک ملی " & vbCrLf & "زمان و مکان : " & vbCrLf & "روزهای شنبه تا سه شنبه از ساعت 14 خیابان ششگلان حسینیه اتاق اصناف"
                frm.template = "a5.doc"
                frm.picname = id
            End If
            
            If cmb_noename.SelectedIndex = 11 Then
                frm.txt_saheb.Text = ""
                frm.txt_mozo.Text = "گواهی در دست اقدام"
                frm.txt_matn.Text = "احتراما بدینوسیله به استحضار می رساند " & sp & dtable.Rows(0).Item("nam") & " " & dtable.Rows(0).Item("namkha") & " به کد ملی " & dtable.Rows(0).Item("codemeli") & "" & avl & " متقاضی اخذ/تمدید پروانه کسب " & dtable.Rows(0).Item("noepar") & " درجه " & dtable.Rows(0).Item("daraje") & " در رسته " & dtable.Rows(0).Item("raste") & " با کد شغلی " & dtable.Rows(0).Item("codeshogl") & " برای واحد صنفی به آدرس " & dtable.Rows(0).Item("advahed") & " پلاک " & dtable.Rows(0).Item("pevahed") & "  پلاک ثبتی " & dtable.Rows(0).Item("sabti") & " به کدپستی " & dtable.Rows(0).Item("codeposti") & " و نام واحد صنفی " & dtable.Rows(0).Item("namvahed") & " می باشند که پرونده ایشان در دست اقدام می باشد لذا این گواهی بنا به درخواست نامبرده صادر گردیده و ارزش دیگری ندارد.شایان ذکر است مدت اعتبار این گواهی یک ماه می باشد."
                frm.template = "a5.doc"
                frm.picname = id
            End If
            
            If cmb_noename.SelectedIndex = 12 Then
                frm.txt_saheb.Text = ""
                frm.txt_mozo.Text = "گواهی اصالت پروانه کسب"
                ' Indices 12 and 13 open with the barcode and sodor columns and include the
                ' partner text. Index 13 sets picname to an empty string instead of id.
                frm.txt_matn.Text = "احتراما بدینوسیله به استحضار می رساند اصالت پروانه کسب با شناسه صنفی " & dtable.Rows(0).Item("barcode") & " تاریخ صدور " & dtable.Rows(0).Item("sodor") & " بنام " & sp & dtable.Rows(0).Item("nam") & " " & dtable.Rows(0).Item("namkha") & " به کد ملی " & dtable.Rows(0).Item("codemeli") & avl & " در رسته " & dtable.Rows(0).Item("raste") & " با کد شغلی " & dtable.Rows(0).Item("codeshogl") & " برای واحد صنفی به آدرس " & dtable.Rows(0).Item("advahed") & " پلاک " & dtable.Rows(0).Item("pevahed") & "  پلاک ثبتی " & dtable.Rows(0).Item("sabti") & " به کدپستی " & dtable.Rows(0).Item("codeposti") & " و نام واحد صنفی " & dtable.Rows(0).Item("namvahed") & " مورد تایید این اتحادیه می باشد لذا این گواهی بنا به درخواست نامبرده صادر گردیده و ارزش دیگری ندارد."
                frm.template = "a5.doc"
                frm.picname = id
            End If
            
            If cmb_noename.SelectedIndex = 13 Then
                frm.txt_saheb.Text = ""
                frm.txt_mozo.Text = "گواهی ابطال پروانه کسب"
                frm.txt_matn.Text = "احتراما بدینوسیله به استحضار می رساند پروانه کسب با شناسه صنفی " & dtable.Rows(0).Item("barcode") & " تاریخ صدور " & dtable.Rows(0).Item("sodor") & " بنام " & sp & dtable.Rows(0).Item("nam") & " " & dtable.Rows(0).Item("namkha") & " به کد ملی " & dtable.Rows(0).Item("codemeli") & avl & " در رسته " & dtable.Rows(0).Item("raste") & " با کد شغلی " & dtable.Rows(0).Item("codeshogl") & " برای واحد صنفی به آدرس " & dtable.Rows(0).Item("advahed") & " پلاک " & dtable.Rows(0).Item("pevahed") & "  پلاک ثبتی " & dtable.Rows(0).Item("sabti") & " به کدپستی " & dtable.Rows(0).Item("codeposti") & " و نام واحد صنفی " & dtable.Rows(0).Item("namvahed") & " بنا به درخواست صاحب پروانه ابطال و از این اتحادیه تسویه حساب گردید، لذا این گواهی بنا به درخواست نامبرده صادر گردیده و ارزش دیگری ندارد."
                frm.template = "a5.doc"
                frm.picname = ""
            End If
            
            If cmb_noename.SelectedIndex = 14 Then
                frm.txt_saheb.Text = "ریاست محترم سازمان تامین اجتماعی شعبه مربوطه"
                frm.txt_mozo.Text = "معرفی"
                frm.txt_matn.Text = "احتراما بدینوسیله " & sp & dtable.Rows(0).Item("nam") & " " & dtable.Rows(0).Item("namkha") & " به کد ملی " & dtable.Rows(0).Item("codemeli") & avl & "دارای پروانه کسب با شناسه صنفی " & dtable.Rows(0).Item("barcode") & " با عنایت به وقوع بحران در سالهای اخیر جهت استفاده از بخشودگی جرائم به حضور معرفی می گردند."
                frm.template = "a5.doc"
                frm.picname = id
            End If
            
            If cmb_noename.SelectedIndex = 15 Then
                ' Index 15 puts namvahed into the recipient, uses fixed body text with no personal
                ' columns, and also sets picname to an empty string.
                frm.txt_saheb.Text = " مدیر واحد صنفی " & dtable.Rows(0).Item("namvahed")
                frm.txt_mozo.Text = "اخطار"
                frm.txt_matn.Text = "احتراما خواهشمند است ظرف مدت 15 روز نسبت به تکمیل یا تعیین وضعیت پرونده صنفی خود اقدام فرمایید در غیر اینصورت برابر ماده 27 و 28 قانون نظام صنفی رفتار خواهد شد."
                frm.template = "a5.doc"
                frm.picname = ""
            End If

            If cmb_noename.SelectedIndex = 16 Then
                frm.txt_saheb.Text = "ریاست محترم اداره امور اصناف"
                frm.txt_mozo.Text = "معرفی"
                frm.txt_matn.Text = "احتراما بدینوسیله " & sp & dtable.Rows(0).Item("nam") & " " & dtable.Rows(0).Item("namkha") & " به کد ملی " & dtable.Rows(0).Item("codemeli") & " تولیدکننده پوشاک به آدرس " & dtable.Rows(0).Item("advahed") & " جهت استفاده از تسهیلات مشاغل خانگی به حضور معرفی می گردند. "
                frm.template = "a5.doc"
                frm.picname = id
            End If

            If cmb_noename.SelectedIndex = 17 Then
                frm.txt_saheb.Text = "مرکز بهداشت شهرستان تبریز"
                frm.txt_mozo.Text = "کارت بهداشت"
                frm.txt_matn.Text = "احتراما بدینوسیله " & sp & dtable.Rows(0).Item("nam") & " " & dtable.Rows(0).Item("namkha") & " به کد ملی " & dtable.Rows(0).Item("codemeli") & " جهت صدور کارت بهداشت به حضور معرفی می گردند. "
                frm.template = "a5.doc"
                frm.picname = id
            End If

            If cmb_noename.SelectedIndex = 18 Then
                frm.txt_saheb.Text = "دفاتر اسناد رسمی"
                frm.txt_mozo.Text = "تعهد نامه اجاره نامه عادی"
                frm.txt_matn.Text = "تعهد نامه اجاره نامه عادی " & sp & dtable.Rows(0).Item("nam") & " " & dtable.Rows(0).Item("namkha")
                frm.template = "ejare.doc"
                frm.picname = id
            End If

            ' The case number and the dialog's own combo index are set after all the letter texts.
            ' ShowDialog(Me) makes this form the owner and blocks until the letter form closes.
            frm.txt_parvande.Text = id
            frm.cmb_noename.SelectedIndex = 0
            frm.ShowDialog(Me)

             
        Catch ex As Exception
            ' Any failure inside the Try, such as a missing case row, an empty idandi table or a
            ' database error, ends here with only its message shown. By then reloadandikator may
            ' already be True.
            MessageBox.Show(ex.Message, "خطا...!")

        End Try
    End Sub

End Class
