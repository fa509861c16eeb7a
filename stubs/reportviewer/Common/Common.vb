' Stand-in for the Microsoft.ReportViewer.Common assembly. Nothing in the program calls into it,
' so it holds no types; the program only checks that the DLL is present in its folder. The
' types the program does use live in Microsoft.ReportViewer.WinForms.
