Imports System.IO
Imports System.Net

Public Class StartTests
    ' The program, started as a user starts it, opens its login window (frm_new_login, whose
    ' load writes eztw32.dll into the working folder) and keeps running.
    <Fact>
    Public Sub ProgramStartsAtTheLoginWindow()
        Dim work = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "start-" & Guid.NewGuid().ToString("N"))).FullName
        Dim info As New ProcessStartInfo("mono", """" & Path.Combine(Bin, "lorlavo.exe") & """") With {.WorkingDirectory = work, .UseShellExecute = False}
        Using p = Process.Start(info)
            Dim limit = Date.Now.AddSeconds(30)
            While Not File.Exists(Path.Combine(work, "eztw32.dll")) AndAlso Date.Now < limit
                Threading.Thread.Sleep(100)
            End While
            Threading.Thread.Sleep(500)
            Dim running = Not p.HasExited
            If running Then p.Kill()
            Assert.True(File.Exists(Path.Combine(work, "eztw32.dll")))
            Assert.True(running)
        End Using
    End Sub

    ' The licence stand-in refuses every login.
    <Fact>
    Public Sub LoginIsRefusedByTheLicenceService()
        Ui.Run(Sub()
                   Ui.Messages.Clear()
                   Dim f As New frm_new_login()
                   f.Show()
                   f.txt_user.Text = "someone"
                   f.txt_pass.Text = "anything"
                   f.btn_login.PerformClick()
                   Assert.Equal({"شناسه یا گذرواژه وارد شده صحیح نمی باشد"}, Ui.Messages.ToArray())
                   Assert.False(Global.lorlavo.My.MyProject.Forms.Frm_Main.Visible)
                   f.Dispose()
               End Sub)
    End Sub

    ' With the service out of reach, the connection error shows and, with no earlier login
    ' kept on this machine, the user is not let in.
    <Fact>
    Public Sub LoginWithServerDownShowsTheConnectionError()
        Dim proxy = WebRequest.DefaultWebProxy
        Try
            WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:9")
            Ui.Run(Sub()
                       Ui.Messages.Clear()
                       Dim f As New frm_new_login()
                       f.Show()
                       f.txt_user.Text = "someone"
                       f.txt_pass.Text = "anything"
                       f.btn_login.PerformClick()
                       Assert.Equal("ارتباط نرم افزار با سرور مرکزی برقرار نشد", Ui.Messages(0))
                       Assert.Equal("لطفا اتصال اینترنت خود را بررسی و مجددا امتحان کنید", Ui.Messages(1))
                       Assert.True(f.Visible)
                       f.Dispose()
                   End Sub)
        Finally
            WebRequest.DefaultWebProxy = proxy
        End Try
    End Sub

    ' Behind the login, the main window opens with the user's name and lists the members whose
    ' note holds a date from two days ago to three days ahead, here from the 30th of a 30-day
    ' month (the server's clock, difTime) into the next month.
    <Fact>
    Public Sub MainWindowListsTodaysReminders()
        Login()
        Dim pc As New Globalization.PersianCalendar, year = pc.GetYear(Date.Now)
        AddMember(1001, "nam", "علی", "namkha", "رضایی", "tozih", "پیگیری " & year & "/08/03")
        AddMember(1002, "nam", "حسن", "namkha", "کریمی", "tozih", "پیگیری " & year & "/08/10")
        difTime = CInt(DateDiff(DateInterval.Second, Date.Now, pc.ToDateTime(year, 7, 30, 12, 0, 0, 0)))
        Try
            Ui.Run(Sub()
                       Dim f = Global.lorlavo.My.MyProject.Forms.Frm_Main
                       f.Show()
                       Ui.Pump()
                       Assert.Contains("علی رضایی(1001)", f.Label1.Text)
                       Assert.DoesNotContain("1002", f.Label1.Text)
                       Assert.StartsWith("کاربر آزمون", f.lab_user.Text)
                       f.Hide()
                   End Sub)
        Finally
            difTime = 0
        End Try
    End Sub
End Class
