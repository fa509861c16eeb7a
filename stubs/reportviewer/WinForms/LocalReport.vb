' ReportViewer stand-in: LocalReport. Loads the .rdlc report definition embedded in the program,
' checks the parameters and data sources it is given against that definition, and renders the
' report as plain text. Expressions understood: plain literal text, ="literal",
' =Parameters!Name.Value and =Fields!Name.Value (the latter only inside a Tablix). Anything else in
' a definition is refused when the definition is loaded.
Option Strict On

Imports System.Collections
Imports System.ComponentModel
Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml
Imports System.Xml.Linq

Namespace Microsoft.Reporting.WinForms

    Public Class LocalReport
        Private Shared ReadOnly ExprRx As New Regex(
            "^=\s*(?:(?<kind>Parameters|Fields)!(?<name>\w+)\.Value|""(?<lit>(?:[^""]|"""")*)"")\s*$",
            RegexOptions.IgnoreCase)

        Private _resource As String
        Private _def As XElement
        Private ReadOnly _values As New Dictionary(Of String, String())(StringComparer.Ordinal)
        Private ReadOnly _dataSources As New ReportDataSourceCollection()

        Public ReadOnly Property DataSources As ReportDataSourceCollection
            Get
                Return _dataSources
            End Get
        End Property

        ''' <summary>Manifest resource name of the report, e.g. "lorlavo.Report_1.rdlc". Changing it
        ''' drops the loaded definition and the parameter values set for it.</summary>
        Public Property ReportEmbeddedResource As String
            Get
                Return _resource
            End Get
            Set(value As String)
                If Not String.Equals(value, _resource, StringComparison.Ordinal) Then
                    _resource = value
                    _def = Nothing
                    _values.Clear()
                End If
            End Set
        End Property

        Public Sub SetParameters(parameter As ReportParameter)
            SetParameters(New ReportParameter() {parameter})
        End Sub

        ''' <summary>Refuses (LocalProcessingException) any name the report does not declare, and
        ''' values the declaration does not allow; nothing is stored unless all are accepted.</summary>
        Public Sub SetParameters(parameters As IEnumerable(Of ReportParameter))
            If parameters Is Nothing Then Throw New ArgumentNullException(NameOf(parameters))
            Dim def = Definition()
            Dim accepted As New List(Of KeyValuePair(Of String, String()))
            For Each p In parameters
                If p Is Nothing Then Throw New ArgumentNullException(NameOf(parameters))
                Dim decl = FindParameter(def, p.Name)
                If decl Is Nothing Then
                    Throw New LocalProcessingException("An attempt was made to set the report parameter '" &
                        p.Name & "', which is not defined in the report '" & _resource & "'.")
                End If
                Dim vals(p.Values.Count - 1) As String
                p.Values.CopyTo(vals, 0)
                CheckValue(decl, vals)
                accepted.Add(New KeyValuePair(Of String, String())(p.Name, vals))
            Next
            For Each kv In accepted
                _values(kv.Key) = kv.Value
            Next
        End Sub

        ''' <summary>Renders the report as text: each textbox on its own line (empty ones left
        ''' out), each Tablix row as its cells joined by " | ", detail rows once per data row.</summary>
        Friend Function Render() As String
            ' Unlike the library's LocalReport.Render, which takes a format such as "PDF" and
            ' returns the output as a byte array, this stub's Render takes no format and returns
            ' plain text.
            Dim def = Definition()
            For Each ds In Desc(def, "DataSet")
                Dim name = CStr(ds.Attribute("Name"))
                If _dataSources(name) Is Nothing Then
                    Throw New LocalProcessingException(
                        "A data source instance has not been supplied for the data source '" & name & "'.")
                End If
            Next
            For Each decl In Desc(def, "ReportParameter")
                ParamValues(decl)
            Next
            Dim lines As New List(Of String)
            For Each section In {"PageHeader", "Body", "PageFooter"}
                For Each e In Desc(def, section)
                    RenderItems(El(e, "ReportItems"), lines)
                Next
            Next
            Return String.Join(ControlChars.CrLf, lines)
        End Function

        Private Sub RenderItems(items As XElement, lines As List(Of String))
            If items Is Nothing Then Return
            For Each item In items.Elements()
                Select Case item.Name.LocalName
                    Case "Textbox"
                        Dim t = TextOf(item, Nothing, Nothing, False)
                        If t.Length > 0 Then lines.Add(t)
                    Case "Rectangle"
                        RenderItems(El(item, "ReportItems"), lines)
                    Case "Tablix"
                        RenderTablix(item, lines)
                End Select
            Next
        End Sub

        Private Sub RenderTablix(tablix As XElement, lines As List(Of String))
            Dim dsName = ElValue(tablix, "DataSetName")
            Dim fields = FieldsOf(dsName)
            Dim rows = RowsOf(_dataSources(dsName).Value)
            Dim members = Els(El(El(tablix, "TablixRowHierarchy"), "TablixMembers"), "TablixMember").ToList()
            Dim tablixRows = Els(El(El(tablix, "TablixBody"), "TablixRows"), "TablixRow").ToList()
            For i = 0 To tablixRows.Count - 1
                Dim cells = Desc(tablixRows(i), "Textbox").ToList()
                ' The library groups rows by each Group's expressions and applies the tablix's
                ' sorting and filters. This stub reads none of them. A Group only marks the row to
                ' repeat once per data row, in source order.
                Dim isDetail = i < members.Count AndAlso Desc(members(i), "Group").Any()
                Dim scope = If(isDetail, rows, New List(Of IDictionary(Of String, Object)) From {rows.FirstOrDefault()})
                For Each row In scope
                    lines.Add(String.Join(" | ", cells.Select(Function(c) TextOf(c, fields, row, False))))
                Next
            Next
        End Sub

        ' Text of a textbox: the text runs of each paragraph, paragraphs on separate lines.
        Private Function TextOf(textbox As XElement, fields As Dictionary(Of String, String),
                                row As IDictionary(Of String, Object), checkOnly As Boolean) As String
            Dim where = CStr(textbox.Attribute("Name"))
            Return String.Join(ControlChars.CrLf, Desc(textbox, "Paragraph").Select(
                Function(p) String.Concat(Desc(p, "TextRun").Select(
                    Function(r) Eval(ElValue(r, "Value"), where, fields, row, checkOnly)))))
        End Function

        Private Function Eval(expr As String, where As String, fields As Dictionary(Of String, String),
                              row As IDictionary(Of String, Object), checkOnly As Boolean) As String
            If expr Is Nothing Then Return ""
            If Not expr.StartsWith("=", StringComparison.Ordinal) Then Return expr
            Dim m = ExprRx.Match(expr)
            ' In the library, report expressions are Visual Basic expressions, so operators,
            ' function calls and concatenation work. This stub accepts only a quoted literal or a
            ' single Parameters! or Fields! reference, and throws on anything else.
            If Not m.Success Then
                Throw New LocalProcessingException("The Value expression for the text box '" & where &
                    "' is not supported by this report viewer stand-in: " & expr)
            End If
            If m.Groups("lit").Success Then Return m.Groups("lit").Value.Replace("""""", """")
            Dim name = m.Groups("name").Value
            If m.Groups("kind").Value.Equals("Parameters", StringComparison.OrdinalIgnoreCase) Then
                Dim decl = FindParameter(_def, name)
                If decl Is Nothing Then
                    Throw New LocalProcessingException("The Value expression for the text box '" & where &
                        "' refers to a nonexistent report parameter '" & name & "'.")
                End If
                Return If(checkOnly, "", String.Join(", ", ParamValues(decl).Select(Function(s) If(s, ""))))
            End If
            If fields Is Nothing OrElse Not fields.ContainsKey(name) Then
                Throw New LocalProcessingException("The Value expression for the text box '" & where &
                    "' refers to the field '" & name & "', which is not a field of the data set of the data region containing it.")
            End If
            Dim v As Object = Nothing
            If checkOnly OrElse row Is Nothing OrElse Not row.TryGetValue(fields(name), v) Then Return ""
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return ""
            Return Convert.ToString(v, CultureInfo.CurrentCulture)
        End Function

        ' The loaded definition; loading checks every expression and Tablix data set reference.
        Private Function Definition() As XElement
            If _def IsNot Nothing Then Return _def
            If String.IsNullOrEmpty(_resource) Then
                Throw New LocalProcessingException("The report definition has not been specified (ReportEmbeddedResource is empty).")
            End If
            Dim stream = FindResource(_resource)
            If stream Is Nothing Then
                Throw New LocalProcessingException("The report definition '" & _resource & "' is not an embedded resource of the program.")
            End If
            Dim root As XElement
            Try
                Using stream
                    root = XDocument.Load(stream).Root
                End Using
            Catch ex As XmlException
                Throw New LocalProcessingException("The report definition '" & _resource & "' is not valid XML: " & ex.Message)
            End Try
            If root.Name.LocalName <> "Report" Then
                Throw New LocalProcessingException("The report definition '" & _resource & "' has no Report root element.")
            End If
            _def = root
            Try
                For Each textbox In Desc(root, "Textbox")
                    Dim tablix = textbox.Ancestors().FirstOrDefault(Function(a) a.Name.LocalName = "Tablix")
                    TextOf(textbox, If(tablix Is Nothing, Nothing, FieldsOf(ElValue(tablix, "DataSetName"))), Nothing, True)
                Next
            Catch
                _def = Nothing
                Throw
            End Try
            Return _def
        End Function

        ' Field name -> DataField (column) name of a data set the report declares.
        Private Function FieldsOf(dataSetName As String) As Dictionary(Of String, String)
            Dim ds = Desc(_def, "DataSet").FirstOrDefault(Function(d) CStr(d.Attribute("Name")) = dataSetName)
            If ds Is Nothing Then
                Throw New LocalProcessingException("A data region refers to the data set '" & dataSetName &
                    "', which is not defined in the report '" & _resource & "'.")
            End If
            Dim result As New Dictionary(Of String, String)(StringComparer.Ordinal)
            For Each f In Els(El(ds, "Fields"), "Field")
                result(CStr(f.Attribute("Name"))) = If(ElValue(f, "DataField"), CStr(f.Attribute("Name")))
            Next
            Return result
        End Function

        ' Values set for a parameter, else its literal default values; none at all is an error.
        Private Function ParamValues(decl As XElement) As String()
            Dim name = CStr(decl.Attribute("Name"))
            Dim vals As String() = Nothing
            If _values.TryGetValue(name, vals) Then Return vals
            Dim defaults = El(decl, "DefaultValue")
            ' The library evaluates default values that are expressions. This stub returns each
            ' Value element's text as it stands, so a default such as =Today() comes back as that
            ' literal string.
            If defaults IsNot Nothing Then Return Els(El(defaults, "Values"), "Value").Select(Function(v) v.Value).ToArray()
            Throw New LocalProcessingException("The '" & name & "' parameter is missing a value.")
        End Function

        Private Shared Sub CheckValue(decl As XElement, vals As String())
            Dim name = CStr(decl.Attribute("Name"))
            If vals.Length > 1 AndAlso Not Flag(decl, "MultiValue") Then
                Throw New LocalProcessingException("The report parameter '" & name & "' takes one value, but " & vals.Length & " were given.")
            End If
            For Each v In vals
                If v Is Nothing AndAlso Not Flag(decl, "Nullable") Then
                    Throw New LocalProcessingException("The value provided for the report parameter '" & name & "' is not valid: it may not be null.")
                End If
                If v IsNot Nothing AndAlso v.Length = 0 AndAlso Not Flag(decl, "AllowBlank") Then
                    Throw New LocalProcessingException("The value provided for the report parameter '" & name & "' is not valid: it may not be blank.")
                End If
            Next
        End Sub

        ' Rows of a data source value as column -> value maps (DataTable, DataView, IEnumerable).
        Private Shared Function RowsOf(value As Object) As List(Of IDictionary(Of String, Object))
            Dim result As New List(Of IDictionary(Of String, Object))
            If TypeOf value Is IListSource Then value = DirectCast(value, IListSource).GetList()
            If value Is Nothing Then Return result
            Dim items = If(TryCast(value, IEnumerable), New Object() {value})
            For Each item In items
                Dim d As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
                Dim dr = TryCast(item, DataRow)
                If dr Is Nothing AndAlso TypeOf item Is DataRowView Then dr = DirectCast(item, DataRowView).Row
                If dr IsNot Nothing Then
                    For Each c As DataColumn In dr.Table.Columns
                        d(c.ColumnName) = dr(c)
                    Next
                ElseIf item IsNot Nothing Then
                    For Each pd As PropertyDescriptor In TypeDescriptor.GetProperties(item)
                        d(pd.Name) = pd.GetValue(item)
                    Next
                End If
                result.Add(d)
            Next
            Return result
        End Function

        Private Shared Function FindResource(name As String) As Stream
            Dim entry = Assembly.GetEntryAssembly()
            Dim s = If(entry Is Nothing, Nothing, entry.GetManifestResourceStream(name))
            If s IsNot Nothing Then Return s
            For Each a In AppDomain.CurrentDomain.GetAssemblies()
                If a.IsDynamic Then Continue For
                s = a.GetManifestResourceStream(name)
                If s IsNot Nothing Then Return s
            Next
            Return Nothing
        End Function

        Private Shared Function FindParameter(def As XElement, name As String) As XElement
            Return Desc(def, "ReportParameter").FirstOrDefault(Function(p) CStr(p.Attribute("Name")) = name)
        End Function

        ' XML helpers that match by local name, so the RDL namespace version does not matter.
        Private Shared Function Els(parent As XElement, name As String) As IEnumerable(Of XElement)
            If parent Is Nothing Then Return Enumerable.Empty(Of XElement)()
            Return parent.Elements().Where(Function(e) e.Name.LocalName = name)
        End Function

        Private Shared Function Desc(parent As XElement, name As String) As IEnumerable(Of XElement)
            If parent Is Nothing Then Return Enumerable.Empty(Of XElement)()
            Return parent.Descendants().Where(Function(e) e.Name.LocalName = name)
        End Function

        Private Shared Function El(parent As XElement, name As String) As XElement
            Return Els(parent, name).FirstOrDefault()
        End Function

        Private Shared Function ElValue(parent As XElement, name As String) As String
            Dim e = El(parent, name)
            Return If(e Is Nothing, Nothing, e.Value)
        End Function

        Private Shared Function Flag(parent As XElement, name As String) As Boolean
            Return String.Equals(ElValue(parent, name), "true", StringComparison.OrdinalIgnoreCase)
        End Function
    End Class

End Namespace
