Module mod_word
    ''' <summary>
    ''' Puts each value into the Word document in place of its placeholder: pairs holds a field
    ''' name and its value in turn, and the template writes the field as &lt;name&gt;.
    ''' </summary>
    Public Sub wordreplace(ByVal Doc As Microsoft.Office.Interop.Word.Document, ByVal ParamArray pairs() As String)
        For i As Integer = 0 To pairs.Length - 2 Step 2
            Doc.Content.Find.Execute(FindText:="<" & pairs(i) & ">", ReplaceWith:=pairs(i + 1) & "", Replace:=Microsoft.Office.Interop.Word.WdReplace.wdReplaceAll)
        Next
    End Sub
End Module
