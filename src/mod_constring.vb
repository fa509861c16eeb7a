''' <summary>
''' Module that holds the program's shared global state (connection and user strings, permission
''' flags, input character sets, a registry key) and helpers for Persian calendar dates, clock
''' strings, a ten-digit check-digit test and right-to-left display conversion. The difTime offset
''' in seconds shifts Now in shamsidate and timenow but not in updates. The lefttoright flag decides
''' whether PersianNumber and PersianDate change their input or return it as it is.
''' </summary>
Module mod_constring
    Public connect As Boolean
    Public username, password, userpass, server, sqlconstring, oleconstring, userid, usernam, usernamkha As String
    Public smssender As New ir.valdara.ws.SMSWebServerService
    Public smsetebar As Integer = 0
    Public myversion As String
    Public datapath As String
    Public offcount As String
    Public expdate As String
    Public cpuid As String
    Public appname As String = System.IO.Path.GetFileNameWithoutExtension(Reflection.Assembly.GetExecutingAssembly().Location)
    Public apppath As String = Application.StartupPath + "\"
    Public msgurl As String
    Public webTime As DateTime
    Public login As String
    Public etcode As String
    Public etname As String
    Public ettel As String
    Public etfax As String
    Public etaddress As String
    Public etsarbarg As String
    Public ethesab As String
    Public etrais As String
    Public status As String = "وضعیت : آفلاین"
    Public [base], import, users, chpass, find, ins, edit, sms As Boolean
    Public keyfa As String = "آابپتثجچحخدذرزژسشصضطظعغفقکگلمنوهیئءكي" ' Just Farsi letters and ك&‌ي
    Public keyen As String = "abcdefghijklmnopqrstuvwxyz"
    Public keynum As String = "1234567890"
    Public keydate As String = "1234567890/"
    Public regKey As Microsoft.Win32.RegistryKey
    Public lefttoright As Boolean
    ''' <summary>
    ''' Seconds added to the local clock by shamsidate and timenow.
    ''' </summary>
    Public difTime As Integer
    Public Function shamsidate(Optional ByVal days As Integer = 0) As String
        ' The local clock is shifted by difTime seconds, and then by days. Month and day are
        ' zero-padded, so the result always has the form yyyy/MM/dd.
        Dim d As Date = Now.AddSeconds(difTime).AddDays(days)
        Dim y, m, day As String
        Dim pr As New System.Globalization.PersianCalendar
        y = pr.GetYear(d)
        m = pr.GetMonth(d)
        day = pr.GetDayOfMonth(d)
        If m < 10 Then m = "0" & m
        If day < 10 Then day = "0" & day
        Return y & "/" & m & "/" & day
    End Function
    ''' <summary>
    ''' The parts are zero-padded as strings and then turned back into numbers for TimeSerial, and
    ''' Format pads them again. For example, 9:05:07 gives "09:05:07".
    ''' </summary>
    Public Function timenow() As String
        Dim d As Date = Now.AddSeconds(difTime)
        Dim hours, minutes, seconds As String
        hours = d.Hour
        minutes = d.Minute
        seconds = d.Second
        If hours < 10 Then hours = 0 & hours
        If minutes < 10 Then minutes = 0 & minutes
        If seconds < 10 Then seconds = 0 & seconds
        Return Format(TimeSerial(hours, minutes, seconds), "HH:mm:ss")
    End Function
    ''' <summary>
    ''' Builds a 14-digit stamp in the form yyyyMMddHHmmss from the unshifted Now, with no
    ''' separators. For example, Persian 1402/3/9 at 14:05:07 gives "14020309140507".
    ''' </summary>
    Function updates() As String
        Dim y, m, d, h, mi, s As String
        Dim pr As New System.Globalization.PersianCalendar
        y = pr.GetYear(Now)
        m = pr.GetMonth(Now)
        d = pr.GetDayOfMonth(Now)
        If m < 10 Then m = "0" & m
        If d < 10 Then d = "0" & d
        h = Now.Hour
        mi = Now.Minute
        s = Now.Second
        If h < 10 Then h = 0 & h
        If mi < 10 Then mi = 0 & mi
        If s < 10 Then s = 0 & s
        updates = y & m & d & h & mi & s
    End Function
    ''' <summary>
    ''' A non-numeric part, fewer than three parts or an out-of-range month or day makes ToDateTime
    ''' throw. On Error then jumps to L0, so the function ends with its default False. For example,
    ''' "1402/13/01" returns False.
    ''' </summary>
    Public Function IsShamsi(ByVal shDate As String) As Boolean
        On Error GoTo L0
        Dim persianCal As New System.Globalization.PersianCalendar
        Dim sAll() As String = Split(shDate, "/")
        Return (IsDate(persianCal.ToDateTime(CInt(sAll(0)), CInt(sAll(1)), CInt(sAll(2)), 0, 0, 0, 0)))
L0:
    End Function
    ''' <summary>
    ''' The input must be exactly ten characters, and the Like pattern rejects any non-digit. The
    ''' first nine digits are weighted 10 down to 2 and summed, and the sum is taken mod 11. A
    ''' remainder below 2 must equal the last digit; otherwise the last digit must be 11 minus the
    ''' remainder. For example, 1234567891 sums to 210, and 210 mod 11 is 1, so it returns True.
    ''' </summary>
    Public Function codemelli(Melli_Code As String) As Boolean
        If Melli_Code.Length = 10 And Not Melli_Code Like "*[!0-9]*" Then
            Dim Beforecontrol As Integer = 0
            Dim LastCalc As Integer = 0
            For i As Byte = 0 To 8
                Beforecontrol += Convert.ToByte(Melli_Code(i).ToString) * (10 - i)
            Next
            LastCalc = Beforecontrol Mod 11
            If LastCalc < 2 Then
                If LastCalc.ToString = Melli_Code(9).ToString Then
                    Return True
                Else
                    Return False
                End If
            Else
                LastCalc = 11 - LastCalc
                If LastCalc.ToString = Melli_Code(9).ToString Then
                    Return True
                Else
                    Return False
                End If
            End If
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Only when lefttoright is False, each ASCII digit is replaced by its Extended Arabic-Indic
    ''' form.
    ''' </summary>
    Public Function PersianNumber(ByVal Input As String) As String
        If lefttoright = False Then
            Input = Input.Replace("0", "۰")
            Input = Input.Replace("1", "۱")
            Input = Input.Replace("2", "۲")
            Input = Input.Replace("3", "۳")
            Input = Input.Replace("4", "۴")
            Input = Input.Replace("5", "۵")
            Input = Input.Replace("6", "۶")
            Input = Input.Replace("7", "۷")
            Input = Input.Replace("8", "۸")
            Input = Input.Replace("9", "۹")
        End If
        Return Input
    End Function
    ''' <summary>
    ''' Only when lefttoright is False, the first three slash-separated parts are reversed, so
    ''' "1402/05/09" becomes "09/05/1402". With fewer than three parts the index fails, the
    ''' exception is swallowed and the input is returned unchanged.
    ''' </summary>
    Public Function PersianDate(ByVal Input As String) As String
        Try
            If lefttoright = False Then
                Dim str() As String = Input.Split("/")

                Input = str(2) & "/" & str(1) & "/" & str(0)
            End If
        Catch ex As Exception

        End Try
        Return Input
    End Function
    ''' <summary>
    ''' Each date is converted to a Gregorian midnight through implicit string-to-integer
    ''' conversion, and the result is Date2 minus Date1 in days, negative if Date2 is earlier. For
    ''' example, "1402/01/01" and "1402/01/31" give 30. Malformed input throws to the caller.
    ''' </summary>
    Public Function ShamsiDateDiff(Date1 As String, Date2 As String, Optional ByVal Seperator As String = "/") As Integer
        Dim D1() As String = Date1.Split(Seperator)
        Dim D2() As String = Date2.Split(Seperator)
        Dim persianCal As System.Globalization.PersianCalendar = New System.Globalization.PersianCalendar()
        Dim d1miladi As DateTime = persianCal.ToDateTime(D1(0), D1(1), D1(2), 0, 0, 0, 0)
        Dim d2miladi As DateTime = persianCal.ToDateTime(D2(0), _
        D2(1), D2(2), _
        0, 0, 0, 0)
        Return DateDiff(DateInterval.Day, d1miladi, d2miladi)
    End Function
End Module
