''' <summary>
''' The terminal's icons (blank placeholders in Resources.resx), read once from the embedded
''' resources, as the engine's Resources class does for its own.
''' </summary>
Public Class Resources
    Private Shared mResx As New System.Resources.ResourceManager("ControlPrdNET.Resources", GetType(Resources).Assembly)

    Public Shared iCantidad As Icon = CType(mResx.GetObject("iCantidad"), Icon)
    Public Shared iCentro As Icon = CType(mResx.GetObject("iCentro"), Icon)
    Public Shared iFecha As Icon = CType(mResx.GetObject("iFecha"), Icon)
    Public Shared iOperario As Icon = CType(mResx.GetObject("iOperario"), Icon)
    Public Shared iOrden As Icon = CType(mResx.GetObject("iOrden"), Icon)
    Public Shared iRechazo As Icon = CType(mResx.GetObject("iRechazo"), Icon)
End Class
