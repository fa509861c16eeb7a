Imports System.IO
Imports System.Drawing.Imaging

''' <summary>Scanner and pictures through the scanner stand-in.</summary>
Public Class ScanTests
    ' A member's photo is refused before the file is saved, then uploaded and scanned into
    ' pics\<id>.jpg at 100 dpi, quality 50, and shown; a double-click hands it to Process.Start,
    ' whose refusal under Mono (see OpenedByMono) the code ignores silently.
    <Fact>
    Public Sub MemberPhotoIsUploadedScannedAndOpened()
        Dim folder = Login()
        AddMember(2001, "nam", "علی", "namkha", "رضایی")
        Dim photo = Pictures.Sample()
        Ui.Run(Sub()
                   Ui.Messages.Clear()
                   Dim unsaved As New frm_new()
                   unsaved.Show()
                   unsaved.btn_uploadpic.PerformClick()
                   unsaved.btn_scanpic.PerformClick()
                   unsaved.Close()
                   Assert.False(Directory.Exists(Path.Combine(folder, "pics")))
                   Dim f = OpenFile(2001)
                   Ui.Files.Enqueue(photo)
                   f.btn_uploadpic.PerformClick()
                   Dim file = Path.Combine(folder, "pics", "2001.jpg")
                   Dim expected = Path.Combine(folder, "expected.sample")
                   ResizePhoto(photo, expected, 100, 50)
                   Assert.Equal(IO.File.ReadAllBytes(expected), IO.File.ReadAllBytes(file))
                   Assert.Equal(417, f.PictureBox1.Image.Width)
                   f.btn_scanpic.PerformClick()
                   Assert.Equal({827, 1170, 100}, Pictures.Shape(file))
                   Assert.Equal(827, f.PictureBox1.Image.Width)
                   Ui.Raise(f.PictureBox1, "OnDoubleClick", EventArgs.Empty)
                   f.Close()
                   Assert.Empty(Ui.Messages)
               End Sub)
    End Sub

    ' Documents are scanned or uploaded into the first free madarek\<id>-<n>.jpg, listed as
    ' thumbnails, opened by double-click and deleted; with all twenty taken nothing more is written.
    <Fact>
    Public Sub MemberDocumentsFillTheFirstFreeNumber()
        Dim folder = Login()
        AddMember(2002, "nam", "حسن", "namkha", "کریمی")
        Dim madarek = Directory.CreateDirectory(Path.Combine(folder, "madarek")).FullName
        File.Copy(Pictures.Sample(), Path.Combine(madarek, "2002-2.jpg"))
        Ui.Run(Sub()
                   Ui.Messages.Clear()
                   Dim f = OpenFile(2002)
                   f.TabControl1.SelectedTab = f.Tab_madarek
                   f.btn_scan_madarek.PerformClick()
                   Ui.Files.Enqueue(Pictures.Sample())
                   f.btn_upload_madarek.PerformClick()
                   Assert.Equal({"2002-1.jpg", "2002-2.jpg", "2002-3.jpg"}, Pictures.Names(f.list_peyvast))
                   Assert.Equal({827, 1170, 100}, Pictures.Shape(Path.Combine(madarek, "2002-1.jpg")))
                   Assert.Equal({417, 312, 100}, Pictures.Shape(Path.Combine(madarek, "2002-3.jpg")))
                   f.list_peyvast.Items(1).Selected = True
                   Assert.Equal(Pictures.OpenedByMono, Pictures.DoubleClick(f.list_peyvast))
                   f.btn_del_madarek.PerformClick()
                   Assert.Equal({"2002-1.jpg", "2002-3.jpg"}, Pictures.Names(f.list_peyvast))
                   Assert.False(File.Exists(Path.Combine(madarek, "2002-2.jpg")))
                   For n = 1 To 20
                       If Not File.Exists(Path.Combine(madarek, "2002-" & n & ".jpg")) Then File.Copy(Pictures.Sample(), Path.Combine(madarek, "2002-" & n & ".jpg"))
                   Next
                   f.btn_scan_madarek.PerformClick()
                   Assert.Equal(20, Directory.GetFiles(madarek).Length)
                   f.Close()
                   Assert.Equal({Pictures.OpenedByMono}, Ui.Messages.ToArray())
               End Sub)
    End Sub

    ' A saved letter's pages are scanned or uploaded into docs\<id>-<n>.jpg, listed, opened
    ' and deleted; an unsaved letter takes none; uploads stop after nine.
    <Fact>
    Public Sub LetterAttachmentsAreAddedOpenedAndDeleted()
        Dim folder = Login()
        Letter.Seed(1001, "1403/01/10", "S", "الف-1", "1403/01/09", "شهرداری", "پروانه", "متن", "7", "a5.doc")
        Dim docs = Path.Combine(folder, "docs")
        Ui.Run(Sub()
                   Ui.Messages.Clear()
                   Dim unsaved As New frm_andikator()
                   unsaved.Show()
                   unsaved.TabControl1.SelectedTab = unsaved.TabPage2
                   unsaved.btn_scanpic.PerformClick()
                   unsaved.Close()
                   Assert.False(Directory.Exists(docs))
                   Dim f As New frm_andikator()
                   f.id = 1001
                   f.open()
                   f.Show()
                   f.TabControl1.SelectedTab = f.TabPage2
                   Ui.Files.Enqueue(Pictures.Sample())
                   f.btn_uploadpic.PerformClick()
                   f.btn_scanpic.PerformClick()
                   Assert.Equal({"1001-1.jpg", "1001-2.jpg"}, Pictures.Names(f.list_peyvast))
                   Assert.Equal({417, 312, 100}, Pictures.Shape(Path.Combine(docs, "1001-1.jpg")))
                   f.list_peyvast.Items(1).Selected = True
                   Assert.Equal(Pictures.OpenedByMono, Pictures.DoubleClick(f.list_peyvast))
                   f.btn_del.PerformClick()
                   Assert.Equal({"1001-1.jpg"}, Pictures.Names(f.list_peyvast))
                   f.Close()
                   For n = 2 To 9
                       File.Copy(Pictures.Sample(), Path.Combine(docs, "1001-" & n & ".jpg"))
                   Next
                   ' A new window: Mono's file dialog, opened again in the folder of the last pick,
                   ' would draw thumbnails after the harness has closed it.
                   Dim g As New frm_andikator()
                   g.id = 1001
                   g.open()
                   g.Show()
                   g.TabControl1.SelectedTab = g.TabPage2
                   Ui.Files.Enqueue(Pictures.Sample())
                   g.btn_uploadpic.PerformClick()
                   Assert.False(File.Exists(Path.Combine(docs, "1001-10.jpg")))
                   Assert.Equal(9, g.list_peyvast.Items.Count)
                   g.Close()
                   Assert.Equal({Pictures.OpenedByMono}, Ui.Messages.ToArray())
               End Sub)
    End Sub

    ' A saved partner's photo goes to pics\<national id>.jpg and is shown; the double-click's
    ' refusal under Mono is ignored silently, as for the member's photo.
    <Fact>
    Public Sub PartnerPhotoIsNamedByNationalId()
        Dim folder = Login()
        AddMember(2003, "nam", "رضا", "namkha", "احمدی")
        Sql("INSERT INTO sharik (id, nam, namkha, codemeli, sex) VALUES (2003, 'مریم', 'احمدی', '0000000019', 'زن')")
        Dim id0 = CInt(Sql("SELECT id0 FROM sharik").Rows(0)(0))
        Ui.Run(Sub()
                   Ui.Messages.Clear()
                   Dim f As New frm_shagelin()
                   f.semat = 2 : f.id = 2003 : f.id0 = id0
                   f.open()
                   f.Show()
                   Ui.Files.Enqueue(Pictures.Sample())
                   f.btn_uploadpic.PerformClick()
                   Dim file = Path.Combine(folder, "pics", "0000000019.jpg")
                   Assert.Equal({417, 312, 100}, Pictures.Shape(file))
                   f.btn_scanpic.PerformClick()
                   Assert.Equal({827, 1170, 100}, Pictures.Shape(file))
                   Assert.Equal(827, f.PictureBox1.Image.Width)
                   Ui.Raise(f.PictureBox1, "OnDoubleClick", EventArgs.Empty)
                   f.Close()
                   Assert.Empty(Ui.Messages)
               End Sub)
    End Sub

    ' The scanner tool from the main window: the chosen folder gets Mypic(1).jpg from the
    ' scanner and Mypic(2).jpg from a picture, at the sliders' values, which the next window
    ' restores; with all twenty names taken the message shows. "انتخاب اسکنر" selects the source.
    <Fact>
    Public Sub ScannerToolWritesNumberedPictures()
        Login()
        Dim output = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "scan-" & Guid.NewGuid().ToString("N"))).FullName
        Ui.Run(Sub()
                   Ui.Messages.Clear()
                   Dim main As New Frm_Main()
                   main.mno_selectscaner.PerformClick()
                   main.mno_scan.PerformClick()
                   Dim f = Application.OpenForms.OfType(Of frm_scan)().Last()
                   Ui.Files.Enqueue(output)
                   f.btn_open.PerformClick()
                   Assert.Equal(output & "\", f.lab_path.Text)
                   f.TBar_Resolution.Value = 200 : f.TBar_Quality.Value = 75
                   f.btn_scanpic.PerformClick()
                   Ui.Files.Enqueue(Pictures.Sample())
                   f.btn_uploadpic.PerformClick()
                   Assert.Equal({1654, 2340, 200}, Pictures.Shape(Path.Combine(output, "Mypic(1).jpg")))
                   Assert.Equal({833, 625, 200}, Pictures.Shape(Path.Combine(output, "Mypic(2).jpg")))
                   Assert.NotNull(f.PictureBox1.BackgroundImage)
                   f.Close()
                   main.btn_scan.PerformClick()
                   Dim g = Application.OpenForms.OfType(Of frm_scan)().Last()
                   Assert.Equal({200, 75}, {g.TBar_Resolution.Value, g.TBar_Quality.Value})
                   Assert.Equal(output & "\", g.lab_path.Text)
                   For n = 3 To 20
                       File.Copy(Pictures.Sample(), Path.Combine(output, "Mypic(" & n & ").jpg"))
                   Next
                   g.btn_scanpic.PerformClick()
                   g.Close()
                   main.Dispose()
                   Assert.Equal({"در محل ذخیره انتخاب شده فایلهای قبلی را حذف کنید"}, Ui.Messages.ToArray())
               End Sub)
    End Sub

    ' ResizePhoto keeps the printed size: 400x300 at 96 dpi becomes 417x312 at 100 dpi, a JPEG,
    ' and the file is closed when it returns.
    <Fact>
    Public Sub ResizePhotoResamplesToTheResolution()
        Dim dest = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".out")
        ResizePhoto(Pictures.Sample(), dest, 100, 50)
        Using s As New FileStream(dest, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            Using img = Image.FromStream(s)
                Assert.Equal(ImageFormat.Jpeg.Guid, img.RawFormat.Guid)
            End Using
        End Using
        Assert.Equal({417, 312, 100}, Pictures.Shape(dest))
    End Sub
End Class

Friend Module Pictures
    ''' <summary>
    ''' A 400x300 JPEG at 96 dpi, as a user's camera file. Its name has no picture extension: Mono's
    ''' file dialog draws thumbnails of the pictures in its folder on a thread that fails when the
    ''' harness has already closed the dialog (the program reads the file whatever its name).
    ''' </summary>
    Function Sample() As String
        Dim file = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".sample")
        Using b As New Bitmap(400, 300)
            b.SetResolution(96, 96)
            Using g = Graphics.FromImage(b)
                g.Clear(Color.SteelBlue)
            End Using
            b.Save(file, ImageFormat.Jpeg)
        End Using
        Return file
    End Function

    ''' <summary>Width, height and horizontal dpi of a picture file.</summary>
    Function Shape(ByVal file As String) As Integer()
        Using s As New MemoryStream(IO.File.ReadAllBytes(file)), img = Image.FromStream(s)
            Return {img.Width, img.Height, CInt(Math.Round(img.HorizontalResolution))}
        End Using
    End Function

    Function Names(ByVal list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
    End Function

    ' Mono 6.8 hands no file to xdg-open: Process.Start of an existing picture (not executable)
    ' ends in this Win32 error, which the code's own error box shows. A wrong path would give
    ' "Cannot find the specified file" instead.
    Public Const OpenedByMono As String = "Access denied"

    ''' <summary>Double-clicks the selected item of a list and returns the message it showed.</summary>
    Function DoubleClick(ByVal list As ListView) As String
        Ui.Raise(list, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
        Return Ui.Messages.LastOrDefault()
    End Function
End Module
