Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>Strongly-typed resources of TELRAVO (blank placeholder images).</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("TELRAVO.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property Administration() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Administration", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BELL() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BELL", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Calculator_24x24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Calculator_24x24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FrontImage_Maloprodaja() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FrontImage_Maloprodaja", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FrontImage_PRODUX() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FrontImage_PRODUX", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FrontImage_Prodaja() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FrontImage_Prodaja", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FrontImage_Servis() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FrontImage_Servis", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Izlaz() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Izlaz", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LINKOVI() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LINKOVI", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Produx_Header_Left470x110() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Produx_Header_Left470x110", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Produx_Header_Right_340x110() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Produx_Header_Right_340x110", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SalonLjepote() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SalonLjepote", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Search_48x48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Search_48x48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
