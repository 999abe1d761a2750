Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("DRATATO.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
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

        '''<summary>Looks up a localized resource of type System.Drawing.Bitmap.</summary>
        Friend ReadOnly Property Alarm() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Alarm", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>Looks up a localized resource of type System.Drawing.Bitmap.</summary>
        Friend ReadOnly Property BTN_ADD() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BTN_ADD", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>Looks up a localized resource of type System.Drawing.Bitmap.</summary>
        Friend ReadOnly Property BTN_CANCEL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BTN_CANCEL", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>Looks up a localized resource of type System.Drawing.Bitmap.</summary>
        Friend ReadOnly Property BTN_DETAIL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BTN_DETAIL", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>Looks up a localized resource of type System.Drawing.Bitmap.</summary>
        Friend ReadOnly Property BTN_EDIT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BTN_EDIT", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>Looks up a localized resource of type System.Drawing.Bitmap.</summary>
        Friend ReadOnly Property BTN_EXIT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BTN_EXIT", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>Looks up a localized resource of type System.Drawing.Bitmap.</summary>
        Friend ReadOnly Property BTN_ISPIS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BTN_ISPIS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>Looks up a localized resource of type System.Drawing.Bitmap.</summary>
        Friend ReadOnly Property BTN_MAIN() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BTN_MAIN", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>Looks up a localized resource of type System.Drawing.Bitmap.</summary>
        Friend ReadOnly Property BTN_MAIN_HOT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BTN_MAIN_HOT", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>Looks up a localized resource of type System.Drawing.Bitmap.</summary>
        Friend ReadOnly Property BTN_SAVE() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BTN_SAVE", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>Looks up a localized resource of type System.Drawing.Bitmap.</summary>
        Friend ReadOnly Property CAR1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CAR1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>Looks up a localized resource of type System.Drawing.Bitmap.</summary>
        Friend ReadOnly Property Dodaj() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Dodaj", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>Looks up a localized resource of type System.Drawing.Bitmap.</summary>
        Friend ReadOnly Property KEYBOARD() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("KEYBOARD", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>Looks up a localized resource of type System.Drawing.Bitmap.</summary>
        Friend ReadOnly Property KEYBORD_NUM() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("KEYBORD_NUM", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>Looks up a localized resource of type System.Drawing.Bitmap.</summary>
        Friend ReadOnly Property LGH_GREEN() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LGH_GREEN", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>Looks up a localized resource of type System.Drawing.Bitmap.</summary>
        Friend ReadOnly Property LGH_RED() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LGH_RED", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>Looks up a localized resource of type System.Drawing.Bitmap.</summary>
        Friend ReadOnly Property NO_IMAGE() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NO_IMAGE", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>Looks up a localized resource of type System.Drawing.Bitmap.</summary>
        Friend ReadOnly Property Refresh_18x18_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Refresh_18x18_2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>Looks up a localized resource of type System.Drawing.Bitmap.</summary>
        Friend ReadOnly Property Test3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Test3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>Looks up a localized resource of type System.Drawing.Bitmap.</summary>
        Friend ReadOnly Property find2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("find2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
