' Fills and prints a bank deposit slip from a Windows form. Typing an id looks up one record in
' table1 over OLE DB and fills the payer's name, national code, address, phone and postal code.
' Picking an account holder puts its fixed account number in txt_hesab, and typing an amount shows
' it in words. printdoc then copies the current text of these controls into a Word template, so
' lookups must finish before printing. The Word and Doc fields hold the Word instance that
' printdoc opened last.
Imports System.Data.ODBC
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Public Class frm_printfish
    Dim dtable As New DataTable
    Private Sub txt_number_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_number.TextChanged
        ' Val reads only the leading numeric part, so empty or non-numeric text gives 0 and "12ab"
        ' gives 12. CLng rounds half to even, so "12.5" becomes 12.
        lab_word.Text = NumToWord.ConvertNumber(CLng(Val(txt_number.Text)))
    End Sub

    Private Sub frm_printfish_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The order matters because cmb_hesab_SelectedIndexChanged maps indices 0 to 4 to account
        ' numbers. Setting SelectedIndex raises that event and fills txt_hesab at once. cmb_bank
        ' must already hold at least one item.
        cmb_hesab.Items.Add(etsarbarg)
        cmb_hesab.Items.Add("اتاق اصناف ایران")
        cmb_hesab.Items.Add("اتاق اصناف استان")
        cmb_hesab.Items.Add("بازرسی و نظارت")
        cmb_hesab.Items.Add("سازمان بازرگانی")
        cmb_hesab.SelectedIndex = 0
        cmb_bank.SelectedIndex = 0
    End Sub
    Private Sub txt_id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_id.TextChanged
        Try
            ' Runs on every keystroke in txt_id. Fill opens and closes the connection itself.
            Dim oleconn As New OleDbConnection(oleconstring)
            Dim dtadapter As New OleDbDataAdapter("SELECT id,nam,namkha,codemeli,advahed,pevahed,telvahed,codeposti " & _
    "FROM table1 WHERE (id LIKE ?)", oleconn)
            ' The OLE DB parameter is positional, so its name is ignored. No wildcards are added,
            ' so LIKE matches exactly unless the user types % or _.
            dtadapter.SelectCommand.Parameters.AddWithValue("@id", txt_id.Text)
            ' Without this clear, rows from earlier lookups would pile up and the single-row test
            ' would fail.
            dtable.Clear()
            dtadapter.Fill(dtable)
            ' Exactly one match fills the fields. No match or several matches clear them.
            If dtable.Rows.Count = 1 Then
                txt_nam.Text = dtable.Rows(0)("nam") & " " & dtable.Rows(0)("namkha")
                ' Concatenating with "" turns a DBNull column into an empty string.
                txt_codemeli.Text = dtable.Rows(0)("codemeli") & ""
                txt_advahed.Text = dtable.Rows(0)("advahed") & " پلاک " & dtable.Rows(0)("pevahed")
                txt_telvahed.Text = dtable.Rows(0)("telvahed") & ""
                txt_codeposti.Text = dtable.Rows(0)("codeposti") & ""
            Else
                txt_nam.Clear()
                txt_codemeli.Clear()
                txt_advahed.Clear()
                txt_telvahed.Clear()
                txt_codeposti.Clear()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    Private Sub cmb_hesab_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_hesab.SelectedIndexChanged
        ' An index of -1 matches none of these checks, so txt_hesab keeps its old value.
        If cmb_hesab.SelectedIndex = 0 Then 'ethesab
            cmb_hesab.Text = etsarbarg
            txt_hesab.Text = ethesab
        End If
        If cmb_hesab.SelectedIndex = 1 Then
            cmb_hesab.Text = "اتاق اصناف ایران"
            txt_hesab.Text = "0103100597004"
        End If
        If cmb_hesab.SelectedIndex = 2 Then
            cmb_hesab.Text = "اتاق اصناف استان"
            txt_hesab.Text = "0102073629006"
        End If
        If cmb_hesab.SelectedIndex = 3 Then
            cmb_hesab.Text = "بازرسی و نظارت"
            txt_hesab.Text = "0104571595006"
        End If
        If cmb_hesab.SelectedIndex = 4 Then
            cmb_hesab.Text = "سازمان بازرگانی"
            txt_hesab.Text = "2175800417004"
        End If
    End Sub
    Dim Word As Microsoft.Office.Interop.Word.Application
    Dim Doc As Microsoft.Office.Interop.Word.Document
    Private Sub btn_word_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_word.Click
        Call printdoc(True)
    End Sub

    Private Sub btn_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_print.Click
        Call printdoc(False)
    End Sub


    ''' <summary>
    ''' Fills the deposit slip template (datapath\templates\fish.doc). True leaves it open in Word;
    ''' False prints it and quits Word.
    ''' </summary>
    Private Sub printdoc(ByVal show As Boolean)
        Try
            ' Each call starts a new Word instance. With show True it stays open for the user.
            Word = New Microsoft.Office.Interop.Word.Application
            Doc = Word.Documents.Open(datapath & "\templates\fish.doc")
            ' Arguments come in placeholder and value pairs. mablagh gets the typed digits and
            ' horof the amount in words.
            wordreplace(Doc, "bank", cmb_bank.Text, "sahebhesab", cmb_hesab.Text, "hesab", txt_hesab.Text, "mablagh", txt_number.Text, "horof", lab_word.Text, _
                        "nam", txt_nam.Text, "codemeli", txt_codemeli.Text, "advahed", txt_advahed.Text, "tel", txt_telvahed.Text, "codeposti", txt_codeposti.Text)
            If show Then
                Word.Visible = True
            Else
                Doc.PrintOut()
                ' False quits without saving the filled-in changes.
                Word.Quit(False)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub
End Class
