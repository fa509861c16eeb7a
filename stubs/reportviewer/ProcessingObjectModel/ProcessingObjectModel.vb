' Stand-in for the Microsoft.ReportViewer.ProcessingObjectModel assembly. Nothing in the program
' calls into it, so it holds no types; the program only checks that the DLL is present in its
' folder.
