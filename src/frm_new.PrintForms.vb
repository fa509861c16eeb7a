Partial Public Class frm_new
    Inherits System.Windows.Forms.Form

    ' The seven print buttons on the "other" tab, each beside its form's name, print that form
    ' with the open file's data.
    Private Sub btn_form1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_form1.Click
        ' The argument is only the template's file name. printform puts the datapath templates
        ' folder in front of it, so the file must sit in that folder.
        printform("form1.doc")
    End Sub

    Private Sub btn_form2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_form2.Click
        printform("form2.doc")
    End Sub

    Private Sub btn_form3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_form3.Click
        printform("form3.doc")
    End Sub

    Private Sub btn_form4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_form4.Click
        printform("form4.doc")
    End Sub

    Private Sub btn_form5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_form5.Click
        printform("form5.doc")
    End Sub

    Private Sub btn_form6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_form6.Click
        printform("form6.doc")
    End Sub

    ''' <summary>
    ''' This uses the same fill-and-print path as the six numbered forms, only with its own template
    ''' file.
    ''' </summary>
    Private Sub btn_driverpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_driverpar.Click
        printform("driverpar.doc")
    End Sub

    ''' <summary>
    ''' Fills the form's template (datapath\templates\template) with the file's data as this window
    ''' shows it, prints it and quits Word.
    ''' </summary>
    Private Sub printform(ByVal template As String)
        Try
            ' Word and Doc are not declared in this method, so each call replaces whatever they
            ' held from the previous print.
            Word = New Microsoft.Office.Interop.Word.Application
            Doc = Word.Documents.Open(datapath & "\templates\" & template)
            ' Arguments come as name-then-value pairs, so a new field needs both halves added
            ' together, or the names and values after it fall out of step. The plate text joins
            ' four fields with single spaces, so parts 12, B, 345 and 67 give "12 B 345 67".
            wordreplace(Doc, "etsarbarg", etsarbarg, "id", CStr(id), "date", shamsidate(), "sex", cmb_sex.Text, "nam", txt_nam.Text, "namkha", txt_namkha.Text, _
                        "namped", txt_namped.Text, "codemeli", txt_codemeli.Text, "shenas", txt_shenas.Text, "tavalod", txt_tavalod.Text, "sadere", txt_sadere.Text, _
                        "mobil", txt_mobil.Text, "admanzel", txt_admanzel.Text, "raste", cmb_raste.Text, "codeshogl", lab_isic.Text, "noepar", cmb_noepar.Text, _
                        "daraje", cmb_daraje.Text, "namvahed", txt_namvahed.Text, "advahed", txt_advahed.Text, "pevahed", txt_pevahed.Text, "codeposti", txt_codeposti.Text, _
                        "telvahed", txt_telvahed.Text, "barcode", txt_shenase.Text, "sodor", txt_sodor.Text, "engeza", txt_engeza.Text, "khodro", cmb_khodro.Text, _
                        "pelak", txt_pe1.Text & " " & cmb_pe2.Text & " " & txt_pekhodro.Text & " " & txt_pe4.Text, "model", txt_model.Text, "tip", txt_tip.Text, _
                        "motor", txt_motor.Text, "shasi", txt_shasi.Text, "vin", txt_vin.Text, "gno", cmb_gno.Text, "gserial", txt_gserial.Text, "gdate", txt_gdate.Text)
            Doc.PrintOut()
            ' Passing False quits without saving, so the template file on disk keeps its
            ' placeholders for the next print.
            Word.Quit(False)
        Catch ex As Exception
            ' Failures in opening, filling or printing the template all end here, and only the
            ' exception text is shown.
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub
End Class
