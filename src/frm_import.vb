''' <summary>
''' The bulk-import window behind the hidden menu item "ورود انبوه داده". Nothing says what it
''' imports, so it holds no import of its own.
''' </summary>
Public Class frm_import

End Class
