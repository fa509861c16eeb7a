' Declares the controls and working state of a Windows Forms window. The controls include text
' boxes, combo boxes, check boxes, a checked list box and a save button, each paired with labels.
' Next to the controls, the class holds integer and flag fields, references to a Word application
' and document through Office interop, and a user32 SendMessage import with a combo box message
' constant.
Imports Microsoft.Office.Interop.Word
Imports System.Windows.Forms
Imports System.Management

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_new
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the form's non-control components; in the designer pattern, anything added here is
    ''' disposed together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Friend makes each control reachable from code anywhere in the assembly. WithEvents lets
    ''' methods attach to its events with Handles clauses.
    ''' </summary>
    Friend WithEvents txt_admanzel As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txt_pemanzel As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents btn_save As System.Windows.Forms.Button
    ''' <summary>
    ''' A CheckedListBox keeps each item's checked state apart from its selection, so reading it
    ''' needs CheckedItems or CheckedIndices rather than SelectedItems.
    ''' </summary>
    Friend WithEvents list_madarek As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents cmb_gsadere As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_khodro As System.Windows.Forms.ComboBox
    Friend WithEvents txt_pekhodro As System.Windows.Forms.TextBox
    Friend WithEvents txt_gserial As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents cmb_etebar As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents cmb_gno As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_daraje As System.Windows.Forms.ComboBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents cmb_raste As System.Windows.Forms.ComboBox
    Friend WithEvents lab_shenase As System.Windows.Forms.Label
    Friend WithEvents txt_shenase As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txt_serial As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txt_parvane As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmb_noepar As System.Windows.Forms.ComboBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents chk_tarazo As System.Windows.Forms.CheckBox
    Friend WithEvents txt_namvahed As System.Windows.Forms.TextBox
    Friend WithEvents chk_sandog As System.Windows.Forms.CheckBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txt_shagelzan As System.Windows.Forms.TextBox
    Friend WithEvents chk_pos As System.Windows.Forms.CheckBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txt_shagelmard As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txt_sard As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txt_anbar As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txt_metr As System.Windows.Forms.TextBox
    Friend WithEvents cmb_melk As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txt_codeposti As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txt_sabti As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txt_pevahed As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txt_advahed As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmb_shahrdari As System.Windows.Forms.ComboBox
    Friend WithEvents txt_mobil As System.Windows.Forms.TextBox
    Friend WithEvents Label82 As System.Windows.Forms.Label

    ''' <summary>
    ''' In VB.NET the single As clause types all four names, so each is an Integer that starts at 0.
    ''' Being Public, they can be set from outside before the form is shown.
    ''' </summary>
    Public bedehi, semat, id, id2 As Integer
    ''' <summary>
    ''' A class-level Dim is Private; both flags start as False.
    ''' </summary>
    Dim reloadshagelin As Boolean
    Dim reloadandikator As Boolean
    ''' <summary>
    ''' Starts at 0 until assigned.
    ''' </summary>
    Dim ghesabid As Integer
    Dim id3 As Integer
    ''' <summary>
    ''' Both references stay Nothing until assigned; a started Word process keeps running until Quit
    ''' is called on it.
    ''' </summary>
    Dim Word As Microsoft.Office.Interop.Word.Application
    Dim Doc As Microsoft.Office.Interop.Word.Document
    ''' <summary>
    ''' Auto makes the runtime bind SendMessageW on Unicode Windows. Because lParam is declared as
    ''' Integer, only numeric values such as a pixel height can be passed.
    ''' </summary>
    Private Declare Auto Function SendMessage Lib "user32.dll" (ByVal hwnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    ''' <summary>
    ''' Win32 combo box message &amp;H153 (339). wParam is -1 for the selection field or an item
    ''' index, and lParam is the height in pixels.
    ''' </summary>
    Private Const CB_SETITEMHEIGHT As Integer = &H153

End Class
