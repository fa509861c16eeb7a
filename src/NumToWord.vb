''' <summary>
''' Writes an amount in Persian words, e.g. 1250000 gives "یک میلیون و دویست و پنجاه هزار".
''' </summary>
Module NumToWord
    Private ReadOnly ones() As String = {"", "یک", "دو", "سه", "چهار", "پنج", "شش", "هفت", "هشت", "نه", "ده", "یازده", "دوازده", "سیزده", "چهارده", "پانزده", "شانزده", "هفده", "هجده", "نوزده"}
    Private ReadOnly tens() As String = {"", "", "بیست", "سی", "چهل", "پنجاه", "شصت", "هفتاد", "هشتاد", "نود"}
    Private ReadOnly hundreds() As String = {"", "صد", "دویست", "سیصد", "چهارصد", "پانصد", "ششصد", "هفتصد", "هشتصد", "نهصد"}
    Private ReadOnly scales() As String = {"", " هزار", " میلیون", " میلیارد", " تریلیون", " تریلیارد", " کوادریلیون"}

    Public Function ConvertNumber(ByVal number As Long) As String
        If number = 0 Then Return "صفر"
        ' The value is converted to Decimal before Math.Abs, so Long.MinValue does not overflow,
        ' and its seven groups fit the seven scales.
        Dim n As Decimal = Math.Abs(CDec(number))
        Dim parts As New List(Of String)
        Dim scale As Integer = 0
        While n > 0
            Dim group As Integer = CInt(n Mod 1000)
            ' Empty groups are skipped and each group is inserted at the front, so higher scales
            ' come first; 2005 gives groups 5 then 2, "دو هزار و پنج".
            If group > 0 Then parts.Insert(0, ThreeDigits(group) & scales(scale))
            n = Decimal.Truncate(n / 1000)
            scale += 1
        End While
        Return If(number < 0, "منفی ", "") & String.Join(" و ", parts)
    End Function

    Private Function ThreeDigits(ByVal n As Integer) As String
        Dim parts As New List(Of String)
        If n >= 100 Then parts.Add(hundreds(n \ 100))
        n = n Mod 100
        ' Values under 20 have their own words in ones, so only 20 to 99 are split into tens and
        ' units.
        If n >= 20 Then
            parts.Add(tens(n \ 10))
            If n Mod 10 > 0 Then parts.Add(ones(n Mod 10))
        ElseIf n > 0 Then
            parts.Add(ones(n))
        End If
        Return String.Join(" و ", parts)
    End Function
End Module
