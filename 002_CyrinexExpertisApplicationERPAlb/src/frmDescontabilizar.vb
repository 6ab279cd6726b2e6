''' <summary>
''' Undoes the posting of the sales delivery note lines given (LineasAlbaran): the permanent
''' inventory's unposting dialog of delivery note lines (039 frmDescontabilizarAlb) for sales notes.
''' </summary>
Public Class frmDescontabilizar
    Inherits Cyrinex.Expertis.Application.ERP.InvPermanente.frmDescontabilizarAlb

    Public Sub New()
        MyBase.New()
        Me.TipoCircuito = Cyrinex.Expertis.Business.BusinessEnum.Circuito.Venta
    End Sub

End Class
