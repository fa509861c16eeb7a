' ReportViewer stand-in: the small value types the program builds and hands to the viewer
' (report parameters, data sources and their collection), the two enums it sets, and the
' exception the stand-in throws when a report cannot be processed.
Option Strict On

Imports System.Collections.ObjectModel
Imports System.Collections.Specialized

Namespace Microsoft.Reporting.WinForms

    Public Enum DisplayMode
        Normal = 0
        PrintLayout = 1
    End Enum

    Public Enum ZoomMode
        FullPage = 0
        PageWidth = 1
        Percent = 2
    End Enum

    ''' <summary>A name with one or more string values, passed to LocalReport.SetParameters.</summary>
    Public Class ReportParameter
        Private ReadOnly _values As New StringCollection()

        Public Sub New()
            Visible = True
        End Sub

        Public Sub New(name As String)
            Me.New()
            Me.Name = name
        End Sub

        Public Sub New(name As String, value As String)
            Me.New(name)
            _values.Add(value)
        End Sub

        Public Sub New(name As String, value As String, visible As Boolean)
            Me.New(name, value)
            Me.Visible = visible
        End Sub

        Public Sub New(name As String, values As String())
            Me.New(name)
            If values IsNot Nothing Then _values.AddRange(values)
        End Sub

        Public Property Name As String
        Public Property Visible As Boolean

        Public ReadOnly Property Values As StringCollection
            Get
                Return _values
            End Get
        End Property
    End Class

    ''' <summary>Binds a data set named in the report to the rows that fill it
    ''' (a DataTable, DataView or any IEnumerable).</summary>
    Public Class ReportDataSource
        Public Sub New()
        End Sub

        Public Sub New(name As String)
            Me.Name = name
        End Sub

        Public Sub New(name As String, dataSourceValue As Object)
            Me.Name = name
            Me.Value = dataSourceValue
        End Sub

        Public Sub New(name As String, dataSourceValue As DataTable)
            Me.Name = name
            Me.Value = dataSourceValue
        End Sub

        Public Property Name As String
        Public Property Value As Object
    End Class

    Public Class ReportDataSourceCollection
        Inherits Collection(Of ReportDataSource)

        Default Public Overloads ReadOnly Property Item(name As String) As ReportDataSource
            Get
                For Each ds In Me
                    If String.Equals(ds.Name, name, StringComparison.OrdinalIgnoreCase) Then Return ds
                Next
                Return Nothing
            End Get
        End Property
    End Class

    Public Class ReportViewerException
        Inherits Exception

        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    ''' <summary>Thrown when the report definition cannot be found or read, names an unknown
    ''' parameter or field, or lacks a data source or parameter value it needs.</summary>
    Public Class LocalProcessingException
        Inherits ReportViewerException

        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

End Namespace
