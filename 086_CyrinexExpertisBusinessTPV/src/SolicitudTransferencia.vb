''' <summary>
''' A shop's request for goods from another warehouse (tbSolicitudTransferenciaCabecera): which
''' centre asks, which one is asked, the warehouses and the counter of its number.
''' </summary>
Public Class SolicitudTransferenciaCabecera
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbSolicitudTransferenciaCabecera"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

''' <summary>
''' A line of a transfer request (tbSolicitudTransferenciaLinea): the item and quantity asked, the
''' quantity received by the transfer receipts and its state (EstadoLinea, enumSTLEstadoLinea).
''' </summary>
Public Class SolicitudTransferenciaLinea
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbSolicitudTransferenciaLinea"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
