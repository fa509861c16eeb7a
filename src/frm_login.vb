Imports System.IO
Imports System.Data.SqlClient
Imports lorlavo.mod_constring
Imports Microsoft.Win32
Imports System.Management
Imports System.Net.NetworkInformation
Imports System.Net.Cache


''' <summary>
''' Handles sign-in, and keeps its state in the current user's registry key so that sign-in can also
''' be checked without the database. On load, the form restores the saved server, credentials and
''' data path, builds the Access connection string, and starts Work_IP to fetch a server address and
''' a clock offset. Clicking login copies the typed credentials into shared fields and runs
''' BackgroundWorker1, which pings the server and queries the users, base and version tables. The
''' completion handler then checks the machine binding and writes the matched row to the registry.
''' It reads those values back, handles version updates and the offline counter, and opens Frm_Main
''' only when the stored username plus password matches what was typed.
''' </summary>
Public Class frm_login
    ''' <summary>
    ''' Filled by BackgroundWorker1 on a worker thread and read by the completion handler on the UI
    ''' thread, so it must only be read after the worker finishes. It is cleared only when the ping
    ''' succeeds, so otherwise it keeps the previous attempt's rows.
    ''' </summary>
    Dim dtable As DataTable = New DataTable
    Private Sub frm_login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' On first run the key or its values are missing, so each failing line is skipped and the
        ' shared fields keep their previous values.
        On Error Resume Next
        regKey = Registry.CurrentUser.OpenSubKey("Software\lorlavo", True)
        server = regKey.GetValue("server")
        lab_server.Text = server
        txt_user.Text = regKey.GetValue("username")
        txt_pass.Text = regKey.GetValue("password")
        datapath = regKey.GetValue("datapath").ToString
        ' The password box is ticked only when a non-empty password was saved, which happens only
        ' when the user chose to save it.
        If regKey.GetValue("password") <> "" Then chk_pass.Checked = True
        lefttoright = regKey.GetValue("lefttoright").ToString
        regKey.Close()
        oleconstring = "Provider=Microsoft.jet.OLEDB.4.0;Jet OLEDB:Database Password=YOUR_MDB_PASSWORD;Data Source=" & _
        datapath & "\data.mdb"
        ' With a remembered username, focus starts on the password box.
        If txt_user.Text <> "" Then txt_pass.TabIndex = 0
        ' Work_IP writes lab_server.Text from its worker thread, and this setting stops WinForms
        ' from throwing on that cross-thread access.
        Control.CheckForIllegalCrossThreadCalls = False
        ' Runs while the user types, and may replace server with a downloaded address before login
        ' is clicked.
        Work_IP.RunWorkerAsync()
        ' Writes the embedded eztw32 resource to the current working directory on every load,
        ' overwriting any existing copy.
        Dim FileWriter As New BinaryWriter(File.Open("eztw32.dll", FileMode.Create))
        FileWriter.Write(My.Resources.eztw32)
        FileWriter.Close()
    End Sub
    Private Sub btn_login_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_login.Click
        username = txt_user.Text
        password = txt_pass.Text
        ' The button is disabled so a second click cannot call RunWorkerAsync while the worker is
        ' still busy, which would throw.
        BackgroundWorker1.RunWorkerAsync()
        btn_login.Enabled = False
        Me.Cursor = Cursors.AppStarting
    End Sub
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim m_lan As Boolean
        Try
            ' One-second ping, and an exception leaves m_lan False.
            m_lan = My.Computer.Network.Ping(server, 1000)
        Catch ex As Exception
        End Try
        Try
            sqlconstring = "Initial Catalog=Valdara_db;Integrated Security=False;Persist Security Info=True;User ID=app_user;Password=YOUR_DB_PASSWORD;Context Connection=False;Data Source=" & server
            ' When the server is unreachable, connect and dtable keep their values from the last
            ' attempt, and the completion handler falls back to the registry.
            If m_lan = False Then Exit Sub
            Dim SqlConn As New SqlConnection(sqlconstring)
            Dim SqlCommand As New SqlCommand
            Dim SqlDataAdapter As New SqlDataAdapter(SqlCommand)
            SqlCommand.Connection = SqlConn
            SqlCommand.CommandText = "SELECT * FROM users Inner Join base on users.etcode=base.etcode Inner Join version on base.verkey=version.verkey WHERE (username = @username and password = @password)"
            SqlCommand.Parameters.AddWithValue("@username", username)
            SqlCommand.Parameters.AddWithValue("@password", password)
            dtable.Clear()
            ' Fill opens and closes the connection itself, so SqlConn is opened explicitly only
            ' for the update below.
            SqlDataAdapter.Fill(dtable)
            ' connect means the query ran, whether or not a row matched.
            connect = True
            ' Only exactly one matching row counts, so zero or several rows leave the database
            ' untouched.
            If dtable.Rows.Count = 1 Then
                Dim cpu As String
                SqlCommand.Parameters.Clear()
                ' Parameters are cleared first to drop @username and @password. When free is
                ' "True", the current CPU id plus MAC is written to cpuid. Otherwise cpu stays
                ' Nothing and adds nothing to the SQL.
                If dtable.Rows(0)("free").ToString = "True" Then
                    cpu = ",cpuid=@cpuid"
                    SqlCommand.Parameters.AddWithValue("@cpuid", GetCPUId() & getMacAddress())
                End If
                SqlConn.Open()
                ' With free "True" this gives "update users set
                ' version=@version,date=@date,time=@time,cpuid=@cpuid WHERE id like @id".
                SqlCommand.CommandText = "update users set version=@version,date=@date,time=@time" & cpu & " WHERE id like @id"
                SqlCommand.Parameters.AddWithValue("@version", My.Application.Info.Version.ToString)
                SqlCommand.Parameters.AddWithValue("@date", shamsidate())
                SqlCommand.Parameters.AddWithValue("@time", timenow())
                SqlCommand.Parameters.AddWithValue("@id", dtable.Rows(0)("id").ToString)
                SqlCommand.ExecuteNonQuery()
                SqlConn.Close()
            End If
        Catch ex As Exception
            ' Any query or update failure makes the completion handler skip the online checks and
            ' use the stored registry values.
            connect = False
        End Try
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Try
            Me.Cursor = Cursors.Default
            btn_login.Enabled = True
            If connect = True Then
                If dtable.Rows.Count = 1 Then
                    ' The row's cpuid is the value read before the update, so a free account
                    ' passes through the free test rather than the new cpuid.
                    If dtable.Rows(0)("cpuid").ToString = GetCPUId() & getMacAddress() Or dtable.Rows(0)("free").ToString = "True" Then
                    Else
                        MessageBox.Show("مجوز استفاده از سامانه برروی این رایانه صادر نشده است", "", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                        Exit Sub
                    End If
                    ' SOFTWARE is opened writable so the lorlavo subkey can be created if missing,
                    ' then reopened for writing values.
                    regKey = Registry.CurrentUser.OpenSubKey("SOFTWARE", True)
                    regKey.CreateSubKey("lorlavo")
                    regKey = Registry.CurrentUser.OpenSubKey("Software\lorlavo", True)
                    regKey.SetValue("server", server)
                    regKey.SetValue("username", username)
                    If chk_pass.Checked = True Then
                        regKey.SetValue("password", password)
                    End If
                    If chk_pass.Checked = False Then
                        regKey.SetValue("password", "")
                    End If
                    regKey.SetValue("expdate", dtable.Rows(0)("expdate").ToString)
                    ' Each confirmed online login resets the offline allowance to 10.
                    regKey.SetValue("offcount", "10")
                    ' Stored as a plain concatenation, e.g. "ali" and "123" give "ali123", which
                    ' is compared at the final check.
                    regKey.SetValue("userpass", username & password)
                    regKey.SetValue("myversion", dtable.Rows(0)("versions").ToString)
                    regKey.SetValue("userid", dtable.Rows(0)("id").ToString())
                    regKey.SetValue("usernam", dtable.Rows(0)("nam").ToString & " " & dtable.Rows(0)("namkha").ToString)
                    regKey.SetValue("etcode", dtable.Rows(0)("etcode").ToString)
                    regKey.SetValue("etname", dtable.Rows(0)("etname").ToString)
                    regKey.SetValue("ettel", dtable.Rows(0)("ettel").ToString)
                    regKey.SetValue("etfax", dtable.Rows(0)("etfax").ToString)
                    regKey.SetValue("etaddress", dtable.Rows(0)("etaddress").ToString)
                    regKey.SetValue("etrais", dtable.Rows(0)("etrais").ToString)
                    regKey.SetValue("ethesab", dtable.Rows(0)("ethesab").ToString)
                    regKey.SetValue("etsarbarg", dtable.Rows(0)("etsarbarg").ToString)
                    regKey.SetValue("base", dtable.Rows(0)("base").ToString)
                    regKey.SetValue("chpass", dtable.Rows(0)("chpass").ToString)
                    regKey.SetValue("users", dtable.Rows(0)("users").ToString)
                    regKey.SetValue("sms", dtable.Rows(0)("sms").ToString)
                    regKey.Close()
                    ' When msgurl ends in "0", a warning is shown, the page is opened if it is
                    ' http or https, and the application exits. Any other URL is opened and login
                    ' continues.
                    If dtable.Rows(0)("msgurl").ToString <> "" Then
                        If Microsoft.VisualBasic.Right(dtable.Rows(0)("msgurl").ToString, 1) = "0" Then
                            MessageBox.Show("مدت زمان بهره برداری از نرم افزار به پایان رسیده است" & vbNewLine &
                                            "لطفا نسبت به شارژ و تمدید حساب خود اقدام فرمایید", "", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                        End If
                        Try
                            Dim page As New Uri(dtable.Rows(0)("msgurl").ToString)
                            If page.Scheme = Uri.UriSchemeHttp Or page.Scheme = Uri.UriSchemeHttps Then Process.Start(page.AbsoluteUri)
                        Catch exp As Exception
                            MessageBox.Show(exp.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                        If Microsoft.VisualBasic.Right(dtable.Rows(0)("msgurl").ToString, 1) = "0" Then
                            Application.Exit()
                        End If
                    End If
                Else
                    MsgBox("شناسه یا گذرواژه وارد شده صحیح نمی باشد", MsgBoxStyle.Critical, "")
                    Exit Sub
                End If
            End If
            ' Reached both after a fresh write and when connect is False. Any missing value throws
            ' here and is reported by the outer Catch.
            regKey = Registry.CurrentUser.OpenSubKey("Software\lorlavo", True)
            expdate = regKey.GetValue("expdate").ToString
            offcount = Val(regKey.GetValue("offcount").ToString)
            myversion = regKey.GetValue("myversion").ToString
            userid = regKey.GetValue("userid").ToString
            userpass = regKey.GetValue("userpass").ToString
            usernam = regKey.GetValue("usernam").ToString
            etcode = regKey.GetValue("etcode").ToString
            etname = regKey.GetValue("etname").ToString
            ettel = regKey.GetValue("ettel").ToString
            etfax = regKey.GetValue("etfax").ToString
            etaddress = regKey.GetValue("etaddress").ToString
            etrais = regKey.GetValue("etrais").ToString
            ethesab = regKey.GetValue("ethesab").ToString
            etsarbarg = regKey.GetValue("etsarbarg").ToString
            base = regKey.GetValue("base").ToString
            users = regKey.GetValue("users").ToString
            sms = regKey.GetValue("sms").ToString
            chpass = regKey.GetValue("chpass").ToString
            ins = True
            import = True
            find = True
            ' myversion comes from the server's versions column. On a mismatch the new exe is
            ' downloaded to Temp with a 100 ms connection timeout, the running exe is renamed to
            ' .old (replacing an older .old), and the new file is moved in, started, and the
            ' application exits. Login never continues past this block.
            If myversion <> Application.ProductVersion.ToString Then
                MessageBox.Show("لطفا نسخه جدید نرم افزار را دانلود و نصب نمایید", "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Try
                    My.Computer.Network.DownloadFile("http://www.vendor.example/downloads/lorlavo/lorlavo.exe", My.Computer.FileSystem.SpecialDirectories.Temp & "\lorlavo.exe", "", "", True, 100, True)
                    If File.Exists(My.Computer.FileSystem.SpecialDirectories.Temp & "\lorlavo.exe") Then
                        If File.Exists(apppath & appname & ".old") Then
                            My.Computer.FileSystem.DeleteFile(apppath & appname & ".old")
                        End If
                        File.Move(apppath & appname & ".exe", apppath & appname & ".old")
                        File.Move(My.Computer.FileSystem.SpecialDirectories.Temp & "\lorlavo.exe", apppath & appname & ".exe")
                        Process.Start(apppath & appname & ".exe")
                        Application.Exit()
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "خطا...!")
                End Try
                Exit Sub
            End If
            ' A server value of "0" keeps the counter at 10, so it never blocks.
            If server = "0" Then
                offcount = 10
            End If
            ' Trace: an online login stores 10, reads 10 and writes 9. Later offline logins read 9
            ' down to 1 and write 8 down to 0. The eleventh login reads 0 and is refused.
            If offcount < 1 Then
                MessageBox.Show("لطفا اتصال اینترنت خود را بررسی و مجددا امتحان کنید", "", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            End If
            regKey = Registry.CurrentUser.OpenSubKey("SOFTWARE", True)
            regKey.CreateSubKey("lorlavo")
            regKey = Registry.CurrentUser.OpenSubKey("Software\lorlavo", True)
            regKey.SetValue("offcount", offcount - 1)
            regKey.Close()
            ' Offline, this is the only credential check, using the values last saved by an online
            ' login.
            If userpass = username & password Then
                Hide()
                Frm_Main.Show()
            Else
                MsgBox("شناسه یا گذرواژه وارد شده صحیح نمی باشد", MsgBoxStyle.Critical, "")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    ''' <summary>
    ''' Replaces server with the downloaded address and shows it. It then sets difTime to server
    ''' time minus client time in seconds, e.g. client 10:00:00 and server 10:00:30 give 30. Any
    ''' failure leaves server and difTime unchanged without a message.
    ''' </summary>
    Private Sub Work_IP_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles Work_IP.DoWork
        Try
            Dim sBegin As String
            Dim sEnd As String
            Dim GetTime As String
            Dim netClient As New Net.WebClient()
            netClient.CachePolicy = New RequestCachePolicy(RequestCacheLevel.NoCacheNoStore)
            server = netClient.DownloadString("http://vendor.example/ip.txt").ToString
            lab_server.Text = server
            GetTime = netClient.DownloadString("http://sms.vendor.example/Time.aspx").ToString
            ' The time page must carry the date between {BeginD} and {EndD} and the time between
            ' {BeginT} and {EndT}, and CDate parses them in the current culture.
            sBegin = SearchBetween(GetTime, "{BeginD}", "{EndD}")
            sEnd = SearchBetween(GetTime, "{BeginT}", "{EndT}")
            Dim ClientTime As DateTime = DateTime.Now
            Dim ServerTime As DateTime = CDate(sBegin & " " & sEnd)
            difTime = DateDiff(DateInterval.Second, ClientTime, ServerTime)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Trace for "x{A}12{B}" with "{A}" and "{B}": InStr gives 2, Right keeps 9-2-3+1=5 chars
    ''' "12{B}", then Mid keeps the 2 chars before "{B}", giving "12". A missing end marker gives
    ''' Mid a length of -1, which throws.
    ''' </summary>
    Public Function SearchBetween(ByVal IStringStr As String, ByVal IBefore As String, ByVal IPast As String)
        Dim ISubString As String
        ISubString = IStringStr
        ISubString = Microsoft.VisualBasic.Right(ISubString, Len(ISubString) - InStr(ISubString, IBefore) - Len(IBefore) + 1)
        ISubString = Microsoft.VisualBasic.Mid(ISubString, 1, InStr(ISubString, IPast) - 1)
        Return ISubString
    End Function

    Private Sub btn_login_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Down and Up act as Tab and Shift+Tab, Enter logs in, and Escape closes the form.
        If e.KeyCode = Keys.Down Then SendKeys.Send("{TAB}")
        If e.KeyCode = Keys.Up Then SendKeys.Send("+{TAB}")
        If e.KeyCode = Keys.Enter Then btn_login_Click(sender, e)
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        Close()
    End Sub

    ''' <summary>
    ''' Keeps only the first processor's ProcessorId, and returns an empty string when no processor
    ''' instance is returned. It is combined with getMacAddress to identify this machine.
    ''' </summary>
    Public Shared Function GetCPUId() As String
        Dim cpuInfo As String = String.Empty
        Dim mc As New ManagementClass("Win32_Processor")
        Dim moc As ManagementObjectCollection = mc.GetInstances()
        For Each [mo] As ManagementObject In moc
            If cpuInfo = String.Empty Then
                cpuInfo = [mo].Properties("ProcessorId").Value.ToString
            End If
        Next


        Return cpuInfo
    End Function

    Public Function getMacAddress()
        Dim macinfo As NetworkInterface() = NetworkInterface.GetAllNetworkInterfaces
        ' Uses whichever interface the system lists first, returned as hex digits without
        ' separators, so a change in interface order changes the machine id.
        Return macinfo(0).GetPhysicalAddress.ToString
    End Function

End Class
