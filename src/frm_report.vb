''' <summary>
''' Report window. Frm_find and frm_new set up ReportViewer1 (report, data sources, parameters)
''' on the default instance, call RefreshReport and then show it; this half adds nothing.
''' </summary>
Public Class frm_report

End Class
