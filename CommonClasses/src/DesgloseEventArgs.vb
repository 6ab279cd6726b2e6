''' <summary>
''' What LoteStockableUserDialog hands back when it closes (event ReturningData): how it closed, the
''' lot breakdown of the line and the warehouse tracking rows recorded so far (Seguimiento: LoteRel,
''' Lote, IDArticulo, IDAlmacen, Ubicacion, NPallet, Cantidad, NDesde, NHasta; Nothing unless the
''' dialog records tracking).
''' </summary>
Public Class ReturningLoteDataEventArgs
    Inherits EventArgs

    Private ReadOnly mDialogResult As DialogResult
    Private ReadOnly mLote As Lote
    Private ReadOnly mSeguimiento As DataTable

    Public Sub New(ByVal dialogResult As DialogResult, ByVal lote As Lote, ByVal seguimiento As DataTable)
        mDialogResult = dialogResult
        mLote = lote
        mSeguimiento = seguimiento
    End Sub

    Public ReadOnly Property DialogResult() As DialogResult
        Get
            Return mDialogResult
        End Get
    End Property

    Public ReadOnly Property Lote() As Lote
        Get
            Return mLote
        End Get
    End Property

    Public ReadOnly Property Seguimiento() As DataTable
        Get
            Return mSeguimiento
        End Get
    End Property
End Class

''' <summary>
''' Raised by the lot and serial dialogs (event ShowLotesDialog) just before they show a breakdown, so
''' the screen can complete it: quantity, document, date and movement type of the line.
''' </summary>
Public Class ShowDialogEventArgs
    Inherits EventArgs

    Private ReadOnly mDesglose As DesgloseBase

    Public Sub New(ByVal desglose As DesgloseBase)
        mDesglose = desglose
    End Sub

    Public ReadOnly Property Desglose() As DesgloseBase
        Get
            Return mDesglose
        End Get
    End Property
End Class
