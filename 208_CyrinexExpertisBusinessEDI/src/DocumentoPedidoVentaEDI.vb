Option Compare Text
Imports Cyrinex.Expertis.Business.Negocio

''' <summary>
''' A sales order (PedidoVentaCabecera, its lines PedidoVentaLinea, their splits and
''' representatives) that the EDI integration makes from an EDI order (PedCabEDI) or adds lines to.
''' </summary>
Public Class DocumentoPedidoVentaEDI
    Inherits DocumentoComercial

    Public Sub New(ByVal Cabecera As PedCabEDI, ByVal services As ServiceProvider)
        MyBase.New(Cabecera, services)
    End Sub

    Public Sub New(ByVal ParamArray PrimaryKey() As Object)
        MyBase.New(PrimaryKey)
    End Sub

    Public Overrides Function EntidadCabecera() As String
        Return GetType(PedidoVentaCabecera).Name
    End Function

    Public Overrides Function EntidadLineas() As String
        Return GetType(PedidoVentaLinea).Name
    End Function

    Public Overrides Function EntidadAnalitica() As String
        Return GetType(PedidoVentaAnalitica).Name
    End Function

    Public Overrides Function EntidadRepresentantes() As String
        Return GetType(PedidoVentaRepresentante).Name
    End Function

    ''' <summary>The order's date (FechaPedido).</summary>
    Public Overrides Property Fecha(Optional ByVal OriginalValue As System.Data.DataRowVersion = System.Data.DataRowVersion.Current) As Date
        Get
            Return HeaderRow("FechaPedido", OriginalValue)
        End Get
        Set(ByVal value As Date)
            HeaderRow("FechaPedido") = value
        End Set
    End Property

    Public Overrides Function PrimaryKeyCab() As String()
        Return New String() {"IDPedido"}
    End Function

    Public Overrides Function PrimaryKeyLin() As String()
        Return New String() {"IDLineaPedido"}
    End Function
End Class
