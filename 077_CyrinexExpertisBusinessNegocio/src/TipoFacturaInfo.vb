''' <summary>Types of purchase invoice (tbMaestroTipoFactura, keyed by the invoice's TipoFactura) and the grouping their payments take.</summary>
Public Class TipoFactura
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroTipoFactura"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

''' <summary>One type of purchase invoice: the grouping of its payments (none when the type has no row).</summary>
<Serializable()> Public Class TipoFacturaInfo
    Inherits ClassEntityInfo

    Public IDTipoFactura As Integer
    Public DescTipoFactura As String
    Public IDAgrupacion As String

    Public Sub New()
    End Sub

    Public Sub New(ByVal data As DataRow)
        MyBase.New(data)
    End Sub

    Public Overrides Sub Fill(ByVal ParamArray PrimaryKey() As Object)
        Me.IDTipoFactura = Nz(PrimaryKey(0), 0)
        Dim dt As DataTable = New TipoFactura().SelOnPrimaryKey(Me.IDTipoFactura)
        If dt.Rows.Count > 0 Then Me.Fill(dt.Rows(0))
    End Sub
End Class
