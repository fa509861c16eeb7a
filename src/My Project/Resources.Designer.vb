'------------------------------------------------------------------------------
' Strongly typed access to the program's resources (My Project\Resources.resx).
' The pictures are blank placeholders; the three fonts and eztw32 are blank placeholder bytes.
'------------------------------------------------------------------------------
Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("lorlavo.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property Add() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Add", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Exit_() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Exit_", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Find() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Find", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OpenFolder() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("OpenFolder", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property advancedsettings() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("advancedsettings", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property amlak() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("amlak", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property back() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("back", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property database() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("database", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property del1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("del1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property exel() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("exel", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property iranianasnaf() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("iranianasnaf", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property login() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("login", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mydocuments() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("mydocuments", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property parvane() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("parvane", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property personal() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("personal", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property post() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("post", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property printer() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("printer", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property scanner() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("scanner", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property search() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("search", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sms() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("sms", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property word() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("word", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property xfmail() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("xfmail", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BMITRA() As Byte()
            Get
                Return CType(ResourceManager.GetObject("BMITRA", resourceCulture), Byte())
            End Get
        End Property

        Friend ReadOnly Property BMITRABD() As Byte()
            Get
                Return CType(ResourceManager.GetObject("BMITRABD", resourceCulture), Byte())
            End Get
        End Property

        Friend ReadOnly Property BTITRBD() As Byte()
            Get
                Return CType(ResourceManager.GetObject("BTITRBD", resourceCulture), Byte())
            End Get
        End Property

        Friend ReadOnly Property eztw32() As Byte()
            Get
                Return CType(ResourceManager.GetObject("eztw32", resourceCulture), Byte())
            End Get
        End Property
    End Module
End Namespace
