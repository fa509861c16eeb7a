Imports System.Data
Imports System.Data.OleDb
Imports System.IO
Imports System
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
''' <summary>
''' Lets the user pick the folder that holds data.mdb and keeps that choice, plus a left-to-right
''' flag, in the current user's registry between runs. Setting the path text rebuilds the shared
''' datapath and Jet connection string, which every database action here then uses. The buttons
''' download Word templates, an empty database and helper DLLs; add missing columns to an existing
''' database and fill the new semat column; and, on a background worker, rewrite text columns of
''' table1 with Persian letters. The form-level DataTable is shared by the schema upgrade and the
''' worker, and each clears it before filling it.
''' </summary>
Public Class frm_base
  ''' <summary>
  ''' Reused by Button3 (first for sharik, then for mobasher) and by the background worker. Each one
  ''' clears it before filling, so rows from an earlier run never carry over.
  ''' </summary>
  Private dtable As New DataTable
  ''' <summary>
  ''' Holds the SELECT text that the background worker runs against table1.
  ''' </summary>
  Private cmdstr As String
  ''' <summary>
  ''' Declares the ANSI gdi32 font-registration call, which takes the path of a font file.
  ''' </summary>
  Private Declare Function AddFontResource Lib "gdi32" Alias "AddFontResourceA" _
   (ByVal lpFileName As String) As Long
  ''' <summary>
  ''' Saves the data path and the left-to-right choice under HKCU\Software\lorlavo. Every exception
  ''' is swallowed, so a registry failure silently leaves the previous values in place.
  ''' </summary>
  Private Sub frm_base_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    Try
      ' The subkey is created first and then opened on its own path. OpenSubKey returns Nothing
      ' for a missing key, so opening it before it exists would make SetValue throw.
      regKey = Registry.CurrentUser.OpenSubKey("SOFTWARE", True)
      regKey.CreateSubKey("lorlavo")
      regKey = Registry.CurrentUser.OpenSubKey("Software\lorlavo", True)
      regKey.SetValue("datapath", txt_datapath.Text)
      ' The flag is stored as the strings "True" and "False" because Load compares against the
      ' exact text "True".
      If chk_lefttoright.Checked Then
        regKey.SetValue("lefttoright", "True")
      Else
        regKey.SetValue("lefttoright", "False")
      End If
      regKey.Close()
    Catch ex As Exception

    End Try
  End Sub
  ''' <summary>
  ''' Restores the saved settings at startup. On the first run the key does not exist, and On Error
  ''' Resume Next lets the form open with its default control values.
  ''' </summary>
  Private Sub frm_base_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    On Error Resume Next
    regKey = Registry.CurrentUser.OpenSubKey("Software\lorlavo", True)
    ' Any stored value other than "True", including a missing one, unchecks the box. Setting
    ' Checked raises CheckedChanged only when the value actually changes.
    If regKey.GetValue("lefttoright") = "True" Then
      chk_lefttoright.Checked = True
    Else
      chk_lefttoright.Checked = False
    End If
    ' Assigning Text raises TextChanged, which sets datapath and oleconstring, so loading the
    ' saved path also prepares the connection string.
    txt_datapath.Text = regKey.GetValue("datapath")
    regKey.Close()
  End Sub

  ''' <summary>
  ''' Keeps datapath and oleconstring in step with the text box, whether the user types the path or
  ''' picks it with the browse button. For example, the path C:\db gives a Data Source of
  ''' C:\db\data.mdb.
  ''' </summary>
  Private Sub txt_datapath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_datapath.TextChanged
    Try
      datapath = txt_datapath.Text
      oleconstring = "Provider=Microsoft.jet.OLEDB.4.0;Jet OLEDB:Database Password=DB_PASSWORD;Data Source=" & datapath & "\data.mdb"
    Catch ex As Exception

    End Try
  End Sub
  ''' <summary>
  ''' Downloads the document templates into datapath\templates, overwriting existing copies, and
  ''' uses a 100-millisecond connection timeout. It fetches the empty database and the interop and
  ''' report DLLs only when they are missing. All downloads share one Try block, so the first
  ''' failure skips the rest and shows its message.
  ''' </summary>
  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    ' datapath is set only through TextChanged, so this blocks downloads until a folder has been
    ' entered.
    If datapath = "" Then
      MsgBox("لطفا ابتدا آدرس پایگاه داده را وارد نمایید", MsgBoxStyle.Critical, "")
      Exit Sub
    End If
    Try
      ' CreateDirectory does nothing if the folder already exists, so running this again is
      ' harmless.
      Directory.CreateDirectory(datapath & "\templates")
      My.Computer.Network.DownloadFile("http://www.vendor.example/downloads/app/templates/a4.doc", datapath & "\templates\a4.doc", "", "", False, 100, True)
      My.Computer.Network.DownloadFile("http://www.vendor.example/downloads/app/templates/a5.doc", datapath & "\templates\a5.doc", "", "", False, 100, True)
      My.Computer.Network.DownloadFile("http://www.vendor.example/downloads/app/templates/a51.doc", datapath & "\templates\a51.doc", "", "", False, 100, True)
      My.Computer.Network.DownloadFile("http://www.vendor.example/downloads/app/templates/tagaza.doc", datapath & "\templates\tagaza.doc", "", "", False, 100, True)
      My.Computer.Network.DownloadFile("http://www.vendor.example/downloads/app/templates/moarefi.doc", datapath & "\templates\moarefi.doc", "", "", False, 100, True)
      My.Computer.Network.DownloadFile("http://www.vendor.example/downloads/app/templates/tahod.doc", datapath & "\templates\tahod.doc", "", "", False, 100, True)
      My.Computer.Network.DownloadFile("http://www.vendor.example/downloads/app/templates/sabege.doc", datapath & "\templates\sabege.doc", "", "", False, 100, True)
      My.Computer.Network.DownloadFile("http://www.vendor.example/downloads/app/templates/ejare.doc", datapath & "\templates\ejare.doc", "", "", False, 100, True)
      My.Computer.Network.DownloadFile("http://www.vendor.example/downloads/app/templates/fish.doc", datapath & "\templates\fish.doc", "", "", False, 100, True)
      My.Computer.Network.DownloadFile("http://www.vendor.example/downloads/app/templates/form1.doc", datapath & "\templates\form1.doc", "", "", False, 100, True)
      My.Computer.Network.DownloadFile("http://www.vendor.example/downloads/app/templates/form2.doc", datapath & "\templates\form2.doc", "", "", False, 100, True)
      My.Computer.Network.DownloadFile("http://www.vendor.example/downloads/app/templates/form3.doc", datapath & "\templates\form3.doc", "", "", False, 100, True)
      My.Computer.Network.DownloadFile("http://www.vendor.example/downloads/app/templates/form4.doc", datapath & "\templates\form4.doc", "", "", False, 100, True)
      My.Computer.Network.DownloadFile("http://www.vendor.example/downloads/app/templates/form5.doc", datapath & "\templates\form5.doc", "", "", False, 100, True)
      My.Computer.Network.DownloadFile("http://www.vendor.example/downloads/app/templates/form6.doc", datapath & "\templates\form6.doc", "", "", False, 100, True)
      My.Computer.Network.DownloadFile("http://www.vendor.example/downloads/app/templates/driverpar.doc", datapath & "\templates\driverpar.doc", "", "", False, 100, True)
      ' The existing database is checked first, and the download passes overwrite False, so a
      ' database holding data is never replaced by the empty one.
      If File.Exists(datapath & "\data.mdb") Then
      Else
        My.Computer.Network.DownloadFile("http://www.vendor.example/downloads/app/data.empty", datapath & "\data.mdb", "", "", False, 100, False)
      End If
      ' The DLLs go next to the executable rather than into the data folder.
      If File.Exists(Application.StartupPath & "\Microsoft.Office.Interop.Excel.dll") Then
      Else
        My.Computer.Network.DownloadFile("http://www.vendor.example/downloads/app/Microsoft.Office.Interop.Excel.dll", Application.StartupPath & "\Microsoft.Office.Interop.Excel.dll", "", "", False, 100, False)
      End If
      If File.Exists(Application.StartupPath & "\Microsoft.Office.Interop.Word.dll") Then
      Else
        My.Computer.Network.DownloadFile("http://www.vendor.example/downloads/app/Microsoft.Office.Interop.Word.dll", Application.StartupPath & "\Microsoft.Office.Interop.Word.dll", "", "", False, 100, False)
      End If
      If File.Exists(Application.StartupPath & "\Microsoft.ReportViewer.Common.dll") Then
      Else
        My.Computer.Network.DownloadFile("http://www.vendor.example/downloads/app/Microsoft.ReportViewer.Common.dll", Application.StartupPath & "\Microsoft.ReportViewer.Common.dll", "", "", False, 100, False)
      End If
      If File.Exists(Application.StartupPath & "\Microsoft.ReportViewer.ProcessingObjectModel.DLL") Then
      Else
        My.Computer.Network.DownloadFile("http://www.vendor.example/downloads/app/Microsoft.ReportViewer.ProcessingObjectModel.DLL", Application.StartupPath & "\Microsoft.ReportViewer.ProcessingObjectModel.DLL", "", "", False, 100, False)
      End If
      If File.Exists(Application.StartupPath & "\Microsoft.ReportViewer.WinForms.DLL") Then
      Else
        My.Computer.Network.DownloadFile("http://www.vendor.example/downloads/app/Microsoft.ReportViewer.WinForms.DLL", Application.StartupPath & "\Microsoft.ReportViewer.WinForms.DLL", "", "", False, 100, False)
      End If
      If File.Exists(Application.StartupPath & "\Microsoft.SqlServer.Types.dll") Then
      Else
        My.Computer.Network.DownloadFile("http://www.vendor.example/downloads/app/Microsoft.SqlServer.Types.dll", Application.StartupPath & "\Microsoft.SqlServer.Types.dll", "", "", False, 100, False)
      End If
    Catch ex As Exception
      MessageBox.Show(ex.Message, "خطا...!")
    End Try
  End Sub
  ''' <summary>
  ''' Upgrades the schema of an existing data.mdb. It adds columns to table1, raste, andikator,
  ''' sharik and mobasher, and logs every failed statement to txt_log instead of stopping. It then
  ''' sets semat on every row of sharik and mobasher.
  ''' </summary>
  Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
    If datapath = "" Then
      MsgBox("لطفا ابتدا آدرس پایگاه داده را وارد نمایید", MsgBoxStyle.Critical, "")
      Exit Sub
    End If
    If File.Exists(datapath & "\data.mdb") Then
    Else
      MsgBox("پایگاه داده یافت نشد", MsgBoxStyle.Critical, "")
      Exit Sub
    End If

    ' The command's initial text is replaced before each execution, so only the reused command
    ' object matters here.
    Dim oleconnection1 As New OleDbConnection(oleconstring)
    Dim dataadapter1 As OleDbDataAdapter
    Dim dataadapter2 As OleDbDataAdapter
    Dim olecommand1 As New OleDbCommand("ALTER TABLE table1 ADD COLUMN pos varchar(250)", oleconnection1)

    ' The array has indexes 0 to 104. Index 0 stays empty because the loop runs from 1 to 104.
    Dim sqlcom(104) As String
    sqlcom(1) = "id int"
    sqlcom(2) = "sex nvarchar(250)"
    sqlcom(3) = "nam nvarchar(250)"
    sqlcom(4) = "namkha nvarchar(250)"
    sqlcom(5) = "namped varchar(250)"
    sqlcom(6) = "codemeli varchar(250)"
    sqlcom(7) = "shenas varchar(250)"
    sqlcom(8) = "se1 varchar(250)"
    sqlcom(9) = "se2 varchar(250)"
    sqlcom(10) = "se3 varchar(250)"
    sqlcom(11) = "tavalod varchar(250)"
    sqlcom(12) = "sadere varchar(250)"
    sqlcom(13) = "raste varchar(250)"
    sqlcom(14) = "codeshogl varchar(250)"
    sqlcom(15) = "advahed varchar(250)"
    sqlcom(16) = "pevahed varchar(250)"
    sqlcom(17) = "sabti varchar(250)"
    sqlcom(18) = "namvahed varchar(250)"
    sqlcom(19) = "telvahed varchar(250)"
    sqlcom(20) = "mobil varchar(250)"
    sqlcom(21) = "codeposti varchar(250)"
    sqlcom(22) = "melk varchar(250)"
    sqlcom(23) = "metr int"
    sqlcom(24) = "bakhsh varchar(250)"
    sqlcom(25) = "shahrdari varchar(250)"
    sqlcom(26) = "admanzel varchar(250)"
    sqlcom(27) = "pemanzel varchar(250)"
    sqlcom(28) = "telmanzel varchar(250)"
    sqlcom(29) = "tahsil varchar(250)"
    sqlcom(30) = "tahol varchar(250)"
    sqlcom(31) = "ttahol varchar(250)"
    sqlcom(32) = "etrais varchar(250)"
    sqlcom(33) = "parvane varchar(250)"
    sqlcom(34) = "serial varchar(250)"
    sqlcom(35) = "pargabl varchar(250)"
    sqlcom(36) = "etebar varchar(250)"
    sqlcom(37) = "daraje varchar(250)"
    sqlcom(38) = "noepar varchar(250)"
    sqlcom(39) = "vazyat varchar(250)"
    sqlcom(40) = "barcode varchar(250)"
    sqlcom(41) = "egdam varchar(250)"
    sqlcom(42) = "sodor varchar(250)"
    sqlcom(43) = "engeza varchar(250)"
    sqlcom(44) = "gno varchar(250)"
    sqlcom(45) = "gserial varchar(250)"
    sqlcom(46) = "gsadere varchar(250)"
    sqlcom(47) = "gdate varchar(250)"
    sqlcom(48) = "khodro varchar(250)"
    sqlcom(49) = "pekhodro varchar(250)"
    sqlcom(50) = "motor varchar(250)"
    sqlcom(51) = "shasi varchar(250)"
    sqlcom(52) = "vin varchar(250)"
    sqlcom(53) = "sokht varchar(250)"
    sqlcom(54) = "shakhs varchar(250)"
    sqlcom(55) = "behdasht1 varchar(250)"
    sqlcom(56) = "bimeh varchar(250)"
    sqlcom(57) = "maskan varchar(250)"
    sqlcom(58) = "bedehkar int"
    sqlcom(59) = "tozih memo"
    sqlcom(60) = "anbar varchar(250)"
    sqlcom(61) = "sard varchar(250)"
    sqlcom(62) = "shagelmard varchar(250)"
    sqlcom(63) = "shagelzan varchar(250)"
    sqlcom(64) = "pos varchar(250)"
    sqlcom(65) = "sandog varchar(250)"
    sqlcom(66) = "tarazo varchar(250)"
    sqlcom(67) = "aks varchar(250)"
    sqlcom(68) = "photoejare varchar(250)"
    sqlcom(69) = "photokhedmat varchar(250)"
    sqlcom(70) = "photoshenas varchar(250)"
    sqlcom(71) = "photomelli varchar(250)"
    sqlcom(72) = "shahdar varchar(250)"
    sqlcom(73) = "daray varchar(250)"
    sqlcom(74) = "azmon varchar(250)"
    sqlcom(75) = "angosht varchar(250)"
    sqlcom(76) = "amaken varchar(250)"
    sqlcom(77) = "par varchar(250)"
    sqlcom(78) = "gabztel varchar(250)"
    sqlcom(79) = "ozvyat varchar(250)"
    ' The column name is a number, so it is bracketed to be read as an identifier rather than a
    ' literal.
    sqlcom(80) = "[20] varchar(250)"
    sqlcom(81) = "tambar varchar(250)"
    sqlcom(82) = "bazargani varchar(250)"
    sqlcom(83) = "maj varchar(250)"
    sqlcom(84) = "bazras varchar(250)"
    sqlcom(85) = "tahsil1 varchar(250)"
    sqlcom(86) = "behdasht varchar(250)"
    sqlcom(87) = "emza varchar(250)"
    sqlcom(88) = "tahvil varchar(250)"
    sqlcom(89) = "shenase varchar(250)"
    sqlcom(90) = "pe1 varchar(250)"
    sqlcom(91) = "pe2 varchar(250)"
    sqlcom(92) = "pe3 varchar(250)"
    sqlcom(93) = "pe4 varchar(250)"
    sqlcom(94) = "tatil varchar(250)"
    sqlcom(95) = "codebime varchar(250)"
    sqlcom(96) = "getebar varchar(250)"
    sqlcom(97) = "zarfiat varchar(250)"
    sqlcom(98) = "khedmat varchar(250)"
    sqlcom(99) = "nosokht varchar(250)"
    sqlcom(100) = "noepelak varchar(250)"
    sqlcom(101) = "model varchar(250)"
    sqlcom(102) = "tip varchar(250)"
    sqlcom(103) = "datebime varchar(250)"
    sqlcom(104) = "datefani varchar(250)"
    ' The log is cleared so it shows only the errors from this run.
    txt_log.Clear()

    Dim i As Integer
    oleconnection1.Open()

    ' Each column is added in its own Try. When a column already exists, only that statement fails
    ' and is logged, so the upgrade can be rerun safely.
    For i = 1 To 104
      Try
        olecommand1.CommandText = "ALTER TABLE table1 ADD COLUMN " & sqlcom(i)
        olecommand1.ExecuteNonQuery()
      Catch ex As Exception
        txt_log.Text &= ex.Message & vbNewLine
      End Try
    Next i

    Try
      ' semat marks which table a person row comes from: 1 for table1, 2 for sharik, 3 for
      ' mobasher. This matches the defaults and the updates below.
      olecommand1.CommandText = "ALTER TABLE table1 ADD COLUMN semat varchar(250) DEFAULT 1 NOT NULL"
      olecommand1.ExecuteNonQuery()
    Catch ex As Exception
      txt_log.Text &= ex.Message & vbNewLine
    End Try

    Try
      ' COUNTER is the Jet autonumber type, so raste gets a generated id.
      olecommand1.CommandText = "ALTER TABLE raste ADD COLUMN id COUNTER"
      olecommand1.ExecuteNonQuery()
    Catch ex As Exception
      txt_log.Text &= ex.Message & vbNewLine
    End Try
    Try
      olecommand1.CommandText = "ALTER TABLE raste ADD COLUMN noepar varchar(250)"
      olecommand1.ExecuteNonQuery()
    Catch ex As Exception
      txt_log.Text &= ex.Message & vbNewLine
    End Try
    Try
      ' ALTER COLUMN changes the type of the existing id column rather than adding a new one.
      olecommand1.CommandText = "ALTER TABLE andikator ALTER COLUMN id int"
      olecommand1.ExecuteNonQuery()
    Catch ex As Exception
      txt_log.Text &= ex.Message & vbNewLine
    End Try
    Try
      olecommand1.CommandText = "ALTER TABLE andikator ADD COLUMN username varchar(250)"
      olecommand1.ExecuteNonQuery()
    Catch ex As Exception
      txt_log.Text &= ex.Message & vbNewLine
    End Try
    Try
      olecommand1.CommandText = "ALTER TABLE andikator ADD COLUMN template varchar(250)"
      olecommand1.ExecuteNonQuery()
    Catch ex As Exception
      txt_log.Text &= ex.Message & vbNewLine
    End Try
    Try
      olecommand1.CommandText = "ALTER TABLE andikator ADD COLUMN picname varchar(250)"
      olecommand1.ExecuteNonQuery()
    Catch ex As Exception
      txt_log.Text &= ex.Message & vbNewLine
    End Try

    Try
      olecommand1.CommandText = "ALTER TABLE sharik ADD COLUMN semat varchar(250) DEFAULT 2 NOT NULL"
      olecommand1.ExecuteNonQuery()
    Catch ex As Exception
      txt_log.Text &= ex.Message & vbNewLine
    End Try
    Try
      olecommand1.CommandText = "ALTER TABLE sharik ADD COLUMN sex varchar(250)"
      olecommand1.ExecuteNonQuery()
    Catch ex As Exception
      txt_log.Text &= ex.Message & vbNewLine
    End Try
    Try
      olecommand1.CommandText = "ALTER TABLE sharik ADD COLUMN telmanzel varchar(250)"
      olecommand1.ExecuteNonQuery()
    Catch ex As Exception
      txt_log.Text &= ex.Message & vbNewLine
    End Try
    Try
      olecommand1.CommandText = "ALTER TABLE sharik ADD COLUMN mobil varchar(250)"
      olecommand1.ExecuteNonQuery()
    Catch ex As Exception
      txt_log.Text &= ex.Message & vbNewLine
    End Try
    Try
      olecommand1.CommandText = "ALTER TABLE sharik ADD COLUMN se1 varchar(250)"
      olecommand1.ExecuteNonQuery()
    Catch ex As Exception
      txt_log.Text &= ex.Message & vbNewLine
    End Try
    Try
      olecommand1.CommandText = "ALTER TABLE sharik ADD COLUMN se2 varchar(250)"
      olecommand1.ExecuteNonQuery()
    Catch ex As Exception
      txt_log.Text &= ex.Message & vbNewLine
    End Try
    Try
      olecommand1.CommandText = "ALTER TABLE sharik ADD COLUMN se3 varchar(250)"
      olecommand1.ExecuteNonQuery()
    Catch ex As Exception
      txt_log.Text &= ex.Message & vbNewLine
    End Try
    Try
      ' The autonumber id0 gives each sharik row a key, which the semat update loop below uses to
      ' find the row.
      olecommand1.CommandText = "ALTER TABLE sharik ADD COLUMN id0 COUNTER"
      olecommand1.ExecuteNonQuery()
    Catch ex As Exception
      txt_log.Text &= ex.Message & vbNewLine
    End Try

    Try
      olecommand1.CommandText = "ALTER TABLE mobasher ADD COLUMN semat varchar(250) DEFAULT 3 NOT NULL"
      olecommand1.ExecuteNonQuery()
    Catch ex As Exception
      txt_log.Text &= ex.Message & vbNewLine
    End Try
    Try
      olecommand1.CommandText = "ALTER TABLE mobasher ADD COLUMN sex varchar(250)"
      olecommand1.ExecuteNonQuery()
    Catch ex As Exception
      txt_log.Text &= ex.Message & vbNewLine
    End Try
    Try
      olecommand1.CommandText = "ALTER TABLE mobasher ADD COLUMN telmanzel varchar(250)"
      olecommand1.ExecuteNonQuery()
    Catch ex As Exception
      txt_log.Text &= ex.Message & vbNewLine
    End Try
    Try
      olecommand1.CommandText = "ALTER TABLE mobasher ADD COLUMN mobil varchar(250)"
      olecommand1.ExecuteNonQuery()
    Catch ex As Exception
      txt_log.Text &= ex.Message & vbNewLine
    End Try
    Try
      olecommand1.CommandText = "ALTER TABLE mobasher ADD COLUMN se1 varchar(250)"
      olecommand1.ExecuteNonQuery()
    Catch ex As Exception
      txt_log.Text &= ex.Message & vbNewLine
    End Try
    Try
      olecommand1.CommandText = "ALTER TABLE mobasher ADD COLUMN se2 varchar(250)"
      olecommand1.ExecuteNonQuery()
    Catch ex As Exception
      txt_log.Text &= ex.Message & vbNewLine
    End Try
    Try
      olecommand1.CommandText = "ALTER TABLE mobasher ADD COLUMN se3 varchar(250)"
      olecommand1.ExecuteNonQuery()
    Catch ex As Exception
      txt_log.Text &= ex.Message & vbNewLine
    End Try
    Try
      olecommand1.CommandText = "ALTER TABLE mobasher ADD COLUMN id0 COUNTER"
      olecommand1.ExecuteNonQuery()
    Catch ex As Exception
      txt_log.Text &= ex.Message & vbNewLine
    End Try
    ' The connection is closed before Fill. The adapter opens and closes a closed connection by
    ' itself.
    oleconnection1.Close()

    'sharik table
    dataadapter1 = New OleDbDataAdapter("SELECT * FROM sharik", oleconnection1)
    ' Reset also removes the columns left from any earlier fill, so the table takes sharik's
    ' schema instead of merging with the old one.
    dtable.Clear()
    dtable.Reset()
    dataadapter1.Fill(dtable)
    oleconnection1.Open()
    ' Each row is updated through its own id0. The value is passed as text, so for id0 5 the
    ' statement runs WHERE id0 LIKE '5', which matches just that row because the text has no
    ' wildcards.
    For i = 0 To dtable.Rows.Count - 1
      Try
        olecommand1.CommandText = "update sharik set semat='2' WHERE id0 like ?"
        ' The same command is reused, and OleDb binds ? markers by position, so old parameters
        ' must be removed before the new one is added.
        olecommand1.Parameters.Clear()
        olecommand1.Parameters.AddWithValue("id0", dtable.Rows(i)("id0").ToString)
        olecommand1.ExecuteNonQuery()
      Catch ex As Exception
        txt_log.Text &= ex.Message & vbNewLine
      End Try
    Next i
    oleconnection1.Close()
    'mobasher table
    dataadapter2 = New OleDbDataAdapter("SELECT * FROM mobasher", oleconnection1)
    ' The same Clear and Reset are repeated so the mobasher schema replaces the sharik one.
    dtable.Clear()
    dtable.Reset()
    dataadapter2.Fill(dtable)
    oleconnection1.Open()
    For i = 0 To dtable.Rows.Count - 1
      Try
        olecommand1.CommandText = "update mobasher set semat='3' WHERE id0 like ?"
        olecommand1.Parameters.Clear()
        olecommand1.Parameters.AddWithValue("id0", dtable.Rows(i)("id0").ToString)
        olecommand1.ExecuteNonQuery()
      Catch ex As Exception
        txt_log.Text &= ex.Message & vbNewLine
      End Try
    Next i
    oleconnection1.Close()
    ' The success message appears even when some statements failed, so txt_log is the place to see
    ' which ones did not apply.
    MsgBox("جدول با موفقیت به روز رسانی شد", MsgBoxStyle.Information, "")
  End Sub

  ''' <summary>
  ''' The IsBusy check stops a second click from starting an overlapping run that would share
  ''' dtable.
  ''' </summary>
  Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    If Not BackgroundWorker1.IsBusy Then BackgroundWorker1.RunWorkerAsync()
  End Sub

  ''' <summary>
  ''' Reads fifteen text columns of every table1 row and writes them back with Arabic yeh and kaf
  ''' replaced by the Persian forms. This makes stored text consistent for searching and display.
  ''' </summary>
  Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
    cmdstr = "SELECT id,nam,namkha,namped,raste,advahed,namvahed,melk,tahsil,noepar,vazyat,shakhs,maskan,bakhsh,etrais,bimeh FROM table1 ORDER BY id ASC"

    Dim oleconnection1 As New OleDbConnection(oleconstring)
    Dim olecommand1 As New OleDbCommand(cmdstr, oleconnection1)
    Dim dataadapter1 As New OleDbDataAdapter(olecommand1)
    Dim i As Integer
    ' Clear removes only the rows that are already in the table.
    dtable.Clear()
    dataadapter1.Fill(dtable)
    ' An empty table1 ends the work with no message and no progress change.
    If dtable.Rows.Count = 0 Then
      Exit Sub
    End If
    ' Value is set to the row index, so it reaches Count - 1 on the last row.
    ProgressBar1.Maximum = dtable.Rows.Count

    oleconnection1.Open()
    For i = 0 To dtable.Rows.Count - 1
      ProgressBar1.Value = i
      Label1.Text = dtable.Rows(i)("id")
      ' The parameters below are added in the same order as the ? markers, with id last to match
      ' the WHERE clause. Reordering them would write values into the wrong columns.
      olecommand1.CommandText = "UPDATE table1 SET nam=?,namkha=?,namped=?,raste=?,advahed=?,namvahed=?,melk=?,tahsil=?,noepar=?,vazyat=?,shakhs=?,maskan=?,bakhsh=?,etrais=?,bimeh=? WHERE id=?"
      olecommand1.Parameters.Clear()
      ' ToString turns a DBNull field into an empty string, so null values are written back as
      ' empty text.
      olecommand1.Parameters.AddWithValue("nam", dtable.Rows(i)("nam").ToString.Replace("ي", "ی").Replace("ك", "ک"))
      olecommand1.Parameters.AddWithValue("namkha", dtable.Rows(i)("namkha").ToString.Replace("ي", "ی").Replace("ك", "ک"))
      olecommand1.Parameters.AddWithValue("namped", dtable.Rows(i)("namped").ToString.Replace("ي", "ی").Replace("ك", "ک"))
      olecommand1.Parameters.AddWithValue("raste", dtable.Rows(i)("raste").ToString.Replace("ي", "ی").Replace("ك", "ک"))
      olecommand1.Parameters.AddWithValue("advahed", dtable.Rows(i)("advahed").ToString.Replace("ي", "ی").Replace("ك", "ک"))
      olecommand1.Parameters.AddWithValue("namvahed", dtable.Rows(i)("namvahed").ToString.Replace("ي", "ی").Replace("ك", "ک"))
      olecommand1.Parameters.AddWithValue("melk", dtable.Rows(i)("melk").ToString.Replace("ي", "ی").Replace("ك", "ک"))
      olecommand1.Parameters.AddWithValue("tahsil", dtable.Rows(i)("tahsil").ToString.Replace("ي", "ی").Replace("ك", "ک"))
      olecommand1.Parameters.AddWithValue("noepar", dtable.Rows(i)("noepar").ToString.Replace("ي", "ی").Replace("ك", "ک"))
      olecommand1.Parameters.AddWithValue("vazyat", dtable.Rows(i)("vazyat").ToString.Replace("ي", "ی").Replace("ك", "ک"))
      olecommand1.Parameters.AddWithValue("shakhs", dtable.Rows(i)("shakhs").ToString.Replace("ي", "ی").Replace("ك", "ک"))
      olecommand1.Parameters.AddWithValue("maskan", dtable.Rows(i)("maskan").ToString.Replace("ي", "ی").Replace("ك", "ک"))
      olecommand1.Parameters.AddWithValue("bakhsh", dtable.Rows(i)("bakhsh").ToString.Replace("ي", "ی").Replace("ك", "ک"))
      olecommand1.Parameters.AddWithValue("etrais", dtable.Rows(i)("etrais").ToString.Replace("ي", "ی").Replace("ك", "ک"))
      olecommand1.Parameters.AddWithValue("bimeh", dtable.Rows(i)("bimeh").ToString.Replace("ي", "ی").Replace("ك", "ک"))
      ' The key is passed unchanged so the WHERE clause matches the row that was read.
      olecommand1.Parameters.AddWithValue("id", dtable.Rows(i)("id"))
      olecommand1.ExecuteNonQuery()
    Next i
    ' This is reached only when every update succeeded, because an exception in the loop ends
    ' DoWork before this line.
    MsgBox("جدول با موفقیت به روز رسانی شد", MsgBoxStyle.Information, "")
    oleconnection1.Close()
  End Sub

  ''' <summary>
  ''' Assigning the chosen folder to the text box raises TextChanged, which updates datapath and the
  ''' connection string.
  ''' </summary>
  Private Sub btn_open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_open.Click
    Try
      If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
        txt_datapath.Text = FolderBrowserDialog1.SelectedPath
      End If
    Catch ex As Exception
      MessageBox.Show(ex.Message, "خطا...!")
    End Try
  End Sub

  Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
    Try

    Catch ex As Exception
      MessageBox.Show(ex.Message, "خطا...!")
    End Try
    Try

    Catch ex As Exception
      MessageBox.Show(ex.Message, "خطا...!")
    End Try
  End Sub

  ''' <summary>
  ''' Writes three embedded font resources into a FONTS folder on the desktop and opens that folder
  ''' in Explorer for the user to install from.
  ''' </summary>
  Private Sub btn_installfonts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_installfonts.Click
    On Error Resume Next
    MsgBox("را بر روی سیستم نصب نمایید B Mitrab و B Mitra و B Titr لطفا فونت های", MsgBoxStyle.Exclamation, "")
    ' MkDir raises an error when the folder already exists. On Error Resume Next lets the writes
    ' continue anyway.
    MkDir(My.Computer.FileSystem.SpecialDirectories.Desktop & "\FONTS")
    My.Computer.FileSystem.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.Desktop & "\FONTS\BTITRBD.TTF", My.Resources.BTITRBD, True)
    My.Computer.FileSystem.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.Desktop & "\FONTS\BMITRA.TTF", My.Resources.BMITRA, True)
    My.Computer.FileSystem.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.Desktop & "\FONTS\BMITRABD.TTF", My.Resources.BMITRABD, True)

    Process.Start("explorer.exe", My.Computer.FileSystem.SpecialDirectories.Desktop & "\FONTS")
  End Sub

  ''' <summary>
  ''' Copies the checkbox state into the shared lefttoright flag. This also runs when Load changes
  ''' the restored value.
  ''' </summary>
  Private Sub chk_lefttoright_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_lefttoright.CheckedChanged
    Try

      If chk_lefttoright.Checked Then
        lefttoright = True
      Else
        lefttoright = False
      End If
    Catch ex As Exception

    End Try

  End Sub
End Class
