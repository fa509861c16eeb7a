Imports System.Data.OleDb
Partial Public Class frm_new
    Inherits System.Windows.Forms.Form

    Dim cmdstr As String = ""
    Dim dtable As New DataTable
    Dim dtable_hesab As New DataTable
    Dim dtable_name As New DataTable
    Dim dtable_shagelin As New DataTable
    Dim dt As New DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Only on an explicit Dispose, never from the finalizer; components stays Nothing when
            ' the form has no container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is still disposed even if components.Dispose
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

End Class
