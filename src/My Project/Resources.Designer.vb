Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("PrileNo.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property Asset_12_100() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Asset_12_100", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CheckmarkNO_jpg() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CheckmarkNO_jpg", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CheckmarkYES_jpg() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CheckmarkYES_jpg", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ConvertImage() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ConvertImage", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Scambiofrecce() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Scambiofrecce", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
