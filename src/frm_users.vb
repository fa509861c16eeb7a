' Provides a form of buttons that create and drop database tables, mostly on the SQL Server
' reached through the shared connection string sqlconstring, and two on a Jet database file picked
' by the user. Each handler is self-contained: it builds its own connection and command, opens,
' runs one statement, closes, and then reports success in a message box or shows the exception
' text. The SQL Server handlers read sqlconstring when clicked, and Button12 rewrites it from the
' shared server value, so that button affects every later click. Order matters only through the
' database itself: a create fails when the table already exists, a drop fails when it is absent,
' and Button5 needs base to exist.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Public Class frm_users


    ''' <summary>
    ''' Creates the SQL Server main table. The identity on id starts at 1000000001 and steps by 1,
    ''' so the first inserted row gets 1000000001 and the second 1000000002. There is no existence
    ''' check, so a second click raises an error that lands in the Catch.
    ''' </summary>
    Private Sub btn_instable_Click(sender As System.Object, e As System.EventArgs) Handles btn_instable.Click
        Try
            Dim mycon As New SqlConnection(sqlconstring)
            ' Text columns here are nvarchar, ghesab and tozih are nvarchar(MAX), and pic is an
            ' image column. The Jet versions of main below use varchar and memo instead, and
            ' declare some columns with other types.
            Dim myCmd As New SqlCommand("Create Table main(id int primary key IDENTITY(1000000001,1) NOT NULL,id2 int,id3 int,uid int,etcode int,semat int,sex int,nam nvarchar(250),namkha nvarchar(250),namped nvarchar(250),codemeli varchar(250),shenas varchar(250),se1 varchar(250),se2 varchar(250),se3 varchar(250),tavalod varchar(250),sadere nvarchar(250),raste nvarchar(250),codeshogl varchar(250),advahed nvarchar(250),pevahed varchar(250),sabti varchar(250),namvahed nvarchar(250),telvahed varchar(250),mobil varchar(250),codeposti varchar(250),melk nvarchar(250),metr int,bakhsh nvarchar(250),shahrdari varchar(250),admanzel nvarchar(250),pemanzel varchar(250),telmanzel varchar(250),tahsil nvarchar(250),tahol nvarchar(250),ttahol varchar(250),etrais nvarchar(250),parvane varchar(250),serial varchar(250),pargabl varchar(250),etebar varchar(250),daraje nvarchar(250),noepar nvarchar(250),vazyat nvarchar(250),shenase varchar(250),egdam varchar(250),sodor varchar(250),engeza varchar(250),ebtal varchar(250),gno nvarchar(250),gserial varchar(250),gsadere nvarchar(250),gdate varchar(250),khodro nvarchar(250),pekhodro varchar(250),motor varchar(250),shasi varchar(250),vin varchar(250),cartesokht varchar(250),shakhs nvarchar(250),behdasht1 nvarchar(250),noebimeh nvarchar(250),maskan nvarchar(250),bedehkar int,ghesab nvarchar(MAX),tozih nvarchar(MAX),anbar int,sard int,shagelmard int,shagelzan int,shagelin int,sharik int,mobasher int,pos bit,sandog bit,tarazo bit,aks bit,photoejare bit,photokhedmat bit,photoshenas bit,photomelli bit,shahdar bit,daray bit,azmon bit,angosht bit,amaken bit,par bit,gabztel bit,ozvyat bit,bist bit,tambar bit,bazargani bit,maj bit,bazras bit,tahsil1 bit,behdasht bit,emza bit,tahvil bit,mark bit,updates varchar(250),pic image)", mycon)
            mycon.Open()
            myCmd.ExecuteNonQuery()
            mycon.Close()
            ' Reached only when ExecuteNonQuery returned without throwing, so the message means
            ' the server accepted the statement.
            MsgBox("جدول با موفقیت ایجاد شد", MsgBoxStyle.Information, "")
        Catch ex As Exception
            ' Every failure in the block ends here, including an unset or wrong connection string
            ' and a table that already exists; the user sees only the exception message.
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Drops main together with all its rows, with no confirmation prompt. If main does not exist,
    ''' the server error is shown by the Catch.
    ''' </summary>
    Private Sub btn_deltable_Click(sender As System.Object, e As System.EventArgs) Handles btn_deltable.Click
        Try
            Dim mycon As New SqlConnection(sqlconstring)
            Dim myCmd As New SqlCommand("Drop Table main", mycon)
            mycon.Open()
            myCmd.ExecuteNonQuery()
            mycon.Close()
            MsgBox("جدول با موفقیت حذف شد", MsgBoxStyle.Information, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Creates main inside a Jet database file chosen by the user. The dialog is preset to
    ''' data.mdb, and pressing Cancel skips everything without any message.
    ''' </summary>
    Private Sub btn_instable_access_Click(sender As System.Object, e As System.EventArgs) Handles btn_instable_access.Click
        Try
            OpenFileDialog1.FileName = "data.mdb"
            OpenFileDialog1.Filter = "Acces Files|*.mdb;*.mdbx"
            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The chosen path is joined directly into the connection string, which uses the
                ' Jet 4.0 OLE DB provider and a database password. The provider must be available
                ' to the running process for Open to succeed.
                Dim mycon As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & OpenFileDialog1.FileName & ";Persist Security Info=False;Jet OLEDB:Database Password=YOUR_DB_PASSWORD")
                ' This schema has no identity: id is a plain int, uid, etcode and sex are varchar
                ' rather than int, and there is no updates column. Because of this, rows cannot be
                ' carried between this table and the SQL Server main one-to-one without converting
                ' those columns.
                Dim myCmd As New OleDbCommand("Create Table main(id int,id2 int,id3 int,uid varchar(250),etcode varchar(250),semat int,sex varchar(250),nam varchar(250),namkha varchar(250),namped varchar(250),codemeli varchar(250),shenas varchar(250),se1 varchar(250),se2 varchar(250),se3 varchar(250),tavalod varchar(250),sadere varchar(250),raste varchar(250),codeshogl varchar(250),advahed varchar(250),pevahed varchar(250),sabti varchar(250),namvahed varchar(250),telvahed varchar(250),mobil varchar(250),codeposti varchar(250),melk varchar(250),metr int,bakhsh varchar(250),shahrdari varchar(250),admanzel varchar(250),pemanzel varchar(250),telmanzel varchar(250),tahsil varchar(250),tahol varchar(250),ttahol varchar(250),etrais varchar(250),parvane varchar(250),serial varchar(250),pargabl varchar(250),etebar varchar(250),daraje varchar(250),noepar varchar(250),vazyat varchar(250),shenase varchar(250),egdam varchar(250),sodor varchar(250),engeza varchar(250),ebtal varchar(250),gno varchar(250),gserial varchar(250),gsadere varchar(250),gdate varchar(250),khodro varchar(250),pekhodro varchar(250),motor varchar(250),shasi varchar(250),vin varchar(250),cartesokht varchar(250),shakhs varchar(250),behdasht1 varchar(250),noebimeh varchar(250),maskan varchar(250),bedehkar int,ghesab memo,tozih memo,anbar int,sard int,shagelmard int,shagelzan int,shagelin int,sharik int,mobasher int,pos bit,sandog bit,tarazo bit,aks bit,photoejare bit,photokhedmat bit,photoshenas bit,photomelli bit,shahdar bit,daray bit,azmon bit,angosht bit,amaken bit,par bit,gabztel bit,ozvyat bit,bist bit,tambar bit,bazargani bit,maj bit,bazras bit,tahsil1 bit,behdasht bit,emza bit,tahvil bit,mark bit,pic image)", mycon)
                mycon.Open()
                myCmd.ExecuteNonQuery()
                mycon.Close()
                MsgBox("جدول با موفقیت ایجاد شد", MsgBoxStyle.Information, "")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Removes main from a Jet file chosen in the same dialog setup as the create handler. Cancel
    ''' skips the drop silently.
    ''' </summary>
    Private Sub btn_deltable_access_Click(sender As System.Object, e As System.EventArgs) Handles btn_deltable_access.Click
        Try
            OpenFileDialog1.FileName = "data.mdb"
            OpenFileDialog1.Filter = "Acces Files|*.mdb;*.mdbx"
            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim mycon As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & OpenFileDialog1.FileName & ";Persist Security Info=False;Jet OLEDB:Database Password=YOUR_DB_PASSWORD")
                Dim myCmd As New OleDbCommand("Drop Table main", mycon)
                mycon.Open()
                myCmd.ExecuteNonQuery()
                mycon.Close()
                MsgBox("جدول با موفقیت حذف شد", MsgBoxStyle.Information, "")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Runs each time the combo box gains focus. It re-reads INFORMATION_SCHEMA.TABLES, which lists
    ''' the tables and views of the database named in sqlconstring. Binding a new DataTable replaces
    ''' whatever list was shown before. There is no Try here, so a connection failure propagates out
    ''' of the handler.
    ''' </summary>
    Private Sub ComboBox1_GotFocus(sender As System.Object, e As System.EventArgs) Handles ComboBox1.GotFocus
        Dim mycon As New SqlConnection(sqlconstring)
        Dim myCmd As New SqlCommand("select table_name from Information_Schema.Tables ", mycon)
        Dim da As New SqlDataAdapter(myCmd)
        Dim dt As New DataTable
        dt.Clear()
        ' Fill opens the closed connection itself and closes it again afterwards, so this handler
        ' has no explicit Open or Close.
        da.Fill(dt)
        ComboBox1.DataSource = dt
        ' DisplayMember picks the column whose text appears in the list. Without it, each entry
        ' would show the DataRowView type name instead of the table name.
        ComboBox1.DisplayMember = "table_name"
    End Sub

    ''' <summary>
    ''' Parses TextBox1 as tab-separated rows into list_ghesab. Each line becomes one ListViewItem,
    ''' its first column left blank and its tab fields filling the columns after it. For example,
    ''' the text a TAB b, then CRLF, then c gives two items: blank, a, b and blank, c.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim s As String
        s = TextBox1.Text
        ' Lines end in CRLF. An empty text box still yields one empty string, so one blank row is
        ' added.
        For Each i As String In Split(s, vbCrLf)
            ' Writes to the console, so the output is only visible when a console or debugger
            ' output is attached; it does not affect the list.
            Console.WriteLine(i)
            Dim strData As String
            strData = i
            Dim it As New ListViewItem
            ' Keeping Text empty leaves the item's first column blank, so the pasted fields start
            ' at the second column.
            it.Text = ""
            ' Splits on the tab character only. Consecutive tabs yield empty fields that are still
            ' added, which keeps later fields in their columns; a line with no tab becomes a
            ' single field.
            For Each con As String In strData.Split(vbTab)
                Console.WriteLine(con)
                it.SubItems.Add(con & "")
            Next
            ' Items are appended and never cleared, so clicking twice adds the same rows again.
            list_ghesab.Items.Add(it)
        Next
    End Sub
    ''' <summary>
    ''' Inserts one row into SQL Server main with nam set to 1 and reads back the new key. SELECT
    ''' SCOPE_IDENTITY() in the same batch returns the identity made in this scope, for example
    ''' 1000000001 on a freshly created main.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim query As String = ""
        query = "insert into main (nam) Values (@nam);SELECT SCOPE_IDENTITY() "
        Dim cnn As New SqlConnection(sqlconstring)
        Dim com As New SqlCommand(query, cnn)
        ' The value goes in as a parameter, so it is sent separately from the SQL text instead of
        ' being pasted into the query.
        com.Parameters.AddWithValue("@nam", "1")
        Dim id As String
        cnn.Open()
        ' ExecuteScalar returns the first column of the first row, which here is the result of
        ' SCOPE_IDENTITY(). It is held only in the local id.
        id = com.ExecuteScalar.ToString
        cnn.Close()
    End Sub
    ''' <summary>
    ''' Creates main in data.mdb beside the executable, with no file dialog and no Try. If the file
    ''' is missing or the table exists, the exception leaves the handler. This schema differs from
    ''' the dialog-based Jet one: uid and etcode are int, sex, nam and namkha are nvarchar, and
    ''' updates is present.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Dim myCmd As OleDbCommand
        Dim mycon As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\data.mdb;Persist Security Info=False;Jet OLEDB:Database Password=YOUR_DB_PASSWORD")
        myCmd = New OleDbCommand("Create Table main(id int,id2 int,id3 int,uid int,etcode int,semat int,sex nvarchar(250),nam nvarchar(250),namkha nvarchar(250),namped varchar(250),codemeli varchar(250),shenas varchar(250),se1 varchar(250),se2 varchar(250),se3 varchar(250),tavalod varchar(250),sadere varchar(250),raste varchar(250),codeshogl varchar(250),advahed varchar(250),pevahed varchar(250),sabti varchar(250),namvahed varchar(250),telvahed varchar(250),mobil varchar(250),codeposti varchar(250),melk varchar(250),metr int,bakhsh varchar(250),shahrdari varchar(250),admanzel varchar(250),pemanzel varchar(250),telmanzel varchar(250),tahsil varchar(250),tahol varchar(250),ttahol varchar(250),etrais varchar(250),parvane varchar(250),serial varchar(250),pargabl varchar(250),etebar varchar(250),daraje varchar(250),noepar varchar(250),vazyat varchar(250),shenase varchar(250),egdam varchar(250),sodor varchar(250),engeza varchar(250),ebtal varchar(250),gno varchar(250),gserial varchar(250),gsadere varchar(250),gdate varchar(250),khodro varchar(250),pekhodro varchar(250),motor varchar(250),shasi varchar(250),vin varchar(250),cartesokht varchar(250),shakhs varchar(250),behdasht1 varchar(250),noebimeh varchar(250),maskan varchar(250),bedehkar int,ghesab memo,tozih memo,anbar int,sard int,shagelmard int,shagelzan int,shagelin int,sharik int,mobasher int,pos bit,sandog bit,tarazo bit,aks bit,photoejare bit,photokhedmat bit,photoshenas bit,photomelli bit,shahdar bit,daray bit,azmon bit,angosht bit,amaken bit,par bit,gabztel bit,ozvyat bit,bist bit,tambar bit,bazargani bit,maj bit,bazras bit,tahsil1 bit,behdasht bit,emza bit,tahvil bit,mark bit,updates varchar(250),pic image)", mycon)
        mycon.Open()
        myCmd.ExecuteNonQuery()
        mycon.Close()
        MsgBox("جدول با موفقیت ایجاد شد", MsgBoxStyle.Information, "")
    End Sub

    ''' <summary>
    ''' Loads id and updates for each main row whose etcode equals the shared etcode value, then
    ''' filters that result in memory.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        Dim mycon As New SqlConnection(sqlconstring)
        Dim mycom As New SqlCommand("select id,updates from main WHERE etcode=@etcode", mycon)
        ' Concatenating with an empty string turns Nothing into an empty string, so the parameter
        ' always has a value. That text is compared with the int etcode column, so the server
        ' converts it, and a non-numeric value makes the query fail.
        mycom.Parameters.AddWithValue("@etcode", etcode & "")
        Dim myad As New SqlDataAdapter(mycom)
        Dim mydt As New DataTable
        mydt.Clear()
        myad.Fill(mydt)
        ' If no loaded row has id 1000000004, rows is empty and no box shows.
        Dim rows() As DataRow = mydt.Select("id='1000000004'")
        ' Only the first matching row is shown; with id as the primary key, at most one row can
        ' match.
        If rows.Length > 0 Then MsgBox(rows(0).Item("id"))
    End Sub

    ''' <summary>
    ''' Adds an int column etebar to base. The base created by Button16 already has etebar as
    ''' nvarchar, so on such a table this statement fails with a duplicate column name error shown
    ''' by the Catch.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        Try
            Dim mycon As New SqlConnection(sqlconstring)
            Dim mycom As New SqlCommand("ALTER TABLE base ADD etebar int", mycon)
            mycon.Open()
            mycom.ExecuteNonQuery()
            mycon.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    ''' <summary>
    ''' Creates sms with the same identity start of 1000000001 used by the other tables. The matn
    ''' and numbers columns are nvarchar(MAX), so their length is not capped at 250 like the others.
    ''' </summary>
    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        Try
            Dim mycon As New SqlConnection(sqlconstring)
            Dim myCmd As New SqlCommand("Create Table sms(id int primary key IDENTITY(1000000001,1) NOT NULL,etcode int,etname nvarchar(250),matn nvarchar(MAX),numbers nvarchar(MAX),rahgiri nvarchar(250),textpart int,numcount int,userid nvarchar(250),senddate nvarchar(250),sendtime nvarchar(250),vazyat int)", mycon)
            mycon.Open()
            myCmd.ExecuteNonQuery()
            mycon.Close()
            MsgBox("جدول با موفقیت ایجاد شد", MsgBoxStyle.Information, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Creates smsrpt. id1 is a plain int with no foreign key, so nothing in the database ties it
    ''' to the rows of another table.
    ''' </summary>
    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click
        Try
            Dim mycon As New SqlConnection(sqlconstring)
            Dim myCmd As New SqlCommand("Create Table smsrpt(id int primary key IDENTITY(1000000001,1) NOT NULL,id1 int,etcode int,matn nvarchar(MAX),numbers nvarchar(250),rahgiri nvarchar(250),senddate nvarchar(250),sendtime nvarchar(250),vazyat int)", mycon)
            mycon.Open()
            myCmd.ExecuteNonQuery()
            mycon.Close()
            MsgBox("جدول با موفقیت ایجاد شد", MsgBoxStyle.Information, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Drops sms and all its rows; a missing table raises an error shown by the Catch.
    ''' </summary>
    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click
        Try
            Dim mycon As New SqlConnection(sqlconstring)
            Dim myCmd As New SqlCommand("Drop Table sms", mycon)
            mycon.Open()
            myCmd.ExecuteNonQuery()
            mycon.Close()
            MsgBox("جدول با موفقیت حذف شد", MsgBoxStyle.Information, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Drops smsrpt; like the other drops, it removes its rows with no confirmation prompt.
    ''' </summary>
    Private Sub Button9_Click(sender As System.Object, e As System.EventArgs) Handles Button9.Click
        Try
            Dim mycon As New SqlConnection(sqlconstring)
            Dim myCmd As New SqlCommand("Drop Table smsrpt", mycon)
            mycon.Open()
            myCmd.ExecuteNonQuery()
            mycon.Close()
            MsgBox("جدول با موفقیت حذف شد", MsgBoxStyle.Information, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Creates Request. Every value column, Amount included, is nvarchar, so amounts and dates are
    ''' stored and compared as text.
    ''' </summary>
    Private Sub Button11_Click(sender As System.Object, e As System.EventArgs) Handles Button11.Click
        Try
            Dim mycon As New SqlConnection(sqlconstring)
            Dim myCmd As New SqlCommand("Create Table Request(id int primary key IDENTITY(1000000001,1) NOT NULL,etcode nvarchar(250),etname nvarchar(250),Authority nvarchar(250),RefID nvarchar(250),Amount nvarchar(250),Status nvarchar(250),Rdate nvarchar(250),Rtime nvarchar(250))", mycon)
            mycon.Open()
            myCmd.ExecuteNonQuery()
            mycon.Close()
            MsgBox("جدول با موفقیت ایجاد شد", MsgBoxStyle.Information, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Drops Request; fails with a shown error if Request does not exist.
    ''' </summary>
    Private Sub Button10_Click(sender As System.Object, e As System.EventArgs) Handles Button10.Click
        Try
            Dim mycon As New SqlConnection(sqlconstring)
            Dim myCmd As New SqlCommand("Drop Table Request", mycon)
            mycon.Open()
            myCmd.ExecuteNonQuery()
            mycon.Close()
            MsgBox("جدول با موفقیت حذف شد", MsgBoxStyle.Information, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites the shared sqlconstring with SQL Server authentication, a fixed catalog and Data
    ''' Source taken from server at click time. The other handlers build their connections from this
    ''' value only when they run, so the change affects later clicks, not connections already made.
    ''' </summary>
    Private Sub Button12_Click(sender As System.Object, e As System.EventArgs) Handles Button12.Click
        sqlconstring = "Initial Catalog=Valdara_db;Integrated Security=False;Persist Security Info=True;User ID=YOUR_DB_USER;Password=YOUR_DB_PASSWORD;Context Connection=False;Data Source=" & server
    End Sub

    ''' <summary>
    ''' Creates version with no primary key, so nothing stops duplicate verkey rows.
    ''' </summary>
    Private Sub Button14_Click(sender As System.Object, e As System.EventArgs) Handles Button14.Click
        Try
            Dim mycon As New SqlConnection(sqlconstring)
            Dim myCmd As New SqlCommand("Create Table version (verkey int,versions nvarchar(250))", mycon)
            mycon.Open()
            myCmd.ExecuteNonQuery()
            mycon.Close()
            MsgBox("جدول با موفقیت ایجاد شد", MsgBoxStyle.Information, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Drops version and its rows.
    ''' </summary>
    Private Sub Button13_Click(sender As System.Object, e As System.EventArgs) Handles Button13.Click
        Try
            Dim mycon As New SqlConnection(sqlconstring)
            Dim myCmd As New SqlCommand("Drop Table version", mycon)
            mycon.Open()
            myCmd.ExecuteNonQuery()
            mycon.Close()
            MsgBox("جدول با موفقیت حذف شد", MsgBoxStyle.Information, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Drops base; Button5 fails afterwards until base is created again.
    ''' </summary>
    Private Sub Button15_Click(sender As System.Object, e As System.EventArgs) Handles Button15.Click
        Try
            Dim mycon As New SqlConnection(sqlconstring)
            Dim myCmd As New SqlCommand("Drop Table base", mycon)
            mycon.Open()
            myCmd.ExecuteNonQuery()
            mycon.Close()
            MsgBox("جدول با موفقیت حذف شد", MsgBoxStyle.Information, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Creates base with etcode as its identity key starting at 1000000001. Here etebar is
    ''' nvarchar, which is the column Button5 also tries to add.
    ''' </summary>
    Private Sub Button16_Click(sender As System.Object, e As System.EventArgs) Handles Button16.Click
        Try
            Dim mycon As New SqlConnection(sqlconstring)
            Dim myCmd As New SqlCommand("Create Table base (etcode int primary key IDENTITY(1000000001,1) NOT NULL,etname nvarchar(250),ettel nvarchar(250),etfax nvarchar(250),etaddress nvarchar(250),ethesab nvarchar(250),etsarbarg nvarchar(250),etrais nvarchar(250),etebar nvarchar(250),verkey int)", mycon)
            mycon.Open()
            myCmd.ExecuteNonQuery()
            mycon.Close()
            MsgBox("جدول با موفقیت ایجاد شد", MsgBoxStyle.Information, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Drops users and every stored row in it.
    ''' </summary>
    Private Sub Button17_Click(sender As System.Object, e As System.EventArgs) Handles Button17.Click
        Try
            Dim mycon As New SqlConnection(sqlconstring)
            Dim myCmd As New SqlCommand("Drop Table users", mycon)
            mycon.Open()
            myCmd.ExecuteNonQuery()
            mycon.Close()
            MsgBox("جدول با موفقیت حذف شد", MsgBoxStyle.Information, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Creates users. The columns file and backup are bracketed because FILE and BACKUP are
    ''' reserved words in T-SQL and would otherwise break the statement.
    ''' </summary>
    Private Sub Button18_Click(sender As System.Object, e As System.EventArgs) Handles Button18.Click
        Try
            Dim mycon As New SqlConnection(sqlconstring)
            Dim myCmd As New SqlCommand("Create Table users (id int primary key IDENTITY(1000000001,1) NOT NULL,etcode nvarchar(250),etname nvarchar(250),username nvarchar(250),password nvarchar(250),nam nvarchar(250),namkha nvarchar(250),version nvarchar(250),date nvarchar(250),time nvarchar(250),[file] bit,mokatebat bit,hesab bit,base bit,raste bit,chpass bit,[backup] bit,amar bit,sms bit,users bit)", mycon)
            mycon.Open()
            myCmd.ExecuteNonQuery()
            mycon.Close()
            MsgBox("جدول با موفقیت ایجاد شد", MsgBoxStyle.Information, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Creates smsgroup. It has the same columns as smsrpt except that rahgiri and numbers are
    ''' nvarchar(MAX) here.
    ''' </summary>
    Private Sub Button20_Click(sender As System.Object, e As System.EventArgs) Handles Button20.Click
        Try
            Dim mycon As New SqlConnection(sqlconstring)
            Dim myCmd As New SqlCommand("Create Table smsgroup(id int primary key IDENTITY(1000000001,1) NOT NULL,id1 int,etcode int,matn nvarchar(MAX),numbers nvarchar(MAX),rahgiri nvarchar(MAX),senddate nvarchar(250),sendtime nvarchar(250),vazyat int)", mycon)
            mycon.Open()
            myCmd.ExecuteNonQuery()
            mycon.Close()
            MsgBox("جدول با موفقیت ایجاد شد", MsgBoxStyle.Information, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Drops smsgroup; fails with a shown error if it is absent.
    ''' </summary>
    Private Sub Button19_Click(sender As System.Object, e As System.EventArgs) Handles Button19.Click
        Try
            Dim mycon As New SqlConnection(sqlconstring)
            Dim myCmd As New SqlCommand("Drop Table smsgroup", mycon)
            mycon.Open()
            myCmd.ExecuteNonQuery()
            mycon.Close()
            MsgBox("جدول با موفقیت حذف شد", MsgBoxStyle.Information, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Creates reservation with its identity starting at 1000000051 instead of 1000000001, so the
    ''' first stored reservation gets id 1000000051.
    ''' </summary>
    Private Sub Button21_Click(sender As System.Object, e As System.EventArgs) Handles Button21.Click
        Try
            Dim mycon As New SqlConnection(sqlconstring)
            Dim myCmd As New SqlCommand("Create Table reservation(id int primary key IDENTITY(1000000051,1) NOT NULL,firstname nvarchar(250),lastname nvarchar(250),idcode nvarchar(250),mobile nvarchar(250),phone nvarchar(250),address nvarchar(MAX),people nvarchar(250),entrydate nvarchar(250),nights nvarchar(250),residence nvarchar(250),price nvarchar(250),senddate nvarchar(250),sendtime nvarchar(250),RefId nvarchar(250),SaleReferenceId nvarchar(250),ResCode nvarchar(250),Verify nvarchar(250),Settle nvarchar(250))", mycon)
            mycon.Open()
            myCmd.ExecuteNonQuery()
            mycon.Close()
            MsgBox("جدول با موفقیت ایجاد شد", MsgBoxStyle.Information, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Drops reservation and its rows; a missing table ends in the Catch.
    ''' </summary>
    Private Sub Button22_Click(sender As System.Object, e As System.EventArgs) Handles Button22.Click
        Try
            Dim mycon As New SqlConnection(sqlconstring)
            Dim myCmd As New SqlCommand("Drop Table reservation", mycon)
            mycon.Open()
            myCmd.ExecuteNonQuery()
            mycon.Close()
            MsgBox("جدول با موفقیت حذف شد", MsgBoxStyle.Information, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
