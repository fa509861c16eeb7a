''' <summary>
''' Declares a public class that has no members, fields or methods.
''' </summary>
Public Class frm_parvane

End Class
