' Business objects over their tables (tbMaestroAlmacen, tbMaestroCentroGestion, tbMaestroCondicionPago, tbMaestroFormaPago, tbMaestroFormaEnvio, tbMaestroCondicionEnvio, tbMaestroTipoArticulo, tbMaestroFamilia, tbMaestroSubfamilia, tbMaestroUdMedida, tbMaestroTipoIva, tbMaestroBancoPropio, tbClienteDireccion, tbProveedorDireccion, tbArticuloAlmacen, tbArticuloProveedor, tbArticuloCliente, tbArticuloCodigoBarras, tbArticuloUnidadAB, tbArticuloNSerie, tbArticuloEstructura, tbArticuloRuta, tbPedidoVentaCabecera, tbPedidoVentaLinea, tbPedidoVentaRepresentante, tbPedidoVentaAnalitica, tbPedidoCompraCabecera, tbPedidoCompraLinea, tbPedidoCompraAnalitica, tbAlbaranVentaCabecera, tbAlbaranVentaLinea, tbAlbaranVentaLote, tbAlbaranCompraCabecera, tbAlbaranCompraLinea, tbAlbaranCompraLote, tbFacturaVentaCabecera, tbFacturaVentaLinea, tbFacturaVentaRepresentante, tbFacturaVentaImpuesto, tbFacturaVentaAnalitica, tbFacturaCompraCabecera, tbFacturaCompraLinea, tbFacturaCompraImpuesto, tbFacturaCompraAnalitica).
' Each one reads and writes its table through the engine's BusinessHelper.

Public Class Almacen
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroAlmacen"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class CentroGestion
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroCentroGestion"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Partial Public Class CondicionPago
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroCondicionPago"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class FormaPago
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroFormaPago"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class FormaEnvio
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroFormaEnvio"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class CondicionEnvio
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroCondicionEnvio"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class TipoArticulo
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroTipoArticulo"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class Familia
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroFamilia"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class Subfamilia
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroSubfamilia"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Partial Public Class UdMedida
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroUdMedida"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Partial Public Class TipoIva
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroTipoIva"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class BancoPropio
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroBancoPropio"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class ClienteDireccion
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbClienteDireccion"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class ProveedorDireccion
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbProveedorDireccion"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Partial Public Class ArticuloAlmacen
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbArticuloAlmacen"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Partial Public Class ArticuloProveedor
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbArticuloProveedor"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Partial Public Class ArticuloCliente
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbArticuloCliente"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class ArticuloCodigoBarras
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbArticuloCodigoBarras"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Partial Public Class ArticuloUnidadAB
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbArticuloUnidadAB"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class ArticuloNSerie
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbArticuloNSerie"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Partial Public Class ArticuloEstructura
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbArticuloEstructura"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Partial Public Class ArticuloRuta
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbArticuloRuta"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class PedidoVentaCabecera
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbPedidoVentaCabecera"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class PedidoVentaLinea
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbPedidoVentaLinea"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class PedidoVentaRepresentante
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbPedidoVentaRepresentante"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class PedidoVentaAnalitica
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbPedidoVentaAnalitica"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Partial Public Class PedidoCompraCabecera
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbPedidoCompraCabecera"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class PedidoCompraLinea
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbPedidoCompraLinea"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class PedidoCompraAnalitica
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbPedidoCompraAnalitica"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class AlbaranVentaCabecera
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbAlbaranVentaCabecera"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class AlbaranVentaLinea
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbAlbaranVentaLinea"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class AlbaranVentaLote
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbAlbaranVentaLote"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class AlbaranCompraCabecera
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbAlbaranCompraCabecera"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class AlbaranCompraLinea
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbAlbaranCompraLinea"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Partial Public Class AlbaranCompraLote
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbAlbaranCompraLote"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Partial Public Class FacturaVentaCabecera
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbFacturaVentaCabecera"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class FacturaVentaLinea
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbFacturaVentaLinea"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class FacturaVentaRepresentante
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbFacturaVentaRepresentante"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class FacturaVentaImpuesto
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbFacturaVentaImpuesto"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class FacturaVentaAnalitica
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbFacturaVentaAnalitica"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Partial Public Class FacturaCompraCabecera
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbFacturaCompraCabecera"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class FacturaCompraLinea
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbFacturaCompraLinea"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class FacturaCompraImpuesto
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbFacturaCompraImpuesto"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class FacturaCompraAnalitica
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbFacturaCompraAnalitica"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
