' ReportViewer stand-in: the ReportViewer control. RefreshReport renders LocalReport as plain text
' into a read-only text box that fills the control. The control's Text property returns what it
' shows: the rendered report (lines separated by CR LF), or the error message when the report
' could not be processed.
Option Strict On

Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Microsoft.Reporting.WinForms

    Public Class ReportViewer
        Inherits UserControl

        Private ReadOnly _output As TextBox
        Private ReadOnly _localReport As New LocalReport()
        Private _displayMode As DisplayMode = DisplayMode.Normal

        Public Sub New()
            _output = New TextBox() With {
                .Multiline = True, .ReadOnly = True, .WordWrap = False,
                .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill,
                .BackColor = SystemColors.Window, .RightToLeft = RightToLeft.Yes,
                .Font = New Font("Tahoma", 10.0F)}
            Controls.Add(_output)
            ZoomMode = ZoomMode.Percent
            ZoomPercent = 100
        End Sub

        Public ReadOnly Property LocalReport As LocalReport
            Get
                Return _localReport
            End Get
        End Property

        Public Property ZoomMode As ZoomMode
        Public Property ZoomPercent As Integer

        Public ReadOnly Property DisplayMode As DisplayMode
            Get
                Return _displayMode
            End Get
        End Property

        Public Sub SetDisplayMode(mode As DisplayMode)
            _displayMode = mode
        End Sub

        ''' <summary>Processes and renders the report. On failure the message is shown in the
        ''' control and the LocalProcessingException is thrown on.</summary>
        Public Sub RefreshReport()
            Try
                _output.Text = _localReport.Render()
            Catch ex As LocalProcessingException
                _output.Text = ex.Message
                Throw
            End Try
        End Sub

        ''' <summary>The rendered report text shown in the control.</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Overrides Property Text As String
            Get
                If _output Is Nothing Then Return MyBase.Text
                Return _output.Text
            End Get
            Set(value As String)
                If _output Is Nothing Then
                    MyBase.Text = value
                Else
                    _output.Text = value
                End If
            End Set
        End Property
    End Class

End Namespace
