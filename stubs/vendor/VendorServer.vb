' Stand-in for the vendor's hosts, for running and testing lorlavo offline: one HTTP server on
' 127.0.0.1 that the program reaches through http_proxy. It answers the sign-in/licence SOAP
' service (which always refuses, see LicenceService.vb) and the download server (templates, the
' empty database and the program's six DLLs from bin/). Usage: mono vendor.exe [port (default 8731)] [project root].
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

''' <summary>
''' Main sets up all shared state before it listens: the root folder, the bytes of the empty
''' database (or the error that building it gave) and the DLLs found in bin/. After that, the
''' connection threads only read this state. Each accepted connection runs Serve on its own
''' background thread. Serve reads the header block, answers a 100-continue expectation, reads the
''' body, and then routes the request by its content: a POST whose body contains "Envelope" goes to
''' LicenceService.Answer, and anything else goes to Download with the unescaped path. Download and
''' LicenceService.Answer pass their status back through a ByRef argument, and Answer writes the
''' reply with a Content-Length and closes the connection.
''' </summary>
Public Module VendorServer
    Private Root As String
    Private EmptyDb As Byte()          ' Nothing when src/data.empty is missing
    Private EmptyDbError As String     ' set when the script exists but could not be run
    Private ReadOnly Dlls As New Dictionary(Of String, Byte())  ' name -> bytes, read from bin/ at the start

    Public Sub Main(args As String())
        Dim port As Integer = If(args.Length > 0, Integer.Parse(args(0)), 8731)
        Root = If(args.Length > 1, Path.GetFullPath(args(1)), FindRoot())
        BuildEmptyDb()
        ' The DLLs that frm_base fetches when they are missing from the program's folder, as the build wrote them.
        For Each name In {"Microsoft.Office.Interop.Excel.dll", "Microsoft.Office.Interop.Word.dll", "Microsoft.ReportViewer.Common.dll",
                          "Microsoft.ReportViewer.ProcessingObjectModel.DLL", "Microsoft.ReportViewer.WinForms.DLL", "Microsoft.SqlServer.Types.dll"}
            Dim f = Path.Combine(Root, "bin", name)
            If File.Exists(f) Then Dlls(name) = File.ReadAllBytes(f)
        Next
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("vendor stand-in listening on 127.0.0.1:" & port)
        Console.Out.Flush()
        Do
            Dim client = listener.AcceptTcpClient()
            Dim t As New Thread(Sub() Serve(client))
            t.IsBackground = True
            t.Start()
        Loop
    End Sub

    ' The project root is the first folder above vendor.exe holding src/data.empty or src/lorlavo.vbproj.
    Private Function FindRoot() As String
        Dim d = Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location)
        While d IsNot Nothing
            If File.Exists(Path.Combine(d, "src", "data.empty")) OrElse File.Exists(Path.Combine(d, "src", "lorlavo.vbproj")) Then Return d
            d = Path.GetDirectoryName(d)
        End While
        Console.Error.WriteLine("vendor: project root not found, using the current folder")
        Return Environment.CurrentDirectory
    End Function

    ' Runs the SQL script src/data.empty into a new SQLite file once, and keeps the file's bytes.
    Private Sub BuildEmptyDb()
        Dim script = Path.Combine(Root, "src", "data.empty")
        If Not File.Exists(script) Then Return
        Dim tmp = Path.Combine(Path.GetTempPath(), "vendor-data-" & Guid.NewGuid().ToString("N") & ".db")
        Try
            Using conn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & tmp & ";Version=3;")
                conn.Open()
                Using tx = conn.BeginTransaction(), cmd = conn.CreateCommand()
                    cmd.Transaction = tx
                    cmd.CommandText = File.ReadAllText(script)
                    cmd.ExecuteNonQuery()
                    tx.Commit()
                End Using
            End Using
            EmptyDb = File.ReadAllBytes(tmp)
        Catch ex As Exception
            EmptyDbError = "data.empty script failed: " & ex.Message
            Console.Error.WriteLine("vendor: " & EmptyDbError)
        Finally
            Try : File.Delete(tmp) : Catch : End Try
        End Try
    End Sub

    ' One request per connection: request line, headers, body by Content-Length (or chunked).
    Private Sub Serve(client As TcpClient)
        Try
            Using conn = client, s = conn.GetStream()
                s.ReadTimeout = 30000
                Dim head = ReadHead(s)
                If head Is Nothing Then Return
                Dim lines = head.Split(New String() {vbCrLf}, StringSplitOptions.None)
                Dim parts = lines(0).Split(" "c)
                If parts.Length < 2 Then Answer(s, 400, "text/plain", Encoding.ASCII.GetBytes("bad request"), False) : Return
                Dim method = parts(0).ToUpperInvariant()
                Dim headers As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                For Each l In lines.Skip(1)
                    Dim i = l.IndexOf(":"c)
                    If i > 0 Then headers(l.Substring(0, i).Trim()) = l.Substring(i + 1).Trim()
                Next
                If headers.ContainsKey("Expect") AndAlso headers("Expect").ToLowerInvariant().Contains("100-continue") Then
                    Dim c = Encoding.ASCII.GetBytes("HTTP/1.1 100 Continue" & vbCrLf & vbCrLf)
                    s.Write(c, 0, c.Length)
                End If
                Dim body = ReadBody(s, headers)
                Dim status As Integer, contentType As String = "text/plain; charset=utf-8", reply As Byte()
                Dim text = Encoding.UTF8.GetString(body)
                If method = "POST" AndAlso text.Contains("Envelope") Then
                    reply = LicenceService.Answer(text, status)
                    contentType = "text/xml; charset=utf-8"
                Else
                    reply = Download(method, RequestPath(parts(1)), status, contentType)
                End If
                Answer(s, status, contentType, reply, method = "HEAD")
            End Using
        Catch ex As Exception
            Console.Error.WriteLine("vendor: " & ex.Message)
        End Try
    End Sub

    ' The path part of an absolute (proxy-form) or relative request target, unescaped.
    Private Function RequestPath(target As String) As String
        Dim p = target
        If p.StartsWith("http://", StringComparison.OrdinalIgnoreCase) OrElse p.StartsWith("https://", StringComparison.OrdinalIgnoreCase) Then
            Dim i = p.IndexOf("/"c, p.IndexOf("//", StringComparison.Ordinal) + 2)
            p = If(i < 0, "/", p.Substring(i))
        End If
        Dim q = p.IndexOfAny({"?"c, "#"c})
        If q >= 0 Then p = p.Substring(0, q)
        Return Uri.UnescapeDataString(p)
    End Function

    Private Function Download(method As String, p As String, ByRef status As Integer, ByRef contentType As String) As Byte()
        status = 404
        Dim notFound = Encoding.ASCII.GetBytes("not found")
        If method <> "GET" AndAlso method <> "HEAD" Then Return notFound
        Const app = "/downloads/app/", tpl = "/downloads/app/templates/"
        If p.Equals("/downloads/app/data.empty", StringComparison.OrdinalIgnoreCase) Then
            If EmptyDbError IsNot Nothing Then status = 500 : Return Encoding.UTF8.GetBytes(EmptyDbError)
            If EmptyDb Is Nothing Then Return notFound
            status = 200 : contentType = "application/octet-stream"
            Return EmptyDb
        ElseIf p.StartsWith(tpl, StringComparison.OrdinalIgnoreCase) AndAlso p.Length > tpl.Length Then
            Dim dir = Path.GetFullPath(Path.Combine(Root, "src", "templates"))
            Dim f = Path.GetFullPath(Path.Combine(dir, p.Substring(tpl.Length)))
            If Not f.StartsWith(dir & Path.DirectorySeparatorChar) Then Return notFound
            If Not File.Exists(f) AndAlso Directory.Exists(Path.GetDirectoryName(f)) Then
                ' Names are matched without regard to case, as on the vendor's Windows host.
                f = If(Directory.GetFiles(Path.GetDirectoryName(f)).FirstOrDefault(
                    Function(x) String.Equals(Path.GetFileName(x), Path.GetFileName(f), StringComparison.OrdinalIgnoreCase)), f)
            End If
            If Not File.Exists(f) Then Return notFound
            status = 200 : contentType = "application/octet-stream"
            Return File.ReadAllBytes(f)
        ElseIf p.StartsWith(app, StringComparison.OrdinalIgnoreCase) AndAlso Dlls.ContainsKey(p.Substring(app.Length)) Then
            status = 200 : contentType = "application/octet-stream"
            Return Dlls(p.Substring(app.Length))
        End If
        Return notFound
    End Function

    Private Function ReadHead(s As Stream) As String
        Dim buf As New List(Of Byte)
        Do
            Dim b = s.ReadByte()
            If b < 0 Then Return Nothing
            buf.Add(CByte(b))
            Dim n = buf.Count
            If n >= 4 AndAlso buf(n - 4) = 13 AndAlso buf(n - 3) = 10 AndAlso buf(n - 2) = 13 AndAlso buf(n - 1) = 10 Then
                Return Encoding.UTF8.GetString(buf.ToArray(), 0, n - 4)
            End If
            If n > 65536 Then Return Nothing
        Loop
    End Function

    Private Function ReadBody(s As Stream, headers As Dictionary(Of String, String)) As Byte()
        Dim ms As New MemoryStream()
        If headers.ContainsKey("Transfer-Encoding") AndAlso headers("Transfer-Encoding").ToLowerInvariant().Contains("chunked") Then
            Do
                Dim size = Convert.ToInt32(ReadLine(s).Split(";"c)(0).Trim(), 16)
                If size = 0 Then
                    Do While ReadLine(s).Length > 0 : Loop
                    Exit Do
                End If
                ReadExactly(s, ms, size)
                ReadLine(s)
            Loop
        ElseIf headers.ContainsKey("Content-Length") Then
            ReadExactly(s, ms, Integer.Parse(headers("Content-Length")))
        End If
        Return ms.ToArray()
    End Function

    Private Function ReadLine(s As Stream) As String
        Dim sb As New StringBuilder()
        Do
            Dim b = s.ReadByte()
            If b < 0 OrElse b = 10 Then Return sb.ToString().TrimEnd(ChrW(13))
            sb.Append(ChrW(b))
        Loop
    End Function

    Private Sub ReadExactly(s As Stream, into As MemoryStream, count As Integer)
        Dim buf(8191) As Byte
        While count > 0
            Dim n = s.Read(buf, 0, Math.Min(buf.Length, count))
            If n <= 0 Then Throw New EndOfStreamException("request body cut short")
            into.Write(buf, 0, n)
            count -= n
        End While
    End Sub

    Private Sub Answer(s As Stream, status As Integer, contentType As String, body As Byte(), headOnly As Boolean)
        Dim reason = If(status = 200, "OK", If(status = 404, "Not Found", If(status = 400, "Bad Request", "Internal Server Error")))
        Dim head = "HTTP/1.1 " & status & " " & reason & vbCrLf & "Content-Type: " & contentType & vbCrLf &
                   "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & "Proxy-Connection: close" & vbCrLf & vbCrLf
        Dim h = Encoding.ASCII.GetBytes(head)
        s.Write(h, 0, h.Length)
        If Not headOnly Then s.Write(body, 0, body.Length)
        s.Flush()
    End Sub
End Module
