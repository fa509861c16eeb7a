Imports System.IO
Imports System.Net
Imports Mono.Data.Sqlite

''' <summary>
''' What the tests share: the repository's folders, a data folder made from the vendor stand-in's
''' empty database (tests/run starts the stand-in and sets http_proxy to it), the module globals
''' set the way a successful login sets them, and direct SQLite access to read what a job wrote.
''' </summary>
Public Module Env
    Public ReadOnly Bin As String = Path.GetDirectoryName(GetType(Env).Assembly.Location)
    Public ReadOnly Root As String = Path.GetDirectoryName(Bin)

    ''' <summary>A new data folder holding data.mdb as the download job fetches it.</summary>
    Public Function NewDataFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "lorlavo-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(folder)
        Using client As New WebClient()
            client.DownloadFile("http://www.vendor.example/downloads/app/data.empty", Path.Combine(folder, "data.mdb"))
        End Using
        Return folder
    End Function

    ''' <summary>Sets the globals as frm_new_login does after the service accepts a user.</summary>
    Public Function Login(Optional ByVal folder As String = Nothing) As String
        If folder Is Nothing Then folder = NewDataFolder()
        username = "tester" : password = "secret" : userid = "1"
        usernam = "کاربر" : usernamkha = "آزمون" : status = "وضعیت : آنلاین"
        etcode = "100" : etname = "اتحادیه آزمون" : etsarbarg = "اتحادیه صنف آزمون" : etrais = "رئیس آزمون"
        etaddress = "نشانی اتحادیه" : ettel = "0210000000" : etfax = "0210000001" : ethesab = "1111222233"
        expdate = "1410/01/01" : login = "ok"
        [base] = True : import = True : users = True : chpass = True : find = True : ins = True : edit = True : sms = True
        datapath = folder
        oleconstring = "Provider=Microsoft.jet.OLEDB.4.0;Jet OLEDB:Database Password=<db-password>;Data Source=" & datapath & "\data.mdb"
        Return folder
    End Function

    ''' <summary>Runs SQL on the data folder's database (for seeding and reading back).</summary>
    Public Function Sql(ByVal text As String, ParamArray values() As Object) As DataTable
        Using con As New SqliteConnection("Data Source=" & Path.Combine(datapath, "data.mdb"))
            con.Open()
            Using cmd As New SqliteCommand(text, con)
                For Each v In values
                    cmd.Parameters.Add(New SqliteParameter() With {.Value = v})
                Next
                Dim table As New DataTable()
                Using reader = cmd.ExecuteReader()
                    table.Load(reader)
                End Using
                Return table
            End Using
        End Using
    End Function

    ''' <summary>Inserts a member file with the given column values.</summary>
    Public Sub AddMember(ByVal id As Integer, ByVal ParamArray pairs() As Object)
        Dim cols As New List(Of String) From {"id"}
        Dim vals As New List(Of Object) From {id}
        For i = 0 To pairs.Length - 2 Step 2
            cols.Add(CStr(pairs(i))) : vals.Add(pairs(i + 1))
        Next
        Sql("INSERT INTO table1 (" & String.Join(",", cols) & ") VALUES (" & String.Join(",", cols.Select(Function(c) "?")) & ")", vals.ToArray())
    End Sub

    ''' <summary>A saved member file opened as the search opens it (id set, open(), Show); waits for the load.</summary>
    Public Function OpenFile(ByVal id As Integer) As frm_new
        Dim f As New frm_new With {.id = id}
        f.open()
        f.Show()
        Ui.WaitUntil(Function() Not f.BackgroundWorker1.IsBusy)
        Ui.Pump()
        Return f
    End Function

    ''' <summary>Today's Persian date as the program writes it, days added.</summary>
    Public Function Shamsi(Optional ByVal days As Integer = 0) As String
        Dim pc As New Globalization.PersianCalendar
        Dim d = Date.Now.AddDays(days)
        Return pc.GetYear(d).ToString("0000") & "/" & pc.GetMonth(d).ToString("00") & "/" & pc.GetDayOfMonth(d).ToString("00")
    End Function
End Module
