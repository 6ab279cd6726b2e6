Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Cyrinex.Expertis.Engine.UI.Resources", GetType(Resources).Assembly)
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

        Friend ReadOnly Property ColumnsIcon() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("ColumnsIcon", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property DesignIcon() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("DesignIcon", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Enterpirse() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Enterpirse", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ExpertisIcon() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("ExpertisIcon", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property HideSelectionIcon() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("HideSelectionIcon", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property HostIcon() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("HostIcon", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property HostNoConnectedIcon() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("HostNoConnectedIcon", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property OnTopIcon() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("OnTopIcon", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property OpenItemIcon() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("OpenItemIcon", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ShowButtonBarIcon() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("ShowButtonBarIcon", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property StopIcon() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("StopIcon", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property WindowsAutentic() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("WindowsAutentic", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ExpertisAutentic() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("ExpertisAutentic", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property RoleIcon() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("RoleIcon", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property CardsIcon() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("CardsIcon", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ProductName() As String
            Get
                Return ResourceManager.GetString("ProductName", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
