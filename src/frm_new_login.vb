Imports Microsoft.Win32
Imports System.Management
Imports System.Net.NetworkInformation
''' <summary>
''' Login window that checks the user's credentials and machine binding against a web service, then
''' saves the returned account data and permissions in shared variables and under
''' HKCU\Software\lorlavo. When the service gives no "ok" or "no" answer, the saved registry copy is
''' used instead, for a limited number of offline logins. On success it hides itself and shows
''' Frm_Main.
''' </summary>
Public Class frm_new_login
    Dim parts() As String = Split("", "<br>")

    ''' <summary>
    ''' Because of On Error Resume Next, any failing statement is skipped. On a first run with no
    ''' registry key, regKey is Nothing and every read and the Close fail silently, so the text
    ''' boxes, datapath and lefttoright keep their defaults. The connection string is still built,
    ''' with an empty datapath.
    ''' </summary>
    Private Sub frm_new_login_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' This is the default server address. Work_IP_DoWork can replace it with the address it
        ' downloads.
        server = "http://app.vendor.example"
        regKey = Registry.CurrentUser.OpenSubKey("Software\lorlavo", True)
        txt_user.Text = regKey.GetValue("username")
        txt_pass.Text = regKey.GetValue("password")


        datapath = regKey.GetValue("datapath").ToString
        ' The checkbox mirrors how btn_login_Click saves the password: it stores an empty string
        ' when the box is unchecked, so a non-empty value means it was checked.
        If regKey.GetValue("password") <> "" Then chk_pass.Checked = True
        lefttoright = regKey.GetValue("lefttoright").ToString
        regKey.Close()
        oleconstring = "Provider=Microsoft.jet.OLEDB.4.0;Jet OLEDB:Database Password=<db-password>;Data Source=" & datapath & "\data.mdb"
        If Not (txt_user.Text = "") Then txt_pass.TabIndex = 0
        ' Turning this off lets Work_IP_DoWork write lab_server.Text from its worker thread
        ' without an InvalidOperationException.
        Control.CheckForIllegalCrossThreadCalls = False

        ' The embedded eztw32 resource is written to a relative path, so it lands in the current
        ' working directory and overwrites any existing file there.
        Dim w As New IO.BinaryWriter(IO.File.Open("eztw32.dll", IO.FileMode.Create))
        w.Write(My.Resources.eztw32)
        w.Close()


    End Sub

    ''' <summary>
    ''' Down and Up become Tab and Shift+Tab to move between fields. Enter runs the login handler
    ''' directly, passing the key event arguments on as its EventArgs.
    ''' </summary>
    Private Sub frm_new_login_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Down Then
            SendKeys.Send("{TAB}")
        End If
        If e.KeyCode = Keys.Up Then
            SendKeys.Send("+{TAB}")
        End If
        If e.KeyCode = Keys.Enter Then

            btn_login_Click(sender, e)
        End If
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
  
    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Control flow depends on the global login value. "no" falls through to the
    ''' invalid-credentials message at the end. "ok" runs the online checks and caches the account
    ''' in the registry. Any other value, including one left over when the service call throws,
    ''' takes the offline branch, which reads that cache. Both successful branches meet at the
    ''' userpass comparison, which opens Frm_Main.
    ''' </summary>
    Private Sub btn_login_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_login.Click
        username = txt_user.Text
        password = txt_pass.Text
        btn_login.Enabled = False
        Me.Cursor = Cursors.AppStarting

        Try
            Dim WS As New lorlavo.LorlavoWebserverService
            Dim melmeza As lorlavo.melmeza
            ' The machine identifier is the processor ID followed by the first network adapter's
            ' MAC. The service returns it as cpuid, which is compared again once login is "ok".
            melmeza = WS.getUserInfo(username, password, GetCPUId() & getMacAddress())
            userid = melmeza.userid
            usernam = melmeza.userfirstname
            usernamkha = melmeza.userlastname
            etcode = melmeza.etcode
            etname = melmeza.etname
            etsarbarg = melmeza.etsarbarg
            etaddress = melmeza.etaddress
            etrais = melmeza.etrais
            ettel = melmeza.ettel
            etfax = melmeza.etfax
            ethesab = melmeza.ethesab
            ins = melmeza.ins
            find = melmeza.find
            base = melmeza.base
            chpass = melmeza.chpass
            import = melmeza.import
            sms = melmeza.sms
            users = melmeza.users
            myversion = melmeza.myversion
            cpuid = melmeza.cpuid
            expdate = melmeza.expdate
            msgurl = melmeza.msgurl
            webTime = melmeza.webTime
            login = melmeza.login
            status = "وضعیت : آنلاین"
        Catch ex As Exception
            MessageBox.Show("ارتباط نرم افزار با سرور مرکزی برقرار نشد", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
        btn_login.Enabled = True
        If login = "no" Then
        Else
            If login = "ok" Then
                userpass = username & password
                Dim systemTime As Date = Date.Now
                ' This holds the number of seconds from the local clock to the server time. For
                ' example, local 10:00:00 and webTime 10:00:30 give 30, positive when the server
                ' is ahead.
                difTime = DateDiff(DateInterval.Second, systemTime, webTime)
                If cpuid <> GetCPUId() & getMacAddress() Then
                    MessageBox.Show("مجوز استفاده از سامانه برروی این رایانه صادر نشده است", "", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                    Return

                End If
                ' A newer reported version ends the login attempt through the Return below,
                ' whether or not the update succeeds. A successful download replaces the
                ' executable, starts the new copy and exits.
                If myversion > Application.ProductVersion.ToString Then
                    MessageBox.Show("لطفا نسخه جدید نرم افزار را دانلود و نصب نمایید", "", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                    Try
                        ' The arguments are: show a progress UI, a 100 ms connection timeout, and
                        ' overwrite any existing temp file.
                        My.Computer.Network.DownloadFile("http://www.vendor.example/downloads/app/setup.exe", My.Computer.FileSystem.SpecialDirectories.Temp & "\lorlavo.exe", "", "", True, 100, True)
                        If IO.File.Exists(My.Computer.FileSystem.SpecialDirectories.Temp & "\lorlavo.exe") Then

                            ' File.Move throws if the destination exists, so an earlier .old copy
                            ' is deleted before the current executable is renamed to it.
                            If IO.File.Exists(apppath & appname & ".old") Then My.Computer.FileSystem.DeleteFile(apppath & appname & ".old")
                            IO.File.Move(apppath & appname & ".exe", apppath & appname & ".old")
                            IO.File.Move(My.Computer.FileSystem.SpecialDirectories.Temp & "\lorlavo.exe", apppath & appname & ".exe")

                            System.Diagnostics.Process.Start(apppath & appname & ".exe")
                            Application.Exit()
                        End If
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    Return
                End If
                ' A msgurl ending in "0" marks an expired account: a warning is shown, the page is
                ' opened, and the application exits. Any other non-empty msgurl only opens the
                ' page, and login continues.
                If msgurl <> "" Then
                    If Microsoft.VisualBasic.Right(msgurl, 1) = "0" Then
                        MessageBox.Show("مدت زمان بهره برداری از نرم افزار به پایان رسیده است" & vbCrLf & "لطفا نسبت به شارژ و تمدید حساب خود اقدام فرمایید", "", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                    End If
                    Try

                        Dim page As New Uri(msgurl)
                        ' Only http and https addresses are passed to the shell. Anything else is
                        ' silently skipped, and an unparsable address shows the exception message.
                        If page.Scheme = Uri.UriSchemeHttp Or page.Scheme = Uri.UriSchemeHttps Then System.Diagnostics.Process.Start(page.AbsoluteUri)

                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    If Microsoft.VisualBasic.Right(msgurl, 1) = "0" Then Application.Exit()
                End If

                Try
                    ' CreateSubKey opens the key if it already exists. Reopening it through
                    ' OpenSubKey gives a writable handle to Software\lorlavo.
                    regKey = Registry.CurrentUser.OpenSubKey("SOFTWARE", True)
                    regKey.CreateSubKey("lorlavo")
                    regKey = Registry.CurrentUser.OpenSubKey("Software\lorlavo", True)

                    regKey.SetValue("username", username)
                    ' Appending "" turns a Nothing value into an empty string before it is stored.
                    If chk_pass.Checked = True Then regKey.SetValue("password", password & "")
                    If chk_pass.Checked = False Then regKey.SetValue("password", "")
                    regKey.SetValue("datapath", datapath & "")
                    regKey.SetValue("userid", userid & "")
                    regKey.SetValue("usernam", usernam & "")
                    regKey.SetValue("usernamkha", usernamkha & "")
                    regKey.SetValue("etcode", etcode & "")
                    regKey.SetValue("etname", etname & "")
                    regKey.SetValue("etsarbarg", etsarbarg & "")
                    regKey.SetValue("etaddress", etaddress & "")
                    regKey.SetValue("etrais", etrais & "")
                    regKey.SetValue("ettel", ettel & "")
                    regKey.SetValue("etfax", etfax & "")
                    regKey.SetValue("ethesab", ethesab & "")
                    regKey.SetValue("ins", ins & "")
                    regKey.SetValue("find", find & "")
                    regKey.SetValue("base", base & "")
                    regKey.SetValue("chpass", chpass & "")
                    regKey.SetValue("import", import & "")
                    regKey.SetValue("sms", sms & "")
                    regKey.SetValue("users", users & "")
                    regKey.SetValue("myversion", myversion & "")
                    regKey.SetValue("expdate", expdate & "")
                    ' Each online "ok" login resets the offline allowance to 10. Each successful
                    ' login then decrements it at the userpass check, so 10 becomes 9 right away.
                    ' Nine offline logins bring it to 0, and the tenth is refused.
                    regKey.SetValue("offcount", "10")
                    regKey.SetValue("userpass", userpass & "")
                    regKey.Close()
                    offcount = 10
                Catch ex As Exception

                End Try
            Else
                ' If a value is missing, the exception skips the remaining reads, which keep
                ' whatever they held before.
                Try
                    regKey = Registry.CurrentUser.OpenSubKey("Software\lorlavo", True)
                    userid = regKey.GetValue("userid").ToString
                    usernam = regKey.GetValue("usernam").ToString
                    usernamkha = regKey.GetValue("usernamkha").ToString
                    etcode = regKey.GetValue("etcode").ToString
                    etname = regKey.GetValue("etname").ToString
                    etsarbarg = regKey.GetValue("etsarbarg").ToString
                    etaddress = regKey.GetValue("etaddress").ToString
                    etrais = regKey.GetValue("etrais").ToString
                    ettel = regKey.GetValue("ettel").ToString
                    etfax = regKey.GetValue("etfax").ToString
                    ethesab = regKey.GetValue("ethesab").ToString
                    ins = regKey.GetValue("ins").ToString
                    find = regKey.GetValue("find").ToString
                    base = regKey.GetValue("base").ToString
                    chpass = regKey.GetValue("chpass").ToString
                    import = regKey.GetValue("import").ToString
                    sms = regKey.GetValue("sms").ToString
                    users = regKey.GetValue("users").ToString

                    myversion = regKey.GetValue("myversion").ToString
                    expdate = regKey.GetValue("expdate").ToString
                    ' Val turns the stored text into a number. Text that doesn't start with a
                    ' number gives 0, which blocks offline login below.
                    offcount = Val(regKey.GetValue("offcount").ToString)
                    userpass = regKey.GetValue("userpass").ToString
                Catch ex As Exception

                End Try

                If offcount < 1 Then
                    MessageBox.Show("لطفا اتصال اینترنت خود را بررسی و مجددا امتحان کنید", "", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                    Return
                End If
            End If
            ' On the online path userpass was just set from these same fields, so this always
            ' matches. Offline, it compares against the username and password concatenation cached
            ' by the last online login.
            If userpass = username & password Then
                Try
                    offcount -= 1
                    regKey = Registry.CurrentUser.OpenSubKey("SOFTWARE", True)
                    regKey.CreateSubKey("lorlavo")
                    regKey = Registry.CurrentUser.OpenSubKey("Software\lorlavo", True)
                    regKey.SetValue("offcount", offcount)
                    regKey.Close()
                Catch ex As Exception

                End Try
                Me.Hide()
                Frm_Main.Show()
                Return
            End If
        End If

        MsgBox("شناسه یا گذرواژه وارد شده صحیح نمی باشد", MsgBoxStyle.Critical, "")
    End Sub

    ''' <summary>
    ''' WMI is queried for processor instances, and the ProcessorId of the first one is kept. With
    ''' no instances, an empty string is returned.
    ''' </summary>
    Shared Function GetCPUId() As String
        Dim cpuInfo As String = String.Empty
        Dim mc As New ManagementClass("Win32_Processor")

        Dim moc As Management.ManagementObjectCollection = mc.GetInstances()

        Dim mo As Management.ManagementObject
        For Each mo In moc
            If cpuInfo = String.Empty Then
                cpuInfo = mo.Properties("ProcessorId").Value.ToString()
            End If
        Next
        Return cpuInfo
    End Function
    ''' <summary>
    ''' The first adapter in GetAllNetworkInterfaces order is used. PhysicalAddress.ToString gives
    ''' its bytes as hex digits with no separators. With no adapters, indexing the empty array
    ''' throws.
    ''' </summary>
    Public Function getMacAddress()
        Dim macs() As NetworkInterface
        macs = NetworkInterface.GetAllNetworkInterfaces
        Return macs(0).GetPhysicalAddress.ToString
    End Function

    ''' <summary>
    ''' Caching is disabled so the current server address is always fetched fresh. The result
    ''' overwrites the global server value and is shown in lab_server, which depends on the
    ''' cross-thread check being off.
    ''' </summary>
    Private Sub Work_IP_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles Work_IP.DoWork

        Dim wReq As Net.WebClient = New Net.WebClient
        wReq.CachePolicy = New System.Net.Cache.RequestCachePolicy(System.Net.Cache.RequestCacheLevel.NoCacheNoStore)
        server = wReq.DownloadString("http://vendor.example/ip.txt").ToString
        lab_server.Text = server

    End Sub

End Class
