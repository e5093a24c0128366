Option Strict On
Option Explicit On

Imports System

Namespace My.Resources

    ''' <summary>
    ''' The program's images from Resources.resx: the pump and alarm LEDs and the Connect button's
    ''' two USB icons.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        ''' <summary>
        ''' The cached ResourceManager for this module's resources.
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Model_430.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property ic_usb_black_48dp() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ic_usb_black_48dp", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ic_usb_black_48dp_no() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ic_usb_black_48dp_no", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property led_grn() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("led_grn", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property led_off() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("led_off", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property led_red() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("led_red", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
