''' <summary>
''' Saves a picture into the folder shown in lab_path under the first free name from Mypic(1).jpg to
''' Mypic(20).jpg, then shows it in PictureBox1. The picture comes either from a file passed through
''' ResizePhoto or from scan, both given the two track bar values. The track bars snap to multiples
''' of 25 and echo their values into labels. Load reads the folder and both values from
''' HKCU\Software\lorlavo and FormClosed writes them back, so they persist between sessions.
''' </summary>
Public Class frm_scan
    Private Sub btn_uploadpic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_uploadpic.Click
        Try
            Dim savepath As String = "" 'ذخیره سازی آدرس
            Dim c As Integer 'شمارنده 
            For c = 1 To 20
                ' Takes the first missing name from Mypic(1).jpg to Mypic(20).jpg. This relies on
                ' lab_path ending in "\". If all 20 exist, savepath stays empty.
                If Not System.IO.File.Exists(lab_path.Text & "Mypic(" & c & ").jpg") Then
                    savepath = lab_path.Text & "Mypic(" & c & ").jpg"
                    Exit For
                End If
            Next
            ' With no free name the user is warned and no file dialog opens.
            If savepath = "" Then
                MsgBox("در محل ذخیره انتخاب شده فایلهای قبلی را حذف کنید", MsgBoxStyle.Exclamation, "")
            Else
                If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ResizePhoto(OpenFileDialog1.FileName, savepath, TBar_Resolution.Value, TBar_Quality.Value)
                    ' Copying the stream's image into a new Bitmap lets FS be closed straight
                    ' after, so the file on disk is not left open while it is displayed.
                    Dim FS As New System.IO.FileStream(savepath, IO.FileMode.Open)
                    PictureBox1.BackgroundImage = New Bitmap(Image.FromStream(FS))
                    FS.Close()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub
    Private Sub TBar_Resolution_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBar_Resolution.Scroll
        ' Integer division snaps the value down to a multiple of 25, e.g. 60 \ 25 = 2, and 2 * 25
        ' = 50.
        TBar_Resolution.Value = (TBar_Resolution.Value \ 25) * 25
    End Sub
    Private Sub TBar_Quality_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBar_Quality.Scroll
        TBar_Quality.Value = (TBar_Quality.Value \ 25) * 25
    End Sub
    Private Sub btn_open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_open.Click
        Try
            If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Drive roots such as "C:\" are exactly three characters and already end in a
                ' backslash, so only longer paths get one added, e.g. "D:\Pics" becomes
                ' "D:\Pics\".
                If Len(FolderBrowserDialog1.SelectedPath) > 3 Then
                    lab_path.Text = FolderBrowserDialog1.SelectedPath & "\"
                Else
                    lab_path.Text = FolderBrowserDialog1.SelectedPath & ""
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub
    Private Sub frm_scan_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' SOFTWARE is opened writable so the lorlavo subkey can be created on the first run
            ' before it is reopened for writing. Any failure is swallowed so closing the form is
            ' never blocked.
            regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE", True)
            regKey.CreateSubKey("lorlavo")
            regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\lorlavo", True)
            regKey.SetValue("picResolution", TBar_Resolution.Value)
            regKey.SetValue("picQuality", TBar_Quality.Value)
            regKey.SetValue("picpath", lab_path.Text)
            regKey.Close()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub frm_scan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' On the first run the key does not exist yet, so a later line throws and the catch
            ' leaves the designer defaults in place. A stored value outside a track bar's range
            ' also throws and skips the lines after it.
            regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\lorlavo", True)
            TBar_Resolution.Value = regKey.GetValue("picResolution")
            TBar_Quality.Value = regKey.GetValue("picQuality")
            lab_path.Text = regKey.GetValue("picpath")
            regKey.Close()
        Catch ex As Exception

        End Try
        ' With no saved folder the Desktop is used, with the trailing backslash that the file
        ' names need.
        If lab_path.Text = "" Then
            lab_path.Text = My.Computer.FileSystem.SpecialDirectories.Desktop & "\"
        End If
    End Sub
    Private Sub TBar_Quality_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBar_Quality.ValueChanged
        lab_Quality.Text = TBar_Quality.Value
    End Sub
    Private Sub TBar_Resolution_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBar_Resolution.ValueChanged
        lab_Resolution.Text = TBar_Resolution.Value
    End Sub
    Private Sub btn_scanpic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_scanpic.Click
        Try
            Dim savepath As String = "" 'ذخیره سازی آدرس
            Dim c As Integer 'شمارنده 
            For c = 1 To 20
                If Not System.IO.File.Exists(lab_path.Text & "Mypic(" & c & ").jpg") Then
                    savepath = lab_path.Text & "Mypic(" & c & ").jpg"
                    Exit For
                End If
            Next
            If savepath = "" Then
                MsgBox("در محل ذخیره انتخاب شده فایلهای قبلی را حذف کنید", MsgBoxStyle.Exclamation, "")
                ' Exit Sub stops the scan from running when every name is taken.
                Exit Sub
            End If
            ' scan is expected to write the file at savepath, which is then loaded and shown the
            ' same way as an uploaded picture.
            scan(savepath, TBar_Resolution.Value, TBar_Quality.Value)
            Dim FS As New System.IO.FileStream(savepath, IO.FileMode.Open)
            PictureBox1.BackgroundImage = New Bitmap(Image.FromStream(FS))
            FS.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "خطا...!")
        End Try
    End Sub
End Class
