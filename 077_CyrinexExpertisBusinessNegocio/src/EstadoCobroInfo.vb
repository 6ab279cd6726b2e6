''' <summary>Situations of the collections (tbMaestroEstadoCobro, keyed by the number of the situation) and the grouping each one gives.</summary>
Public Class EstadoCobro
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroEstadoCobro"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

''' <summary>One situation of the collections: the grouping a collection takes when it reaches it.</summary>
<Serializable()> Public Class EstadoCobroInfo
    Inherits ClassEntityInfo

    Public IDEstado As Integer
    Public DescEstado As String
    Public IDAgrupacion As String

    Public Sub New()
    End Sub

    Public Sub New(ByVal data As DataRow)
        MyBase.New(data)
    End Sub

    ''' <summary>A situation with no row leaves the collection without grouping.</summary>
    Public Overrides Sub Fill(ByVal ParamArray PrimaryKey() As Object)
        Me.IDEstado = Nz(PrimaryKey(0), 0)
        Dim dt As DataTable = New EstadoCobro().SelOnPrimaryKey(Me.IDEstado)
        If dt.Rows.Count > 0 Then Me.Fill(dt.Rows(0))
    End Sub
End Class

''' <summary>Situations of the payments (tbMaestroEstadoPago, keyed by the number of the situation) and the grouping each one gives.</summary>
Public Class EstadoPago
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroEstadoPago"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

''' <summary>One situation of the payments: the grouping a payment takes when it reaches it.</summary>
<Serializable()> Public Class EstadoPagoInfo
    Inherits ClassEntityInfo

    Public IDEstado As Integer
    Public DescEstado As String
    Public IDAgrupacion As String

    Public Sub New()
    End Sub

    Public Sub New(ByVal data As DataRow)
        MyBase.New(data)
    End Sub

    ''' <summary>A situation with no row leaves the payment without grouping.</summary>
    Public Overrides Sub Fill(ByVal ParamArray PrimaryKey() As Object)
        Me.IDEstado = Nz(PrimaryKey(0), 0)
        Dim dt As DataTable = New EstadoPago().SelOnPrimaryKey(Me.IDEstado)
        If dt.Rows.Count > 0 Then Me.Fill(dt.Rows(0))
    End Sub
End Class
