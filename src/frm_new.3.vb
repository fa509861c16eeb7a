Partial Public Class frm_new
    Inherits System.Windows.Forms.Form

End Class
