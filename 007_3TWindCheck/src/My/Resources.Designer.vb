Option Strict On
Option Explicit On


Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("_3T_WindCheck.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property _1111() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("1111", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _9_7_4() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("9.7.4", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CSI_ETABS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CSI-ETABS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CSI_ETABS1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CSI-ETABS1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ETABS_2018() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ETABS 2018", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HD1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HD1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HD2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HD2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HD3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HD3", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
