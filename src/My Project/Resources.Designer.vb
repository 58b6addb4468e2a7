Namespace My.Resources

    ''' <summary>
    ''' The program's images (blank placeholders: the art is missing).
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("JK_OPT_Cechy.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Czerwony() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Czerwony", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Grad_niebieski_Jasny2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Grad_niebieski_Jasny2", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FILTRUJ() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FILTRUJ", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FILTR_SKASUJ() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FILTR_SKASUJ", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OK() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("OK", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FILTRUJ16x16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FILTRUJ16x16", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Filtruj_Kasuj16x116() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Filtruj_Kasuj16x116", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RO_do_WZ() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("RO_do_WZ", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PZ_Plus() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PZ_Plus", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property WZ_Plus() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("WZ_Plus", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ZD_do_PZ() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ZD_do_PZ", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Kod_Kreskowy_EAN_32x32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Kod_Kreskowy_EAN_32x32", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CheckLista() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CheckLista", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property KOSZ() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("KOSZ", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DOKUMENT_do() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DOKUMENT_do", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Operatorzy() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Operatorzy", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property KOSZ_checked() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("KOSZ_checked", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ZAPISZ_OK() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ZAPISZ_OK", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property KOSZ_wiele() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("KOSZ_wiele", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
