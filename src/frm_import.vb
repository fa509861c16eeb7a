''' <summary>
''' The bulk-import window behind the hidden menu item "ورود انبوه داده"; it has no code of its
''' own.
''' </summary>
Public Class frm_import

End Class
