' Designer-generated half of a Windows Forms form that declares its labels, combo boxes, text box,
' tab control, list columns and a button, plus a data table, four query strings and two flags that
' the form's methods share. The constructor runs InitializeComponent, which builds the controls,
' and Dispose later releases the designer's component container before the base form cleans up.
' Declaring controls WithEvents lets handler methods attach to their events through Handles
' clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_find
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first, because every control field is Nothing until it does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when no container-held components exist, and disposing is
            ' False on finalizer calls, where managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes the base Dispose run even if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Replacing a WithEvents control moves its Handles-bound handlers to the new instance.
    ''' </summary>
    Friend WithEvents txt_namkha As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents cmb_tahol As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents lab_isic As System.Windows.Forms.Label
    Friend WithEvents raste As System.Windows.Forms.ColumnHeader
    Friend WithEvents btn_sms As System.Windows.Forms.Button
    Friend WithEvents cmb_Count As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmb_daray As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_behdasht As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_azmon As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_amaken As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_ahkam As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents mark As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents cmb_tatil As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_free As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label

    ''' <summary>
    ''' Created empty with the form and shared by its methods.
    ''' </summary>
    Dim dtable As New DataTable
    ''' <summary>
    ''' Class-level Dim is Private; each string starts as Nothing.
    ''' </summary>
    Dim cmdstr, cmdstr_sharik, cmdstr_mobasher, cmdxls As String
    ''' <summary>
    ''' Both flags start False.
    ''' </summary>
    Private exl As Boolean = False
    Private sharikmobasher As Boolean = False
End Class
