' Stand-in for the Jet 4.0 OLE DB provider (System.Data.OleDb), handing on to SQLite through
' Mono.Data.Sqlite; the Jet database password is ignored. This file turns the Jet SQL the program
' sends into SQLite SQL: positional ? and @name parameters, SELECT TOP n, order-free BETWEEN,
' @@IDENTITY, Jet DDL types (COUNTER, IDENTITY(seed,inc), memo, bit...) and the ALTER TABLE forms
' that SQLite can only do by rebuilding the table.
Option Strict On
Option Explicit On
Imports System
Imports System.Collections.Generic
Imports System.Text.RegularExpressions

Namespace Global.System.Data.OleDb

  Friend NotInheritable Class JetSql
    Public Sql As String            ' SQLite text; parameters are named @p0, @p1, ... by position
    Public ParamCount As Integer    ' how many positional parameters the statement uses
    Public Counter As Boolean       ' a COUNTER column: CREATE TABLE seeds it from Seed
    Public Seed As Long = 1
    Public Table As String          ' the table of a CREATE TABLE
    Public AddTable As String       ' ALTER TABLE t ADD|ALTER COLUMN c: checked against the table first
    Public AddColumn As String
    Public Alter As Boolean         ' ALTER COLUMN: c must be there
    Public Rebuild As String        ' ALTER COLUMN, or ADD COLUMN ... COUNTER: c's new definition (SQLite can do neither in place)

    Private Const IgnoreCase As StringComparison = StringComparison.OrdinalIgnoreCase
    Private Const NameRx As String = "\[[^\]]+\]|`[^`]+`|""[^""]+""|[\w.]+"
    Private Shared ReadOnly NotFunc As String() = {"AND", "OR", "NOT", "WHERE", "ON", "HAVING", "SELECT", "WHEN", "THEN", "ELSE", "BY", "IN", "IS", "LIKE", "BETWEEN", "SET", "VALUES", "AS"}

    Public Shared Function Translate(jet As String) As JetSql
      Dim r As New JetSql, tk As List(Of String) = Tokens(If(jet, ""))
      ' 1. parameters and @@IDENTITY; a ";" may only end the statement
      For i As Integer = 0 To tk.Count - 1
        Dim t As String = tk(i)
        If t = ";" Then
          For k As Integer = i + 1 To tk.Count - 1
            If tk(k).Trim() <> "" Then Throw New OleDbException("Characters found after end of SQL statement.")
          Next
          tk.RemoveRange(i, tk.Count - i)
          Exit For
        ElseIf t = "?" OrElse (t.StartsWith("@") AndAlso Not t.StartsWith("@@")) Then
          tk(i) = "@p" & r.ParamCount
          r.ParamCount += 1
        ElseIf String.Equals(t, "@@IDENTITY", IgnoreCase) Then
          tk(i) = "last_insert_rowid()"
        End If
      Next
      ' 2. SELECT [DISTINCT] TOP n ... -> SELECT ... LIMIT n (at the end of that select)
      Dim j As Integer = 0
      While j < tk.Count
        If Kw(tk(j), "SELECT") Then
          Dim a As Integer = NextTok(tk, j)
          If a >= 0 AndAlso (Kw(tk(a), "DISTINCT") OrElse Kw(tk(a), "ALL")) Then a = NextTok(tk, a)
          Dim b As Integer = If(a >= 0 AndAlso Kw(tk(a), "TOP"), NextTok(tk, a), -1)
          If b >= 0 AndAlso Regex.IsMatch(tk(b), "^\d+$") Then
            Dim d As Integer = 0, e As Integer = b + 1
            While e < tk.Count
              If tk(e) = "(" Then
                d += 1
              ElseIf tk(e) = ")" Then
                If d = 0 Then Exit While
                d -= 1
              ElseIf d = 0 AndAlso Kw(tk(e), "UNION") Then
                Exit While
              End If
              e += 1
            End While
            tk.Insert(e, " LIMIT " & tk(b) & " ")
            tk.RemoveRange(a, b - a + 1)
          End If
        End If
        j += 1
      End While
      ' 3. x [NOT] BETWEEN a AND b: Jet takes the bounds in either order
      j = 0
      While j < tk.Count
        If Kw(tk(j), "BETWEEN") Then
          Dim x1 As Integer = PrevTok(tk, j), neg As Boolean = False
          If x1 >= 0 AndAlso Kw(tk(x1), "NOT") Then neg = True : x1 = PrevTok(tk, x1)
          Dim k As Integer = j + 1, d As Integer = 0
          While k < tk.Count AndAlso Not (d = 0 AndAlso Kw(tk(k), "AND"))
            If tk(k) = "(" Then d += 1
            If tk(k) = ")" Then d -= 1
            k += 1
          End While
          If x1 >= 0 AndAlso k < tk.Count Then
            Dim xs As Integer = OperandStart(tk, x1), b1 As Integer = OperandEnd(tk, k + 1)
            Dim x As String = Join(tk, xs, x1), lo As String = Join(tk, j + 1, k - 1), hi As String = Join(tk, k + 1, b1)
            Dim s As String = "(" & x & " BETWEEN " & lo & " AND " & hi & " OR " & x & " BETWEEN " & hi & " AND " & lo & ")"
            tk.RemoveRange(xs, b1 - xs + 1)
            tk.Insert(xs, If(neg, "NOT ", "") & s)
            j = xs
          End If
        End If
        j += 1
      End While
      r.Sql = String.Concat(tk).Trim()
      If r.Sql = "" Then Throw New OleDbException("Invalid SQL statement; expected 'DELETE', 'INSERT', 'PROCEDURE', 'SELECT', or 'UPDATE'.")
      Ddl(r)
      Return r
    End Function

    ' CREATE TABLE and ALTER TABLE: Jet column types become SQLite ones.
    Private Shared Sub Ddl(r As JetSql)
      Const O As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline
      Dim m As Match = Regex.Match(r.Sql, "^CREATE\s+TABLE\s+(" & NameRx & ")\s*\((.*)\)$", O)
      If m.Success Then
        Dim defs As New List(Of String), tbl As String = Unq(m.Groups(1).Value)
        For Each d As String In SplitTop(m.Groups(2).Value)
          defs.Add(Column(d, r))
        Next
        r.Table = tbl
        r.Sql = "CREATE TABLE " & m.Groups(1).Value & " (" & String.Join(", ", defs) & ")"
        Return
      End If
      m = Regex.Match(r.Sql, "^ALTER\s+TABLE\s+(" & NameRx & ")\s+(ADD|ALTER)(\s+COLUMN)?\s+(.*)$", O)
      If Not m.Success Then Return
      Dim def As String = m.Groups(4).Value.Trim(), col As String = ColumnName(def)
      If Regex.IsMatch(def, "^(CONSTRAINT|PRIMARY|UNIQUE|FOREIGN|CHECK)\b", O) Then Return
      r.AddTable = Unq(m.Groups(1).Value) : r.AddColumn = col
      r.Alter = m.Groups(2).Value.ToUpperInvariant() = "ALTER"
      Dim cd As String = Column(def, r)
      r.Sql = "ALTER TABLE " & m.Groups(1).Value & " ADD COLUMN " & cd
      If r.Alter OrElse r.Counter Then r.Rebuild = cd
    End Sub

    ' The table's CREATE TABLE text (as SQLite keeps it) for the rebuilt table, named name: the
    ' altered column's definition replaced, or the new column added at the end.
    Friend Function Recreate(create As String, name As String) As String
      Dim m As Match = Regex.Match(create, "^CREATE\s+TABLE\s+(" & NameRx & ")\s*\((.*)\)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
      Dim defs As List(Of String) = SplitTop(m.Groups(2).Value)
      If Alter Then
        defs(defs.FindIndex(Function(d) String.Equals(ColumnName(d), AddColumn, IgnoreCase))) = Rebuild
      Else
        defs.Add(Rebuild)
      End If
      Return "CREATE TABLE " & name & " (" & String.Join(", ", defs) & ")"
    End Function

    ' The (unquoted) name a column definition starts with.
    Private Shared Function ColumnName(def As String) As String
      Return Unq(Regex.Match(def.Trim(), "^(" & NameRx & ")").Value)
    End Function

    ' One column definition: name type[(n[,m])] rest
    Private Shared Function Column(def As String, r As JetSql) As String
      Const O As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline
      def = def.Trim()
      Dim m As Match = Regex.Match(def, "^(" & NameRx & ")\s+([A-Za-z]\w*)\s*(\(\s*\d+\s*(?:,\s*\d+\s*)?\))?(.*)$", O)
      If Not m.Success OrElse Regex.IsMatch(def, "^(CONSTRAINT|PRIMARY|UNIQUE|FOREIGN|CHECK)\b", O) _
        OrElse Regex.IsMatch(m.Groups(4).Value, "\bAUTOINCREMENT\b", O) Then Return def
      Dim nm As String = m.Groups(1).Value, args As String = m.Groups(3).Value, rest As String = " " & m.Groups(4).Value.Trim(), ty As String
      Select Case m.Groups(2).Value.ToLowerInvariant()
        Case "counter", "autoincrement", "identity"
          Dim sm As Match = Regex.Match(args & " " & rest, "\(\s*(\d+)\s*,")
          r.Counter = True : r.Seed = If(sm.Success, CLng(sm.Groups(1).Value), 1L)
          rest = Regex.Replace(rest, "\bIDENTITY\s*\([^)]*\)|(\bCONSTRAINT\s+\S+\s+)?\bPRIMARY\s+KEY\b|\bNOT\s+NULL\b", "", O)
          Return (nm & " INTEGER PRIMARY KEY AUTOINCREMENT" & rest).Trim()
        Case "memo", "note", "longtext", "longchar", "ntext", "text"
          ty = "TEXT"
        Case "string", "alphanumeric"
          ty = "varchar" & args
        Case "varchar", "nvarchar", "char", "nchar", "character"
          ty = m.Groups(2).Value & args
        Case "int", "integer", "long", "int4", "integer4"
          Return Num(nm, "int", rest)
        Case "smallint", "short", "int2", "integer2"
          Return Num(nm, "smallint", rest)
        Case "byte", "tinyint", "integer1"
          Return Num(nm, "tinyint", rest)
        Case "double", "float", "float8", "ieeedouble", "number", "real", "single", "float4", "ieeesingle"
          Return Num(nm, "double", rest)
        Case "currency", "money", "numeric", "decimal", "dec"
          Return Num(nm, m.Groups(2).Value & args, rest)
        Case "bit", "yesno", "logical", "logical1", "boolean", "bool"
          Return (nm & " bit" & If(Regex.IsMatch(rest, "\bDEFAULT\b", O), "", " DEFAULT 0") & rest).Trim()
        Case "datetime", "date", "time", "timestamp"
          Return (nm & " datetime" & rest).Trim()
        Case "image", "longbinary", "oleobject", "general", "binary", "varbinary", "blob"
          Return (nm & " blob" & rest).Trim()
        Case Else
          Return def
      End Select
      ' text: Jet compares text without regard to case
      Return (nm & " " & ty & If(Regex.IsMatch(rest, "\bCOLLATE\b", O), "", " COLLATE NOCASE") & rest).Trim()
    End Function

    ' Numbers: like Jet, refuse text that is not a number ("Data type mismatch").
    Private Shared Function Num(nm As String, ty As String, rest As String) As String
      If Regex.IsMatch(rest, "\bCHECK\b", RegexOptions.IgnoreCase) Then Return (nm & " " & ty & rest).Trim()
      Return (nm & " " & ty & rest).Trim() & " CHECK (typeof(" & nm & ") IN ('integer','real','null'))"
    End Function

    ' Tokens: whitespace (and -- comments), 'strings', "names", [names], `names`, words, numbers,
    ' parameters, operators.
    Private Shared Function Tokens(s As String) As List(Of String)
      Dim r As New List(Of String), i As Integer = 0
      While i < s.Length
        Dim c As Char = s(i), j As Integer = i + 1
        If Char.IsWhiteSpace(c) Then
          While j < s.Length AndAlso Char.IsWhiteSpace(s(j)) : j += 1 : End While
        ElseIf c = "-"c AndAlso j < s.Length AndAlso s(j) = "-"c Then
          j = s.IndexOf(ChrW(10), i) : If j < 0 Then j = s.Length
          r.Add(" ") : i = j : Continue While
        ElseIf c = "'"c OrElse c = """"c OrElse c = "`"c OrElse c = "["c Then
          Dim e As Char = If(c = "["c, "]"c, c)
          Do
            While j < s.Length AndAlso s(j) <> e : j += 1 : End While
            j = Math.Min(j + 1, s.Length)
            If c = "["c OrElse j >= s.Length OrElse s(j) <> e Then Exit Do
            j += 1 ' doubled quote inside the literal
          Loop
        ElseIf c = "@"c OrElse c = "_"c OrElse Char.IsLetterOrDigit(c) Then
          While j < s.Length AndAlso (Char.IsLetterOrDigit(s(j)) OrElse s(j) = "_"c OrElse s(j) = "@"c OrElse (Char.IsDigit(c) AndAlso s(j) = "."c))
            j += 1
          End While
        ElseIf j < s.Length AndAlso "<>!=|".IndexOf(c) >= 0 AndAlso "<>=|".IndexOf(s(j)) >= 0 Then
          j += 1
        End If
        r.Add(s.Substring(i, j - i))
        i = j
      End While
      Return r
    End Function

    Private Shared Function Kw(t As String, w As String) As Boolean
      Return String.Equals(t, w, IgnoreCase)
    End Function

    Private Shared Function IsName(t As String) As Boolean
      Return t.Length > 0 AndAlso (Char.IsLetter(t(0)) OrElse t(0) = "_"c) AndAlso Array.IndexOf(NotFunc, t.ToUpperInvariant()) < 0
    End Function

    Private Shared Function NextTok(tk As List(Of String), i As Integer) As Integer
      i += 1
      While i < tk.Count AndAlso tk(i).Trim() = "" : i += 1 : End While
      Return If(i < tk.Count, i, -1)
    End Function

    Private Shared Function PrevTok(tk As List(Of String), i As Integer) As Integer
      i -= 1
      While i >= 0 AndAlso tk(i).Trim() = "" : i -= 1 : End While
      Return i
    End Function

    ' Index of the matching bracket, walking forward from "(" (dir 1) or back from ")" (dir -1).
    Private Shared Function MatchingBracket(tk As List(Of String), i As Integer, dir As Integer) As Integer
      Dim d As Integer = 0
      While i >= 0 AndAlso i < tk.Count
        If tk(i) = "(" Then d += dir
        If tk(i) = ")" Then d -= dir
        If d = 0 Then Return i
        i += dir
      End While
      Return If(dir > 0, tk.Count - 1, 0)
    End Function

    Private Shared ReadOnly Ops As String() = {"+", "-", "*", "/", "%", "||", "&"}

    ' First token of the operand that ends at token i: [-]a[.b], (group), f(group), joined by + - * / ...
    Private Shared Function OperandStart(tk As List(Of String), i As Integer) As Integer
      Do
        If tk(i) = ")" Then
          i = MatchingBracket(tk, i, -1)
          Dim p As Integer = PrevTok(tk, i)
          If p >= 0 AndAlso IsName(tk(p)) Then i = p
        Else
          Dim q As Integer = PrevTok(tk, i)
          While q > 0 AndAlso tk(q) = "." AndAlso PrevTok(tk, q) >= 0
            i = PrevTok(tk, q) : q = PrevTok(tk, i)
          End While
        End If
        Dim o As Integer = PrevTok(tk, i), b As Integer = If(o >= 0, PrevTok(tk, o), -1)
        If o < 0 OrElse Array.IndexOf(Ops, tk(o)) < 0 Then Return i
        If b < 0 OrElse Not (tk(b) = ")" OrElse IsName(tk(b)) OrElse "'[`@0123456789".IndexOf(tk(b)(0)) >= 0) Then Return o ' sign
        i = b
      Loop
    End Function

    ' Last token of the operand that starts at (or after) token i.
    Private Shared Function OperandEnd(tk As List(Of String), i As Integer) As Integer
      If tk(i).Trim() = "" Then i = NextTok(tk, i)
      Do
        If i < 0 Then Return tk.Count - 1
        If (tk(i) = "-" OrElse tk(i) = "+") AndAlso NextTok(tk, i) >= 0 Then i = NextTok(tk, i)
        Dim n As Integer = NextTok(tk, i)
        If tk(i) = "(" Then
          i = MatchingBracket(tk, i, 1)
        ElseIf n >= 0 AndAlso tk(n) = "(" AndAlso IsName(tk(i)) Then
          i = MatchingBracket(tk, n, 1)
        Else
          While n >= 0 AndAlso tk(n) = "." AndAlso NextTok(tk, n) >= 0
            i = NextTok(tk, n) : n = NextTok(tk, i)
          End While
        End If
        n = NextTok(tk, i)
        If n < 0 OrElse Array.IndexOf(Ops, tk(n)) < 0 OrElse NextTok(tk, n) < 0 Then Return i
        i = NextTok(tk, n)
      Loop
    End Function

    Private Shared Function Join(tk As List(Of String), a As Integer, b As Integer) As String
      Return String.Concat(tk.GetRange(a, b - a + 1)).Trim()
    End Function

    ' Splits at top-level commas (not inside brackets or quotes).
    Private Shared Function SplitTop(s As String) As List(Of String)
      Dim r As New List(Of String), d As Integer = 0, q As Char = ChrW(0), st As Integer = 0
      For i As Integer = 0 To s.Length - 1
        Dim c As Char = s(i)
        If q <> ChrW(0) Then
          If c = q Then q = ChrW(0)
        ElseIf c = "'"c OrElse c = "`"c OrElse c = """"c Then
          q = c
        ElseIf c = "["c Then
          q = "]"c
        ElseIf c = "("c Then
          d += 1
        ElseIf c = ")"c Then
          d -= 1
        ElseIf c = ","c AndAlso d = 0 Then
          r.Add(s.Substring(st, i - st)) : st = i + 1
        End If
      Next
      r.Add(s.Substring(st))
      Return r
    End Function

    Friend Shared Function Unq(n As String) As String
      Return n.Trim().Trim("["c, "]"c, "`"c, """"c)
    End Function
  End Class
End Namespace
