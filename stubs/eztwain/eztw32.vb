' Stand-in for the EZTwain scanner library (eztw32.dll, TWAIN), which this machine does not have.
' It holds only the two functions that mod_scan calls. There is no scanner device here: the
' "selected source" is a flat-bed that always delivers one blank white A4 page at 96 dpi (libgdiplus does
' not read a bitmap file's dpi, and the scanner module counts a picture without one as 96 dpi).
Module eztw32
    ''' <summary>Shows no dialog; the one source is always selected. Returns 1 (a source is chosen).</summary>
    Public Function TWAIN_SelectImageSource(ByVal hwnd As Integer) As Integer
        Return 1
    End Function

    ''' <summary>Scans one page into filename as a bitmap file. Returns 0 on success.</summary>
    Public Function TWAIN_AcquireToFilename(ByVal hwnd As Integer, ByVal filename As String) As Integer
        Using page As New Bitmap(794, 1123)
            page.SetResolution(96, 96)
            Using g As Graphics = Graphics.FromImage(page)
                g.Clear(Color.White)
            End Using
            page.Save(filename, Imaging.ImageFormat.Bmp)
        End Using
        Return 0
    End Function
End Module
