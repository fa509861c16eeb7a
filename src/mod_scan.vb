Imports System.Drawing.Imaging
Module mod_scan
    ''' <summary>
    ''' Lets the user pick the TWAIN source that later scans use.
    ''' </summary>
    Public Sub selectscaner(ByVal hwnd As Integer)
        TWAIN_SelectImageSource(hwnd)
    End Sub

    ''' <summary>
    ''' Acquires one page from the selected scanner and saves it at path as a JPEG of the given
    ''' resolution (dpi) and quality (0-100).
    ''' </summary>
    Public Sub scan(ByVal path As String, ByVal resolution As Integer, ByVal quality As Integer)
        Dim temp As String = IO.Path.GetTempFileName() & ".bmp"
        Try
            If TWAIN_AcquireToFilename(0, temp) <> 0 Then Throw New Exception("تصویری از اسکنر دریافت نشد")
            ResizePhoto(temp, path, resolution, quality)
        Finally
            If IO.File.Exists(temp) Then IO.File.Delete(temp)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the picture in source as a JPEG at dest: resampled so that its printed size stays the
    ''' same at resolution dpi (pixels = pixels * resolution / source dpi), at the given quality.
    ''' The source is read into memory first, so dest may be the same file; both files are closed
    ''' on return.
    ''' </summary>
    Public Sub ResizePhoto(ByVal source As String, ByVal dest As String, ByVal resolution As Integer, ByVal quality As Integer)
        Dim original As Image
        Using ms As New IO.MemoryStream(IO.File.ReadAllBytes(source))
            original = Image.FromStream(ms)
            ' A picture that carries no resolution (libgdiplus reports 0 for it) counts as 96 dpi.
            Dim dpiX As Single = If(original.HorizontalResolution > 0, original.HorizontalResolution, 96)
            Dim dpiY As Single = If(original.VerticalResolution > 0, original.VerticalResolution, 96)
            Dim w As Integer = Math.Max(1, CInt(Math.Round(original.Width * resolution / dpiX)))
            Dim h As Integer = Math.Max(1, CInt(Math.Round(original.Height * resolution / dpiY)))
            Using pic As New Bitmap(w, h)
                pic.SetResolution(resolution, resolution)
                Using g As Graphics = Graphics.FromImage(pic)
                    g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    g.DrawImage(original, 0, 0, w, h)
                End Using
                original.Dispose()
                Dim jpeg As ImageCodecInfo = ImageCodecInfo.GetImageEncoders().First(Function(c) c.FormatID = ImageFormat.Jpeg.Guid)
                Dim params As New EncoderParameters(1)
                params.Param(0) = New EncoderParameter(Encoder.Quality, CLng(quality))
                Using outStream As New IO.MemoryStream()
                    pic.Save(outStream, jpeg, params)
                    Dim bytes As Byte() = outStream.ToArray()
                    ' libgdiplus leaves the JFIF density without units (no dpi): write it in dots per inch.
                    If bytes.Length > 17 AndAlso bytes(3) = &HE0 AndAlso bytes(13) = 0 Then
                        bytes(13) = 1
                        bytes(14) = CByte(resolution >> 8) : bytes(15) = CByte(resolution And 255)
                        bytes(16) = bytes(14) : bytes(17) = bytes(15)
                    End If
                    ' Written through IO.File, so a path with backslashes lands where MONO_IOMAP maps it.
                    IO.File.WriteAllBytes(dest, bytes)
                End Using
            End Using
        End Using
    End Sub
End Module
