' Stand-in for the Microsoft Excel interop assembly (Microsoft.Office.Interop.Excel), which cannot be
' had on this machine. No Excel runs: workbooks and their cells live in memory. Instead of saving an
' Excel file or showing Excel, the cells are written as a plain UTF-8 text file, one row a line with
' the cells separated by tabs. Workbook.SaveAs writes to the path given (backslashes become '/');
' setting Application.Visible = True writes each open workbook to <temp>/excel/book<N>.txt, N rising.
' Only the members the program uses are here, with the shapes of the real interop.
Option Strict On
Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlFileFormat
        xlCSV = 6
        xlTextWindows = 20
        xlUnicodeText = 42
        xlOpenXMLWorkbook = 51
        xlWorkbookDefault = 51
        xlExcel8 = 56
        xlWorkbookNormal = -4143
    End Enum

    Public Enum XlSaveAsAccessMode
        xlNoChange = 1
        xlShared = 2
        xlExclusive = 3
    End Enum

    Public Class Application
        Private _visible As Boolean
        Public ReadOnly Property Workbooks As Workbooks = New Workbooks()
        Public Property DisplayAlerts As Boolean = True

        ' Becoming visible "shows" every open workbook: each is written to <temp>/excel/book<N>.txt.
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If value Then
                    For Each wb As Workbook In Workbooks.List
                        wb.Show()
                    Next
                End If
            End Set
        End Property

        Public Sub Quit()
            Workbooks.List.Clear()
        End Sub
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Friend ReadOnly List As New List(Of Workbook)

        Public Function Add(Optional Template As Object = Nothing) As Workbook
            Dim wb As New Workbook()
            List.Add(wb)
            Return wb
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Property Worksheets As New Sheets()
        Private _shownAs As String

        Public Sub New()
            Worksheets.List.Add(New Worksheet() With {.Name = "Sheet1"})
        End Sub

        Public Sub SaveAs(Optional Filename As Object = Nothing, Optional FileFormat As Object = Nothing,
                          Optional Password As Object = Nothing, Optional WriteResPassword As Object = Nothing,
                          Optional ReadOnlyRecommended As Object = Nothing, Optional CreateBackup As Object = Nothing,
                          Optional AccessMode As XlSaveAsAccessMode = XlSaveAsAccessMode.xlNoChange,
                          Optional ConflictResolution As Object = Nothing, Optional AddToMru As Object = Nothing,
                          Optional TextCodepage As Object = Nothing, Optional TextVisualLayout As Object = Nothing,
                          Optional Local As Object = Nothing)
            Dim path As String = Convert.ToString(Filename).Replace("\"c, "/"c)
            Try
                File.WriteAllText(path, ToText(), New UTF8Encoding(False))
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
                Throw New COMException("Cannot save '" & path & "': " & ex.Message, &H800A03EC)
            End Try
        End Sub

        Friend Sub Show()
            If _shownAs Is Nothing Then
                Dim dir As String = Path.Combine(Path.GetTempPath(), "excel")
                Directory.CreateDirectory(dir)
                Dim n As Integer = 0
                For Each f As String In Directory.GetFiles(dir, "book*.txt")
                    Dim k As Integer
                    If Integer.TryParse(Path.GetFileNameWithoutExtension(f).Substring(4), k) Then n = Math.Max(n, k)
                Next
                _shownAs = Path.Combine(dir, "book" & (n + 1) & ".txt")
            End If
            File.WriteAllText(_shownAs, ToText(), New UTF8Encoding(False))
        End Sub

        ' Rows as lines, cells separated by tabs; with more than one sheet each gets a [name] line.
        Private Function ToText() As String
            Dim sb As New StringBuilder()
            For Each ws As Worksheet In Worksheets.List
                If Worksheets.List.Count > 1 Then sb.Append("[" & ws.Name & "]" & vbLf)
                For r As Integer = 1 To ws.MaxRow
                    Dim line As New StringBuilder()
                    For c As Integer = 1 To ws.MaxCol
                        If c > 1 Then line.Append(vbTab)
                        Dim v As Object = ws.GetCell(r, c)
                        If v IsNot Nothing Then
                            line.Append(Convert.ToString(v, CultureInfo.CurrentCulture).Replace(vbTab, " ").Replace(vbCr, " ").Replace(vbLf, " "))
                        End If
                    Next
                    sb.Append(line.ToString().TrimEnd(ControlChars.Tab) & vbLf)
                Next
            Next
            Return sb.ToString()
        End Function
    End Class

    Public Class Sheets
        Friend ReadOnly List As New List(Of Worksheet)

        ' As in the real interop the sheet comes back as Object; Index is 1-based.
        Default Public ReadOnly Property Item(Index As Object) As Object
            Get
                Return List(CInt(Index) - 1)
            End Get
        End Property
    End Class

    Public Class Worksheet
        Private ReadOnly _cells As New Dictionary(Of Long, Object)
        Friend MaxRow, MaxCol As Integer
        Public Property Name As String

        ' Typed Object with a setter so that late-bound `sheet.Range("a1:c5") = array` fills the
        ' cells (real Excel does this through COM); reading gives an Excel.Range.
        Public Property Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Object
            Get
                Dim r1, c1, r2, c2 As Integer
                ParseAddress(Cell1, r1, c1, r2, c2)
                If Cell2 IsNot Nothing Then
                    Dim r3, c3, r4, c4 As Integer
                    ParseAddress(Cell2, r3, c3, r4, c4)
                    r1 = Math.Min(r1, r3) : c1 = Math.Min(c1, c3) : r2 = Math.Max(r2, r4) : c2 = Math.Max(c2, c4)
                End If
                Return New Range(Me, r1, c1, r2 - r1 + 1, c2 - c1 + 1)
            End Get
            Set(value As Object)
                DirectCast(Range(Cell1, Cell2), Range).Value = value
            End Set
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, 1048576, 16384)
            End Get
        End Property

        Friend Function GetCell(r As Integer, c As Integer) As Object
            Dim v As Object = Nothing
            _cells.TryGetValue(CLng(r) << 20 Or c, v)
            Return v
        End Function

        Friend Sub SetCell(r As Integer, c As Integer, v As Object)
            If v Is Nothing OrElse TypeOf v Is DBNull Then
                _cells.Remove(CLng(r) << 20 Or c)
            Else
                _cells(CLng(r) << 20 Or c) = v
            End If
            MaxRow = Math.Max(MaxRow, r) : MaxCol = Math.Max(MaxCol, c)
        End Sub

        ' "A1", "$B$2", "a1:ct6", or another Range.
        Private Shared Sub ParseAddress(a As Object, ByRef r1 As Integer, ByRef c1 As Integer, ByRef r2 As Integer, ByRef c2 As Integer)
            Dim rg As Range = TryCast(a, Range)
            If rg IsNot Nothing Then
                r1 = rg.Row : c1 = rg.Column : r2 = r1 + rg.Rows - 1 : c2 = c1 + rg.Cols - 1
                Return
            End If
            Dim parts() As String = Convert.ToString(a).Replace("$", "").Trim().ToUpperInvariant().Split(":"c)
            ParseCell(parts(0), r1, c1)
            ParseCell(parts(parts.Length - 1), r2, c2)
            If r2 < r1 Then Dim t As Integer = r1 : r1 = r2 : r2 = t
            If c2 < c1 Then Dim t As Integer = c1 : c1 = c2 : c2 = t
        End Sub

        Private Shared Sub ParseCell(s As String, ByRef r As Integer, ByRef c As Integer)
            Dim i As Integer = 0
            c = 0
            While i < s.Length AndAlso i < 3 AndAlso s(i) >= "A"c AndAlso s(i) <= "Z"c
                c = c * 26 + (AscW(s(i)) - AscW("A"c) + 1)
                i += 1
            End While
            If c = 0 OrElse i = s.Length OrElse Not Integer.TryParse(s.Substring(i), r) OrElse r < 1 OrElse r > 1048576 OrElse c > 16384 Then
                Throw New COMException("Exception from HRESULT: 0x800A03EC (bad range '" & s & "')", &H800A03EC)
            End If
        End Sub
    End Class

    Public Class Range
        Private ReadOnly _ws As Worksheet
        Friend ReadOnly Row, Column, Rows, Cols As Integer

        Friend Sub New(ws As Worksheet, r As Integer, c As Integer, nr As Integer, nc As Integer)
            _ws = ws : Row = r : Column = c : Rows = nr : Cols = nc
        End Sub

        ' A single value fills every cell; a 1-D or 2-D array fills from the top left (a dimension of
        ' length 1 repeats); range cells past the array's end get #N/A, as in Excel.
        Public Property Value(Optional RangeValueDataType As Object = Nothing) As Object
            Get
                If Rows = 1 AndAlso Cols = 1 Then Return _ws.GetCell(Row, Column)
                Dim a As Array = Array.CreateInstance(GetType(Object), {Rows, Cols}, {1, 1})
                For r As Integer = 0 To Rows - 1
                    For c As Integer = 0 To Cols - 1
                        a.SetValue(_ws.GetCell(Row + r, Column + c), r + 1, c + 1)
                    Next
                Next
                Return a
            End Get
            Set(value As Object)
                Dim a As Array = TryCast(value, Array)
                For r As Integer = 0 To Rows - 1
                    For c As Integer = 0 To Cols - 1
                        Dim v As Object = value
                        If a IsNot Nothing AndAlso a.Rank = 1 Then
                            Dim j As Integer = Index(a, 0, c)
                            v = If(j < 0, "#N/A", a.GetValue(j))
                        ElseIf a IsNot Nothing Then
                            Dim i As Integer = Index(a, 0, r), j As Integer = Index(a, 1, c)
                            v = If(i < 0 OrElse j < 0, "#N/A", a.GetValue(i, j))
                        End If
                        _ws.SetCell(Row + r, Column + c, v)
                    Next
                Next
            End Set
        End Property

        ' Array index for range offset k along dimension d, or -1 past the end.
        Private Shared Function Index(a As Array, d As Integer, k As Integer) As Integer
            If a.GetLength(d) = 1 Then k = 0
            Return If(k < a.GetLength(d), a.GetLowerBound(d) + k, -1)
        End Function

        ' Cells(row, column) relative to this range, 1-based; a single index counts across rows.
        Default Public Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
            Get
                Dim r As Integer = CInt(RowIndex), c As Integer
                If ColumnIndex Is Nothing Then
                    c = (r - 1) Mod Cols + 1 : r = (r - 1) \ Cols + 1
                Else
                    c = CInt(ColumnIndex)
                End If
                Return New Range(_ws, Row + r - 1, Column + c - 1, 1, 1)
            End Get
            Set(value As Object)
                DirectCast(Item(RowIndex, ColumnIndex), Range).Value = value
            End Set
        End Property

        ' Same size-changed range from the same top left; settable late-bound like Worksheet.Range.
        Public Property Resize(Optional RowSize As Object = Nothing, Optional ColumnSize As Object = Nothing) As Object
            Get
                Return New Range(_ws, Row, Column, If(RowSize Is Nothing, Rows, CInt(RowSize)), If(ColumnSize Is Nothing, Cols, CInt(ColumnSize)))
            End Get
            Set(value As Object)
                DirectCast(Resize(RowSize, ColumnSize), Range).Value = value
            End Set
        End Property
    End Class

End Namespace
