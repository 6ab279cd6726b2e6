Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("BradeTo.D2.Depuracion.Controles.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property DetalleRegla() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("DetalleRegla", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property EjecutarTest() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("EjecutarTest", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Ok() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("Ok", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

    End Module

End Namespace
