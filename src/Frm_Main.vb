Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Globalization
Imports Microsoft.Win32

Imports System.Threading


Public Class Frm_Main

    ''' <summary>
    ''' Win32 import of the ANSI font-registration function from gdi32; it takes a font file path.
    ''' </summary>
    Private Declare Ansi Function AddFontResource Lib "gdi32" Alias "AddFontResourceA" (ByVal lpFileName As String) As Long

    ''' <summary>
    ''' End stops the whole process at once, without raising the usual form closing events, so it
    ''' also closes every child form opened with Show(Me).
    ''' </summary>
    Private Sub mno_exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mno_exit.Click
        End
    End Sub

    ''' <summary>
    ''' Closing the main window also ends the process, so child forms and any running
    ''' BackgroundWorker are terminated with it.
    ''' </summary>
    Private Sub Frm_Main_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        End
    End Sub
    ''' <summary>
    ''' Builds the start screen: the background image, version and user labels, a check for the
    ''' required fonts, and a reminder list of records due around today. On Error Resume Next lets
    ''' each later step run even if an earlier one fails, for example a missing image file or an
    ''' unreachable database.
    ''' </summary>
    Private Sub Frm_Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        WebBrowser1.Refresh(WebBrowserRefreshOption.Completely)
        ' The SMS management menu item is shown only to holders of the shared users permission,
        ' even though its click handler checks the sms flag.
        If users = True Then
            mno_smsman.Visible = True
        End If
        regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\lorlavo", True)
        ' If the lorlavo key does not exist, regKey is Nothing and ?. yields Nothing, which VB
        ' compares equal to an empty string. The built-in image is then used, and the error from
        ' regKey.Close below is passed over by On Error Resume Next.
        If regKey?.GetValue("background") <> "" Then
            ' The stored value is a full file path saved by mno_background_Click; an empty string
            ' there means use the built-in image.
            PictureBox1.Image = Image.FromFile(regKey.GetValue("background"))
            TabPage3.BackgroundImage = Image.FromFile(regKey.GetValue("background"))
        Else
            PictureBox1.Image = My.Resources.back
            TabPage3.BackgroundImage = My.Resources.back
        End If
        regKey.Close()
        lab_version.Text = status & "   نسخه : " & Application.ProductVersion
        lab_version.BackColor = Color.Transparent
        Pic_sms.BackColor = Color.Transparent
        lab_sms.BackColor = Color.Transparent
        Pic_iranianasnaf.BackColor = Color.Transparent
        lab_iranianasnaf.BackColor = Color.Transparent
        Pic_auto.BackColor = Color.Transparent
        lab_auto.BackColor = Color.Transparent
        pic_post.BackColor = Color.Transparent
        lab_post.BackColor = Color.Transparent
        pic_amlak.BackColor = Color.Transparent
        lab_amlak.BackColor = Color.Transparent
        ' Joins the shared user name fields and the expiry date. The icon is then placed right
        ' after the label's current width, so it follows the text length.
        lab_user.Text = usernam & " " & usernamkha & " اعتبار تا " & expdate
        pic_usericon.Left = lab_user.Left + lab_user.Width
        ' Only B Titr and B Mitra are tested, but all three bundled TTF resources are written out.
        ' Explorer then opens the folder so the user can install them by hand.
        If mod_testfont.IsFontInstalled("B Titr") = False Or mod_testfont.IsFontInstalled("B Mitra") = False Then
            MsgBox("را بر روی سیستم نصب نمایید B Mitrab و B Mitra و B Titr لطفا فونت های", MsgBoxStyle.Exclamation, "")
            ' MkDir raises an error when the Desktop\FONTS folder already exists; On Error Resume
            ' Next lets the file writes go ahead anyway.
            MkDir(My.Computer.FileSystem.SpecialDirectories.Desktop & "\FONTS")
            My.Computer.FileSystem.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.Desktop & "\FONTS\" & "BTITRBD.TTF", My.Resources.BTITRBD, True)
            My.Computer.FileSystem.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.Desktop & "\FONTS\" & "BMITRA.TTF", My.Resources.BMITRA, True)
            My.Computer.FileSystem.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.Desktop & "\FONTS\" & "BMITRABD.TTF", My.Resources.BMITRABD, True)

            System.Diagnostics.Process.Start("explorer.exe", My.Computer.FileSystem.SpecialDirectories.Desktop & "\FONTS")
        End If

        ' Cleared first so the reminder label stays empty when no rows match.
        Label1.Text = ""

        ' Offsets from two days ago to three days ahead give a six-day window of date strings,
        ' each in whatever text form shamsidate returns.
        Dim day1 As String = shamsidate(-2)
        Dim day2 As String = shamsidate(-1)
        Dim day3 As String = shamsidate()
        Dim day4 As String = shamsidate(1)
        Dim day5 As String = shamsidate(2)
        Dim day6 As String = shamsidate(3)

        ' Each day is matched as a substring of the free-text tozih field with LIKE '%…%', so a
        ' record matches if its note contains any of the six date strings anywhere. The dates come
        ' from shamsidate, not from user input.
        Dim sql As String = "SELECT id,nam,namkha,tozih FROM table1 WHERE tozih like '%" & day1 & "%' or tozih like '%" & day2 & "%' or tozih like '%" & day3 & "%' or tozih like '%" & day4 & "%' or tozih like '%" & day5 & "%' or tozih like '%" & day6 & "%'"
        Dim oleconn As New OleDbConnection(oleconstring)
        Dim command As New OleDb.OleDbCommand(sql, oleconn)
        Dim adapter As New OleDbDataAdapter(command)

        Dim dt As New System.Data.DataTable()
        dt.Clear()
        adapter.Fill(dt)

        ' With matches, the label gets a header followed by one numbered line per row in the form
        ' n- nam namkha(id). Two matching rows give "1- …(12)" and "2- …(40)".
        If dt.Rows.Count > 0 Then
            Label1.Visible = True
            Label1.Text = vbCrLf & "توجه ...!" & vbCrLf & vbCrLf & "برای موارد زیر تاریخ یادآوری ثبت شده است " & vbCrLf & vbCrLf
            Dim x As Integer
            For x = 0 To dt.Rows.Count - 1
                Label1.Text += (x + 1) & "- " & dt.Rows(x)("nam") & " " & dt.Rows(x)("namkha") & "(" & dt.Rows(x)("id") & ")" & vbCrLf
            Next
            Label1.Text += " "
        End If
        ' The adapter opened and closed the connection itself inside Fill, so disposing these
        ' objects only releases them.
        adapter.Dispose()
        command.Dispose()
        oleconn.Dispose()

    End Sub

    ''' <summary>
    ''' Exports every main-table row whose etcode equals the shared etcode to data.xls in the
    ''' program folder, ordered by id3. No workbook is written when nothing matches. Any exception
    ''' is caught, and Finally always quits Excel and restores the thread culture.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim oldCI As CultureInfo = Thread.CurrentThread.CurrentCulture
        Dim xlApp As Microsoft.Office.Interop.Excel.Application = Nothing
        Try
            ' The 98 columns listed here fill columns A through CT exactly. Adding or removing a
            ' column means changing the "a1:ct" range below to match.
            Dim sqlquery As String = "SELECT id,id2,id3,uid,etcode,semat,sex,nam,namkha,namped,codemeli,shenas,se1,se2,se3,tavalod,sadere,raste,codeshogl,advahed,pevahed,sabti,namvahed,telvahed,mobil,codeposti,melk,metr,bakhsh,shahrdari,admanzel,pemanzel,telmanzel,tahsil,tahol,ttahol,etrais,parvane,serial,pargabl,etebar,daraje,noepar,vazyat,shenase,egdam,sodor,engeza,ebtal,gno,gserial,gsadere,gdate,khodro,pekhodro,motor,shasi,vin,cartesokht,shakhs,behdasht1,noebimeh,maskan,bedehkar,tozih,anbar,sard,shagelmard,shagelzan,shagelin,sharik,mobasher,pos,sandog,tarazo,aks,photoejare,photokhedmat,photoshenas,photomelli,shahdar,daray,azmon,angosht,amaken,par,gabztel,ozvyat,bist,tambar,bazargani,maj,bazras,tahsil1,behdasht,emza,tahvil,updates FROM main WHERE etcode = @etcode order by id3"
            Dim sqlconn As New SqlConnection(sqlconstring)
            Dim sqlcommand As New SqlCommand(sqlquery, sqlconn)
            ' Concatenating with "" turns a Nothing etcode into an empty string, so the parameter
            ' always carries a string value.
            sqlcommand.Parameters.AddWithValue("@etcode", "" & etcode)
            Dim sqldataadapter As New SqlDataAdapter(sqlcommand)
            Dim dt As New System.Data.DataTable()
            dt.Clear()
            sqldataadapter.Fill(dt)
            sqldataadapter.Dispose()
            sqlcommand.Dispose()
            sqlconn.Dispose()
            ' Returning here, before Excel is created, leaves any earlier data.xls untouched.
            ' Finally still restores the unchanged culture.
            If dt.Rows.Count = 0 Then Exit Sub

            ' Excel automation runs under en-US for the rest of the Try block. Finally puts the
            ' previous culture back on every exit path.
            Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
            xlApp = New _
                Microsoft.Office.Interop.Excel.Application
            Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook
            Dim xlWorkSheet As Object

            xlWorkBook = xlApp.Workbooks.Add()
            xlWorkSheet = xlWorkBook.Worksheets(1)
            xlWorkSheet.name = "main"
            ' VB array bounds are inclusive, so this holds rows+1 by cols+1 cells. Row 0 takes the
            ' column names, rows 1..N take the data, and the spare last column and row are never
            ' written to the sheet.
            Dim data(dt.Rows.Count, dt.Columns.Count) As String
            For col As Integer = 0 To dt.Columns.Count - 1
                data(0, col) = dt.Columns(col).ColumnName
            Next
            For row As Integer = 0 To dt.Rows.Count - 1
                For col As Integer = 0 To dt.Columns.Count - 1
                    data(row + 1, col) = dt.Rows(row)(col).ToString
                Next
            Next
            ' One bulk assignment writes the whole 2-D array. For 5 rows the range is A1:CT6,
            ' which is the header plus the 5 data rows.
            xlWorkSheet.Range("a1:ct" & dt.Rows.Count + 1) = data


            ' With alerts off, SaveAs overwrites an existing data.xls without prompting.
            xlApp.DisplayAlerts = False
            ' xlWorkbookNormal saves in the legacy binary .xls format, which matches the file
            ' extension.
            xlWorkBook.SaveAs(Application.StartupPath & "\data.xls", Excel.XlFileFormat.xlWorkbookNormal)
            xlWorkSheet = Nothing
            xlWorkBook = Nothing
            xlApp.Quit()
            xlApp = Nothing
            ' Clearing the COM references and forcing a collection lets the released Excel objects
            ' be freed so the Excel process can exit.
            GC.Collect()
            dt.Dispose()
        Catch ex As Exception
        Finally
            ' xlApp is still set only if the Try block failed after Excel was created, so Excel is
            ' quit here on that path as well.
            If xlApp IsNot Nothing Then xlApp.Quit()
            Thread.CurrentThread.CurrentCulture = oldCI
        End Try
    End Sub

    ''' <summary>
    ''' Opens a new record form, but only for holders of the shared ins permission and once a
    ''' database path has been set. semat is set to 1 on the new form before it is shown.
    ''' </summary>
    Private Sub mno_new_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mno_new.Click
        On Error Resume Next
        If ins = False Then
            MsgBox("شما دسترسی به این بخش ندارید", MsgBoxStyle.Critical, "")
            Exit Sub
        End If
        ' An empty datapath means the database address has not yet been entered under basic
        ' settings, so forms that need the database are not opened.
        If datapath = "" Then
            MsgBox("لطفا ابتدا آدرس پایگاه داده را از بخش اطلاعات پایه وارد نمایید", MsgBoxStyle.Critical, "")
            Exit Sub
        End If
        Dim new_new As frm_new = New frm_new
        new_new.semat = 1
        new_new.Show(Me)
    End Sub

    ''' <summary>
    ''' Opens a new search window each time; it requires the find permission and a database path.
    ''' </summary>
    Private Sub mno_find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mno_find.Click
        If find = False Then
            MsgBox("شما دسترسی به این بخش ندارید", MsgBoxStyle.Critical, "")
            Exit Sub
        End If
        If datapath = "" Then
            MsgBox("لطفا ابتدا آدرس پایگاه داده را از بخش اطلاعات پایه وارد نمایید", MsgBoxStyle.Critical, "")
            Exit Sub
        End If
        Dim find_new As Frm_find = New Frm_find
        find_new.Show(Me)
    End Sub

    ''' <summary>
    ''' Opens the letter-register form with the next number, taken as the first id in idandi plus
    ''' one. If the table is empty, Rows(0) throws and the message is shown by the Catch.
    ''' </summary>
    Private Sub mno_addname_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mno_addname.Click
        Try
            If ins = False Then
                MsgBox("شما دسترسی به این بخش ندارید", MsgBoxStyle.Critical, "")
                Exit Sub
            End If
            If datapath = "" Then
                MsgBox("لطفا ابتدا آدرس پایگاه داده را از بخش اطلاعات پایه وارد نمایید", MsgBoxStyle.Critical, "")
                Exit Sub
            End If
            Dim dt1 As New DataTable
            Dim da As New OleDbDataAdapter("select id from idandi", oleconstring)
            dt1.Reset()
            dt1.Clear()
            da.Fill(dt1)

            Dim frm_andikator As New frm_andikator
            ' With a stored id of 57, both the label and the editable number box show 58. The date
            ' fields get today's shamsidate value.
            frm_andikator.lab_id.Text = dt1.Rows(0)("id") + 1
            frm_andikator.txt_shomare.Text = dt1.Rows(0)("id") + 1
            frm_andikator.lab_date.Text = shamsidate()
            frm_andikator.txt_tarikh.Text = shamsidate()
            frm_andikator.cmb_noename.SelectedIndex = 0
            ' The form is told to use the a5.doc template and starts with no picture name.
            frm_andikator.template = "a5.doc"
            frm_andikator.picname = ""
            frm_andikator.Show(Me)
        Catch EX As Exception
            MessageBox.Show(EX.Message, "خطا...!")

        End Try
    End Sub

    Private Sub mno_findname_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mno_findname.Click
        On Error Resume Next
        If ins = False Then
            MsgBox("شما دسترسی به این بخش ندارید", MsgBoxStyle.Critical, "")
            Exit Sub
        End If
        If datapath = "" Then
            MsgBox("لطفا ابتدا آدرس پایگاه داده را از بخش اطلاعات پایه وارد نمایید", MsgBoxStyle.Critical, "")
            Exit Sub
        End If
        ' A new search window for the register is opened each time; it uses the same ins and
        ' datapath checks as adding an entry.
        Dim frm_findname As New frm_findname
        frm_findname.Show(Me)
    End Sub

    Private Sub mno_base_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mno_base.Click
        On Error Resume Next
        If base = False Then
            MsgBox("شما دسترسی به این بخش ندارید", MsgBoxStyle.Critical, "")
            Exit Sub
        End If
        ' frm_base is used through its VB default instance, so repeated clicks show the same
        ' single form instead of creating new ones. frm_import, frm_users, frm_user and frm_raste
        ' below behave the same way.
        frm_base.Show(Me)
    End Sub

    ''' <summary>
    ''' Lets the user pick a JPG as the main background and stores its path in
    ''' HKCU\Software\lorlavo\background for Frm_Main_Load to read on the next start. Cancelling the
    ''' dialog stores an empty string and restores the built-in image.
    ''' </summary>
    Private Sub mno_background_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mno_background.Click

        OpenFileDialog1.FileName = "temp.jpg"
        OpenFileDialog1.Filter = "Image Files(*.jpg)|*.jpg"
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PictureBox1.Image = Image.FromFile(OpenFileDialog1.FileName)
            TabPage3.BackgroundImage = Image.FromFile(OpenFileDialog1.FileName)

            ' CreateSubKey under SOFTWARE makes sure the lorlavo key exists before it is reopened
            ' for writing. Registry key names are not case sensitive, so Software and SOFTWARE are
            ' the same key.
            regKey = Registry.CurrentUser.OpenSubKey("SOFTWARE", True)
            regKey.CreateSubKey("lorlavo")
            regKey = Registry.CurrentUser.OpenSubKey("Software\lorlavo", True)
            regKey.SetValue("background", OpenFileDialog1.FileName)
            regKey.Close()
        Else
            regKey = Registry.CurrentUser.OpenSubKey("SOFTWARE", True)
            regKey.CreateSubKey("lorlavo")
            regKey = Registry.CurrentUser.OpenSubKey("Software\lorlavo", True)
            regKey.SetValue("background", "")
            regKey.Close()
            PictureBox1.Image = My.Resources.back
            TabPage3.BackgroundImage = My.Resources.back
        End If

    End Sub

    Private Sub mno_import_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mno_import.Click
        On Error Resume Next
        If import = False Then
            MsgBox("شما دسترسی به این بخش ندارید", MsgBoxStyle.Critical, "")
            Exit Sub
        End If
        frm_import.Show(Me)
    End Sub

    Private Sub mno_users_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mno_users.Click
        On Error Resume Next
        If users = False Then
            MsgBox("شما دسترسی به این بخش ندارید", MsgBoxStyle.Critical, "")
            Exit Sub
        End If
        frm_users.Show(Me)

    End Sub

    Private Sub mno_user_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mno_user.Click
        On Error Resume Next
        If chpass = False Then
            MsgBox("شما دسترسی به این بخش ندارید", MsgBoxStyle.Critical, "")
            Exit Sub
        End If
        frm_user.Show(Me)
    End Sub

    ''' <summary>
    ''' The button handlers below only forward to the matching menu handlers, so the permission and
    ''' datapath checks live in one place.
    ''' </summary>
    Private Sub btn_new_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_new.Click
        mno_new_Click(sender, e)
    End Sub

    Private Sub btn_find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_find.Click
        mno_find_Click(sender, e)
    End Sub

    Private Sub btn_andikator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_andikator.Click
        mno_addname_Click(sender, e)
    End Sub

    Private Sub btn_user_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_user.Click
        mno_user_Click(sender, e)
    End Sub

    Private Sub btn_base_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_base.Click
        mno_base_Click(sender, e)
    End Sub

    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_exit.Click
        mno_exit_Click(sender, e)
    End Sub

    Private Sub lab_valdara_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lab_valdara.Click
        Try
            System.Diagnostics.Process.Start("http://portal.example")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Pic_sms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_sms.Click
        If sms = False Then
            MsgBox("شما دسترسی به این بخش ندارید", MsgBoxStyle.Critical, "")
            Exit Sub
        End If
        ' The otp value is today's shamsidate with its three slash-separated parts joined and read
        ' as a number, multiplied by 13591017. For 1402/05/09 this gives 14020509 × 13591017 =
        ' 190552976167653, which goes into the URL as a string.
        Dim ttm As String = shamsidate()
        ' Split must return at least three parts, otherwise the index on the next line throws an
        ' error that nothing here catches.
        Dim ddd() As String = ttm.Split("/")
        Dim ddd2 As String = Val(ddd(0) & ddd(1) & ddd(2)) * 13591017
        Try
            System.Diagnostics.Process.Start("http://sms.portal.example?user=" & username & "&otp=" & ddd2)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Pic_iranianasnaf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_iranianasnaf.Click
        Try
            System.Diagnostics.Process.Start("http://iranianasnaf.ir/Forms/Public/Login/default.aspx")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Pic_auto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_auto.Click
        Try
            System.Diagnostics.Process.Start("http://203.0.113.10:7079")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub pic_post_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic_post.Click
        Try
            System.Diagnostics.Process.Start("https://gnaf.post.ir/portal/#postcodeFinder")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub pic_amlak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic_amlak.Click
        Try
            System.Diagnostics.Process.Start("https://www.iranamlaak.ir/Forms/Contracts/FilterContractsByContractSide.aspx")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same date-based otp as Pic_sms_Click, but also requires a database path.
    ''' </summary>
    Private Sub mno_sendsms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mno_sendsms.Click
        If sms = False Then
            MsgBox("شما دسترسی به این بخش ندارید", MsgBoxStyle.Critical, "")
            Exit Sub
        End If
        If datapath = "" Then
            MsgBox("لطفا ابتدا آدرس پایگاه داده را از بخش اطلاعات پایه وارد نمایید", MsgBoxStyle.Critical, "")
            Exit Sub
        End If

        Dim ttm As String = shamsidate()
        Dim dddz() As String = ttm.Split("/")
        Dim ddd2z As String = Val(dddz(0) & dddz(1) & dddz(2)) * 13591017
        Try
            System.Diagnostics.Process.Start("http://sms.portal.example?user=" & username & "&otp=" & ddd2z)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the SMS report page with the same user and otp parameters.
    ''' </summary>
    Private Sub mno_rptsms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mno_rptsms.Click
        If sms = False Then
            MsgBox("شما دسترسی به این بخش ندارید", MsgBoxStyle.Critical, "")
            Exit Sub
        End If
        If datapath = "" Then
            MsgBox("لطفا ابتدا آدرس پایگاه داده را از بخش اطلاعات پایه وارد نمایید", MsgBoxStyle.Critical, "")
            Exit Sub
        End If
        Dim ttm As String = shamsidate()
        Dim dddz() As String = ttm.Split("/")
        Dim ddd2z As String = Val(dddz(0) & dddz(1) & dddz(2)) * 13591017
        Try
            System.Diagnostics.Process.Start("http://sms.portal.example/report?user=" & username & "&otp=" & ddd2z)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the same report URL as mno_rptsms_Click with the same checks. Load shows this menu
    ''' item only to holders of the users permission.
    ''' </summary>
    Private Sub mno_smsman_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mno_smsman.Click
        If sms = False Then
            MsgBox("شما دسترسی به این بخش ندارید", MsgBoxStyle.Critical, "")
            Exit Sub
        End If
        If datapath = "" Then
            MsgBox("لطفا ابتدا آدرس پایگاه داده را از بخش اطلاعات پایه وارد نمایید", MsgBoxStyle.Critical, "")
            Exit Sub
        End If
        Dim ttm As String = shamsidate()
        Dim dddz() As String = ttm.Split("/")
        Dim ddd2z As String = Val(dddz(0) & dddz(1) & dddz(2)) * 13591017
        Try
            System.Diagnostics.Process.Start("http://sms.portal.example/report?user=" & username & "&otp=" & ddd2z)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens a new print form each time, with no permission or datapath check.
    ''' </summary>
    Private Sub mno_printfish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mno_printfish.Click
        On Error Resume Next

        Dim fish_new As frm_printfish = New frm_printfish
        fish_new.Show(Me)
    End Sub

    ''' <summary>
    ''' Opens the shared default instance of frm_raste, guarded by the base permission and a
    ''' database path.
    ''' </summary>
    Private Sub mno_raste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mno_raste.Click
        On Error Resume Next
        If base = False Then
            MsgBox("شما دسترسی به این بخش ندارید", MsgBoxStyle.Critical, "")
            Exit Sub
        End If
        If datapath = "" Then
            MsgBox("لطفا ابتدا آدرس پایگاه داده را از بخش اطلاعات پایه وارد نمایید", MsgBoxStyle.Critical, "")
            Exit Sub
        End If

        frm_raste.Show(Me)
    End Sub

    ''' <summary>
    ''' Opens a new scan window each time, with no permission check.
    ''' </summary>
    Private Sub mno_scan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mno_scan.Click
        On Error Resume Next
        Dim scan As frm_scan = New frm_scan
        scan.Show(Me)
    End Sub

    Private Sub btn_scan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_scan.Click
        mno_scan_Click(sender, e)
    End Sub

    Private Sub mno_selectscaner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mno_selectscaner.Click
        Try
            ' The form's window handle is converted to an Integer and passed to selectscaner; any
            ' error from that call, including from the conversion, is shown in a message box.
            selectscaner(CInt(Me.Handle))
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")

        End Try
    End Sub

    Private Sub mno_hesabaza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mno_hesabaza.Click
        On Error Resume Next
        Dim hes As frm_hesabaza = New frm_hesabaza
        hes.Show(Me)
    End Sub

    ''' <summary>
    ''' Refreshes the date, time and day labels on every tick. The day is taken as the last two
    ''' characters of the shamsidate string, so "1402/05/09" shows "09".
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        lab_date.Text = shamsidate()
        lab_time.Text = timenow()
        lab_day.Text = Microsoft.VisualBasic.Right(shamsidate(), 2)


    End Sub
    ''' <summary>
    ''' Opens the SMS charging page with the same sms and datapath checks and the same date-based
    ''' otp as the other SMS links.
    ''' </summary>
    Private Sub mno_charje_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mno_charje.Click
        If sms = False Then
            MsgBox("شما دسترسی به این بخش ندارید", MsgBoxStyle.Critical, "")
            Exit Sub
        End If
        If datapath = "" Then
            MsgBox("لطفا ابتدا آدرس پایگاه داده را از بخش اطلاعات پایه وارد نمایید", MsgBoxStyle.Critical, "")
            Exit Sub
        End If

        Dim ttm As String = shamsidate()
        Dim dddz() As String = ttm.Split("/")
        Dim ddd2z As String = Val(dddz(0) & dddz(1) & dddz(2)) * 13591017
        Try
            System.Diagnostics.Process.Start("http://sms.portal.example/charging?user=" & username & "&otp=" & ddd2z)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub mno_grouphesab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mno_grouphesab.Click
        On Error Resume Next
        ' Shows the default instance of the account-group form with no permission check.
        frm_grouphesab.Show(Me)
    End Sub

    Private Sub mno_savabeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mno_savabeg.Click
        On Error Resume Next
        frm_ekhtar.Show(Me)
    End Sub

    ''' <summary>
    ''' Keeps the reminder label placed near the middle of TabControl2 whenever the window resizes.
    ''' A width of 800 puts Label1.Left at 250. On Error Resume Next ignores calls made before the
    ''' controls exist.
    ''' </summary>
    Private Sub Frm_Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        On Error Resume Next
        Label1.Left = (TabControl2.Width / 2) - 150
        Label1.Top = 30
    End Sub

    ''' <summary>
    ''' Clicking the reminder list hides it until the next start, when Load fills and shows it
    ''' again.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Label1.Visible = False
    End Sub
End Class
