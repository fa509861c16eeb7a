' Stores image files for the current id in a madarek folder under datapath, taken either from a
' scanner or from a file the user picks, and selects all text in several text boxes when they get
' focus. Both button handlers follow the same order: they exit when id is zero, create the folder
' if it is missing, find the first free name id-N.jpg with N from 1 to 20, write the image there
' through scan or ResizePhoto, and then call loadmadarek. Any exception in either handler is
' caught and its message is shown in a box rather than passed on.
Imports System.IO
Partial Public Class frm_new
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Acquires a scanned image and saves it into the next free numbered slot for the current id.
    ''' </summary>
    Private Sub btn_scan_madarek_Click(sender As System.Object, e As System.EventArgs) Handles btn_scan_madarek.Click
        Try
            ' Nothing is saved when id is zero, so no file named 0-N.jpg is ever created here.
            If id = 0 Then Exit Sub
            ' The folder must exist before the scan writes into it.
            If Not Directory.Exists(datapath & "\madarek") Then Directory.CreateDirectory(datapath & "\madarek")
            ' The twenty checks below stop advancing at the first missing number, because a later
            ' check tests the same missing name again. For example, if id-1, id-2 and id-4 exist,
            ' filenumber becomes 3 and the gap is reused. If all of 1 to 20 exist, it ends at 21.
            Dim filenumber As Integer = 1
            If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
            If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
            If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
            If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
            If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
            If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
            If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
            If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
            If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
            If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
            If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
            If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
            If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
            If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
            If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
            If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
            If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
            If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
            If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
            If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
            ' A value of 21 means slots 1 to 20 are all taken, so the handler leaves without
            ' scanning.
            If filenumber > 20 Then Exit Sub
            ' The target path uses the slot just found, so an existing file is not overwritten
            ' unless one appears between the check and the write.
            scan(datapath & "\madarek\" & id & "-" & filenumber & ".jpg", 100, 25)
            ' loadmadarek is called only after the new file has been written.
            loadmadarek()
        Catch ex As Exception
            ' This catches any error from the folder, file or scan calls.
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    ''' <summary>
    ''' Copies a user-chosen image into the next free numbered slot for the current id.
    ''' </summary>
    Private Sub btn_upload_madarek_Click(sender As System.Object, e As System.EventArgs) Handles btn_upload_madarek.Click
        Try
            If id = 0 Then Exit Sub
            ' The folder is created before the dialog opens, so it exists even if the user
            ' cancels.
            If Not Directory.Exists(datapath & "\madarek") Then Directory.CreateDirectory(datapath & "\madarek")
            ' If the dialog is cancelled, the handler does nothing else.
            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' This uses the same first-gap search as the scan handler. With only id-1 present,
                ' filenumber ends at 2.
                Dim filenumber As Integer = 1
                If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
                If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
                If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
                If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
                If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
                If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
                If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
                If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
                If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
                If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
                If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
                If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
                If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
                If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
                If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
                If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
                If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
                If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
                If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
                If File.Exists(datapath & "\madarek\" & id & "-" & filenumber & ".jpg") Then filenumber += 1
                ' All twenty slots are full, so the chosen file is ignored.
                If filenumber > 20 Then Exit Sub
                ' The selected file is passed to ResizePhoto as the source, and the numbered name
                ' in madarek is the destination.
                ResizePhoto(OpenFileDialog1.FileName, datapath & "\madarek\" & id & "-" & filenumber & ".jpg", 100, 25)
                loadmadarek()
            End If
        Catch ex As Exception
            ' Errors from the dialog, the file checks or ResizePhoto end up here.
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub

    ''' <summary>
    ''' Selecting all text on focus means that typing replaces the whole field. The handlers below
    ''' do the same for their own boxes.
    ''' </summary>
    Private Sub txt_codebime_GotFocus(sender As System.Object, e As System.EventArgs) Handles txt_codebime.GotFocus
        txt_codebime.SelectAll()
    End Sub

    Private Sub txt_model_GotFocus(sender As System.Object, e As System.EventArgs) Handles txt_model.GotFocus
        txt_model.SelectAll()
    End Sub

    Private Sub txt_zarfiat_GotFocus(sender As System.Object, e As System.EventArgs) Handles txt_zarfiat.GotFocus
        txt_zarfiat.SelectAll()
    End Sub

    Private Sub txt_datebime_GotFocus(sender As System.Object, e As System.EventArgs) Handles txt_datebime.GotFocus
        txt_datebime.SelectAll()
    End Sub

    Private Sub txt_datefani_GotFocus(sender As System.Object, e As System.EventArgs) Handles txt_datefani.GotFocus
        txt_datefani.SelectAll()
    End Sub

    Private Sub txt_tip_GotFocus(sender As System.Object, e As System.EventArgs) Handles txt_tip.GotFocus
        txt_tip.SelectAll()
    End Sub

End Class
