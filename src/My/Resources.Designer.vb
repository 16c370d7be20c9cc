Namespace My.Resources

    'Strongly typed access to the resources in My/Resources.resx.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Joymote.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Add() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Add", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Application() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Application", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Application_Default() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Application_Default", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Application_Lock() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Application_Lock", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Arrow_Down() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Arrow_Down", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Arrow_Left() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Arrow_Left", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Arrow_Right() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Arrow_Right", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Arrow_Up() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Arrow_Up", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Command_List() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Command_List", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Creative_Commons() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Creative_Commons", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Delete() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Delete", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Disk() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Disk", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Edit() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Edit", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Invalid() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Invalid", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Joymote_Logo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Joymote_Logo", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Keyboard() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Keyboard", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property License() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("License", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Lock() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Lock", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Lock_Open() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Lock_Open", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Mouse() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Mouse", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PayPal_Donate() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PayPal_Donate", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Star() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Star", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Valid() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Valid", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Changelog() As String
            Get
                Return ResourceManager.GetString("Changelog", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
