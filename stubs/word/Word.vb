' Stand-in for the Microsoft Word interop assembly (Microsoft.Office.Interop.Word), which cannot be
' had on this machine. No Word runs: a document is the UTF-8 text of its template file (templates
' are plain text with placeholders), held in memory. Find.Execute finds and replaces in that text,
' InlineShapes.AddPicture puts a "[picture: <path>]" marker in it, PrintOut writes the text to the
' stand-in printer, <temp>/word/printed/doc<N>.txt, and Application.Visible = True writes each open
' document to <temp>/word/shown/doc<N>.txt, rewritten whenever it changes while shown (N rising).
' The members have the shapes of the real interop, so code written against this compiles there too.
Option Strict On
Imports System.Collections.Generic
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

Namespace Microsoft.Office.Interop.Word

    ''' <summary>
    ''' The Application owns a Documents list of every open Document: Open adds a document and Close
    ''' removes it. Changed writes the shown copy only while the document is in that list and the
    ''' application is visible. Every edit, whether from Range.Text, Find.Execute or AddPicture,
    ''' goes through Document.SetText, which splices the single Text string and calls Changed. A
    ''' Range is only a pair of offsets into that string, clamped to its current length on each
    ''' read. Unlike Word, where a Range shifts as text is inserted or deleted before it, a Range
    ''' here keeps its raw offsets, so an edit elsewhere changes what another Range covers. NewFile
    ''' numbers files one past the highest doc&lt;N&gt;.txt already in the folder, so numbering
    ''' continues across runs for as long as the temp folder keeps those files.
    ''' </summary>
    Public Enum WdReplace
        wdReplaceNone = 0
        wdReplaceOne = 1
        wdReplaceAll = 2
    End Enum

    Public Enum WdSaveOptions
        wdDoNotSaveChanges = 0
        wdSaveChanges = -1
        wdPromptToSaveChanges = -2
    End Enum

    Public Enum WdFindWrap
        wdFindStop = 0
        wdFindContinue = 1
        wdFindAsk = 2
    End Enum

    Public Class Application
        Private _visible As Boolean
        Public ReadOnly Property Documents As Documents

        Public Sub New()
            Documents = New Documents(Me)
        End Sub

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If value Then
                    For Each d As Document In Documents.List
                        d.Changed()
                    Next
                End If
            End Set
        End Property

        Public Sub Quit(Optional ByRef SaveChanges As Object = Nothing, Optional ByRef OriginalFormat As Object = Nothing,
                        Optional ByRef RouteDocument As Object = Nothing)
            For Each d As Document In Documents.List.ToArray()
                d.Close(SaveChanges)
            Next
        End Sub
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Documents
        Friend ReadOnly App As Application
        Friend ReadOnly List As New List(Of Document)

        Friend Sub New(app As Application)
            Me.App = app
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        ' Reads the file as UTF-8 text; a missing file fails the way Word does (error 5174).
        Public Function Open(ByRef FileName As Object, Optional ByRef ConfirmConversions As Object = Nothing,
                             Optional ByRef [ReadOnly] As Object = Nothing, Optional ByRef AddToRecentFiles As Object = Nothing,
                             Optional ByRef PasswordDocument As Object = Nothing, Optional ByRef PasswordTemplate As Object = Nothing,
                             Optional ByRef Revert As Object = Nothing, Optional ByRef WritePasswordDocument As Object = Nothing,
                             Optional ByRef WritePasswordTemplate As Object = Nothing, Optional ByRef Format As Object = Nothing,
                             Optional ByRef Encoding As Object = Nothing, Optional ByRef Visible As Object = Nothing,
                             Optional ByRef OpenAndRepair As Object = Nothing, Optional ByRef DocumentDirection As Object = Nothing,
                             Optional ByRef NoEncodingDialog As Object = Nothing, Optional ByRef XMLTransform As Object = Nothing) As Document
            Dim path As String = Convert.ToString(FileName).Replace("\"c, "/"c)
            If Not File.Exists(path) Then
                Throw New COMException("Sorry, we couldn't find your file. Was it moved, renamed, or deleted?" & vbCr & "(" & Convert.ToString(FileName) & ")", &H800A1436)
            End If
            Dim d As New Document(App, path, File.ReadAllText(path, System.Text.Encoding.UTF8))
            List.Add(d)
            d.Changed()
            Return d
        End Function
    End Class

    Public Class Document
        Private ReadOnly _app As Application
        Private ReadOnly _path As String
        Private _shownAs As String
        Friend Text As String
        Public ReadOnly Property InlineShapes As InlineShapes

        Friend Sub New(app As Application, path As String, text As String)
            _app = app : _path = path : Me.Text = text
            InlineShapes = New InlineShapes(Me)
        End Sub

        ' The whole text, as a new Range each time.
        Public ReadOnly Property Content As Range
            Get
                Return New Range(Me, 0, Text.Length)
            End Get
        End Property

        ' Prints to the stand-in printer: every call writes a new <temp>/word/printed/doc<N>.txt.
        Public Sub PrintOut(Optional ByRef Background As Object = Nothing, Optional ByRef Append As Object = Nothing,
                            Optional ByRef Range As Object = Nothing, Optional ByRef OutputFileName As Object = Nothing,
                            Optional ByRef From As Object = Nothing, Optional ByRef [To] As Object = Nothing,
                            Optional ByRef Item As Object = Nothing, Optional ByRef Copies As Object = Nothing,
                            Optional ByRef Pages As Object = Nothing, Optional ByRef PageType As Object = Nothing,
                            Optional ByRef PrintToFile As Object = Nothing, Optional ByRef Collate As Object = Nothing,
                            Optional ByRef ActivePrinterMacGX As Object = Nothing, Optional ByRef ManualDuplexPrint As Object = Nothing,
                            Optional ByRef PrintZoomColumn As Object = Nothing, Optional ByRef PrintZoomRow As Object = Nothing,
                            Optional ByRef PrintZoomPaperWidth As Object = Nothing, Optional ByRef PrintZoomPaperHeight As Object = Nothing)
            File.WriteAllText(NewFile("printed"), Text, New UTF8Encoding(False))
        End Sub

        ' wdSaveChanges (or True) writes the text back to the opened file; anything else discards it.
        Public Sub Close(Optional ByRef SaveChanges As Object = Nothing, Optional ByRef OriginalFormat As Object = Nothing,
                         Optional ByRef RouteDocument As Object = Nothing)
            If SaveChanges IsNot Nothing AndAlso Not TypeOf SaveChanges Is System.Reflection.Missing AndAlso CInt(SaveChanges) = WdSaveOptions.wdSaveChanges Then
                File.WriteAllText(_path, Text, New UTF8Encoding(False))
            End If
            _app.Documents.List.Remove(Me)
        End Sub

        Friend Sub SetText(start As Integer, [end] As Integer, s As String)
            Text = Text.Substring(0, start) & s & Text.Substring([end])
            Changed()
        End Sub

        ' Keeps <temp>/word/shown/doc<N>.txt up to date while the application is visible.
        Friend Sub Changed()
            If Not _app.Visible OrElse Not _app.Documents.List.Contains(Me) Then Return
            If _shownAs Is Nothing Then _shownAs = NewFile("shown")
            File.WriteAllText(_shownAs, Text, New UTF8Encoding(False))
        End Sub

        Private Shared Function NewFile(folder As String) As String
            Dim dir As String = Path.Combine(Path.GetTempPath(), "word", folder)
            Directory.CreateDirectory(dir)
            Dim n As Integer = 0
            For Each f As String In Directory.GetFiles(dir, "doc*.txt")
                Dim k As Integer
                If Integer.TryParse(Path.GetFileNameWithoutExtension(f).Substring(3), k) Then n = Math.Max(n, k)
            Next
            Return Path.Combine(dir, "doc" & (n + 1) & ".txt")
        End Function
    End Class

    Public Class Range
        Friend ReadOnly Doc As Document
        Private _start, _end As Integer

        Friend Sub New(doc As Document, start As Integer, [end] As Integer)
            Me.Doc = doc : _start = start : _end = [end]
        End Sub

        Public Property Start As Integer
            Get
                Return Math.Max(0, Math.Min(_start, Doc.Text.Length))
            End Get
            Set(value As Integer)
                _start = value
            End Set
        End Property

        Public Property [End] As Integer
            Get
                Return Math.Max(Start, Math.Min(_end, Doc.Text.Length))
            End Get
            Set(value As Integer)
                _end = value
            End Set
        End Property

        Public Property Text As String
            Get
                Return Doc.Text.Substring(Start, [End] - Start)
            End Get
            Set(value As String)
                Dim s As Integer = Start
                If value Is Nothing Then value = ""
                Doc.SetText(s, [End], value)
                _start = s : _end = s + value.Length
            End Set
        End Property

        Public ReadOnly Property Find As Find
            Get
                Return New Find(Me)
            End Get
        End Property
    End Class

    Public Class Find
        Private ReadOnly _range As Range

        Friend Sub New(range As Range)
            _range = range
        End Sub

        ' Searches the range's text (case-insensitive unless MatchCase). Without a replace a match
        ' narrows the range to it, as in Word. ReplaceWith knows ^p, ^t, ^& and ^^. Wildcards,
        ' sounds-like, word forms, Forward, Wrap and Format are accepted and ignored. Unlike Word,
        ' find and replace texts longer than 255 characters are accepted.
        Public Function Execute(Optional ByRef FindText As Object = Nothing, Optional ByRef MatchCase As Object = Nothing,
                                Optional ByRef MatchWholeWord As Object = Nothing, Optional ByRef MatchWildcards As Object = Nothing,
                                Optional ByRef MatchSoundsLike As Object = Nothing, Optional ByRef MatchAllWordForms As Object = Nothing,
                                Optional ByRef Forward As Object = Nothing, Optional ByRef Wrap As Object = Nothing,
                                Optional ByRef Format As Object = Nothing, Optional ByRef ReplaceWith As Object = Nothing,
                                Optional ByRef Replace As Object = Nothing, Optional ByRef MatchKashida As Object = Nothing,
                                Optional ByRef MatchDiacritics As Object = Nothing, Optional ByRef MatchAlefHamza As Object = Nothing,
                                Optional ByRef MatchControl As Object = Nothing) As Boolean
            Dim what As String = Str(FindText), mode As Integer = If(Given(Replace), CInt(Replace), 0)
            Dim repl As String = Str(ReplaceWith)
            If what.Length = 0 Then Return False
            Dim cmp As StringComparison = If(Given(MatchCase) AndAlso CBool(MatchCase), StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
            Dim whole As Boolean = Given(MatchWholeWord) AndAlso CBool(MatchWholeWord)
            Dim start As Integer = _range.Start, [end] As Integer = _range.End, found As Boolean = False
            Do
                Dim text As String = _range.Doc.Text
                Dim i As Integer = text.IndexOf(what, start, [end] - start, cmp)
                While i >= 0 AndAlso whole AndAlso Not IsWord(text, i, what.Length)
                    i = If(i + 1 + what.Length > [end], -1, text.IndexOf(what, i + 1, [end] - i - 1, cmp))
                End While
                If i < 0 Then Exit Do
                found = True
                If mode = WdReplace.wdReplaceNone Then
                    _range.Start = i : _range.End = i + what.Length
                    Return True
                End If
                Dim s As String = Expand(repl, text.Substring(i, what.Length))
                _range.Doc.SetText(i, i + what.Length, s)
                [end] += s.Length - what.Length
                start = i + s.Length
                If mode = WdReplace.wdReplaceOne Then
                    _range.Start = i : _range.End = start
                    Return True
                End If
            Loop
            If found Then _range.End = [end]
            Return found
        End Function

        Private Shared Function Given(o As Object) As Boolean
            Return o IsNot Nothing AndAlso Not TypeOf o Is System.Reflection.Missing
        End Function

        Private Shared Function Str(o As Object) As String
            Return If(Given(o), Convert.ToString(o), "")
        End Function

        Private Shared Function IsWord(t As String, i As Integer, n As Integer) As Boolean
            Return (i = 0 OrElse Not Char.IsLetterOrDigit(t(i - 1))) AndAlso (i + n = t.Length OrElse Not Char.IsLetterOrDigit(t(i + n)))
        End Function

        Private Shared Function Expand(repl As String, hit As String) As String
            Return repl.Replace("^^", ChrW(1)).Replace("^p", Environment.NewLine).Replace("^t", vbTab) _
                       .Replace("^&", hit).Replace(ChrW(1), "^")
        End Function
    End Class

    Public Class InlineShapes
        Private ReadOnly _doc As Document
        Private ReadOnly _list As New List(Of InlineShape)

        Friend Sub New(doc As Document)
            _doc = doc
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        ' Puts "[picture: <FileName>]" in place of Range (Range's text is replaced, as in Word), or
        ' on a line of its own at the end of the document when no Range is given.
        Public Function AddPicture(FileName As String, Optional ByRef LinkToFile As Object = Nothing,
                                   Optional ByRef SaveWithDocument As Object = Nothing, Optional ByRef Range As Object = Nothing) As InlineShape
            If Not File.Exists(FileName.Replace("\"c, "/"c)) Then
                Throw New COMException("The picture file could not be found." & vbCr & "(" & FileName & ")", &H80004005)
            End If
            Dim mark As String = "[picture: " & FileName & "]"
            Dim r As Range = TryCast(Range, Range)
            If r Is Nothing Then
                Dim t As String = _doc.Text
                r = New Range(_doc, t.Length, t.Length)
                If t.Length > 0 AndAlso Not t.EndsWith(vbLf) AndAlso Not t.EndsWith(vbCr) Then mark = Environment.NewLine & mark
                mark &= Environment.NewLine
            Else
                r = New Range(_doc, r.Start, r.End)
            End If
            r.Text = mark
            Dim shape As New InlineShape(r)
            _list.Add(shape)
            Return shape
        End Function
    End Class

    Public Class InlineShape
        Public ReadOnly Property Range As Range
        Public Property Width As Single
        Public Property Height As Single

        Friend Sub New(range As Range)
            Me.Range = range
        End Sub
    End Class

End Namespace
