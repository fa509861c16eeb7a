Imports System.Globalization
Imports System.IO
Imports System.Threading

' The Excel stand-in writes each shown workbook to <temp>/excel/book<N>.txt, a row a line, cells
' separated by tabs. Each export runs under a Persian thread culture, which it must give back.
Public Class ExportTests
    Private Shared Function Books() As Integer
        Dim dir = Path.Combine(Path.GetTempPath(), "excel")
        Return If(Directory.Exists(dir), Directory.GetFiles(dir, "book*.txt").Length, 0)
    End Function

    Private Shared Function LastBook() As String()()
        Dim file = Path.Combine(Path.GetTempPath(), "excel", "book" & Books() & ".txt")
        Return IO.File.ReadAllLines(file).Select(Function(l) l.Split(ControlChars.Tab)).ToArray()
    End Function

    ' Runs an export under fa-IR and checks the culture comes back.
    Private Shared Sub Export(ByVal click As Action)
        Dim old = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("fa-IR")
        Try
            click()
            Assert.Equal("fa-IR", Thread.CurrentThread.CurrentCulture.Name)
        Finally
            Thread.CurrentThread.CurrentCulture = old
        End Try
    End Sub

    ' An export that finds nothing opens no workbook, nor does the plain search after it; an
    ' export that finds files writes every column, header row first.
    <Fact>
    Public Sub FindExportsEveryColumn()
        Login() : SeedMembers()
        Ui.Run(Sub()
                   Dim f = FromMenu(Of Frm_find)(Main.mno_find)
                   Dim before = Books()
                   f.txt_nam.Text = "هیچکس"
                   Search(f, f.btn_excel)
                   f.txt_nam.Text = ""
                   Search(f)
                   Assert.Equal(before, Books())
                   f.cmb_vazyat.SelectedIndex = 1
                   Export(Sub() Search(f, f.btn_excel))
                   Assert.Equal(before + 1, Books())
                   Dim book = LastBook()
                   Assert.Equal(3, book.Length)
                   Assert.Equal(103, book(0).Length)
                   Dim nam = Array.IndexOf(book(0), "nam"), bimeh = Array.IndexOf(book(0), "bimeh")
                   Assert.Equal({"حسن ندارد", "علی تامین اجتماعی"}, book.Skip(1).Select(Function(r) r(nam) & " " & r(bimeh)))
                   f.Close()
               End Sub)
    End Sub

    ' The letters found go to a workbook, header row first; an empty export opens nothing and
    ' the next plain search stays a search.
    <Fact>
    Public Sub LetterSearchExportsTheLettersFound()
        Login()
        Sql("INSERT INTO andikator (id, [date], sr, shomare, tarikh, saheb, mozo) VALUES (1, '1403/01/10', 'S', '1-100', '1403/01/09', 'شرکت الف', 'دعوتنامه'), (2, '1403/02/10', 'R', '2-200', '1403/02/09', 'اداره ب', 'استعلام')")
        Ui.Run(Sub()
                   Dim f = FromMenu(Of frm_findname)(Main.mno_findname)
                   Dim before = Books()
                   f.txt_saheb.Text = "هیچکس"
                   f.btn_excel.PerformClick()
                   f.txt_saheb.Text = ""
                   f.btn_serch.PerformClick()
                   Assert.Equal(before, Books())
                   Export(Sub() f.btn_excel.PerformClick())
                   Assert.Equal(before + 1, Books())
                   Dim book = LastBook()
                   Assert.Equal({"id", "date", "sr", "shomare", "tarikh", "saheb", "mozo"}, book(0).Take(7))
                   Assert.Equal({"2", "1403/02/10", "R", "2-200", "1403/02/09", "اداره ب", "استعلام"}, book(1).Take(7))
                   Assert.Equal({"1", "S", "شرکت الف"}, {book(2)(0), book(2)(2), book(2)(5)})
                   f.Close()
               End Sub)
    End Sub

    ' The ledger rows of the date range (later date first in BETWEEN) go to a workbook as date,
    ' code, name, description, debit, credit; a range with no rows opens nothing.
    <Fact>
    Public Sub LedgerExportsTheRowsOfTheRange()
        Login()
        Sql("INSERT INTO hesabaza (code, name, sharh, bedehkar, bestankar, [date]) VALUES (1001, 'علی رضایی', 'حق عضویت', 1500, 0, '1403/02/01'), (1002, 'حسن کریمی', 'واریز', 0, 2000.5, '1403/03/01'), (1003, 'مریم احمدی', 'حق عضویت', 700, 0, '1402/05/01')")
        Ui.Run(Sub()
                   Dim f = FromMenu(Of frm_hesabaza)(Main.mno_hesabaza)
                   Dim before = Books()
                   f.txt_tarikh1.Text = "1390/01/01" : f.txt_tarikh2.Text = "1390/12/29"
                   f.btn_excel.PerformClick()
                   Assert.Equal(before, Books())
                   f.txt_tarikh1.Text = "1403/01/01" : f.txt_tarikh2.Text = "1403/12/29" : f.opt_all.Checked = True
                   Export(Sub() f.btn_excel.PerformClick())
                   Assert.Equal(before + 1, Books())
                   Assert.Equal({"date|code|name|sharh|bedehkar|bestankar", "1403/03/01|1002|حسن کریمی|واریز|0|2000.5", "1403/02/01|1001|علی رضایی|حق عضویت|1500|0"},
                                LastBook().Select(Function(r) String.Join("|", r)))
                   f.Close()
               End Sub)
    End Sub
End Class
