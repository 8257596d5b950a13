Option Strict On
Option Explicit On

Namespace My.Resources
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("LanroTia.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = Value
            End Set
        End Property

        Friend ReadOnly Property adateoccurring_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("adateoccurring_16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property apply_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("apply_16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property apply_16x161() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("apply_16x161", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property apply_16x162() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("apply_16x162", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property apply_16x163() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("apply_16x163", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property boreport2_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("boreport2_16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property botask_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("botask_16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property driving_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("driving_16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property exportfile_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("exportfile_16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property findcustomers_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("findcustomers_16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property findcustomers_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("findcustomers_32x32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property formatnumbercurrency_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("formatnumbercurrency_16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property formatnumbercurrency_16x161() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("formatnumbercurrency_16x161", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property info_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("info_16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property info_16x161() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("info_16x161", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property print_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("print_16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property publicfix_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("publicfix_16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property publicfix_16x161() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("publicfix_16x161", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property refreshallpivottable_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("refreshallpivottable_16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property saveandnew_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("saveandnew_16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property saveandnew_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("saveandnew_32x32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property search_16x162() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("search_16x162", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property transit_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("transit_16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property user_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("user_16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property version_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("version_16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property version_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("version_32x32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
