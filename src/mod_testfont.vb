Module mod_testfont
    ''' <summary>
    ''' True when a font family of this name is installed on the machine.
    ''' </summary>
    Public Function IsFontInstalled(ByVal fontname As String) As Boolean
        Using fonts As New System.Drawing.Text.InstalledFontCollection
            For Each family As FontFamily In fonts.Families
                If String.Compare(family.Name, fontname, True) = 0 Then Return True
            Next
        End Using
        Return False
    End Function
End Module
