' Builds the accounting-process input from a DataSimulacionContableInfoCobroDevol: the base takes
' the shared simulation data, then the grouping, invoice, VAT, own-bank and return-table values
' are copied into plain fields.
Imports Cyrinex.Expertis.Business.Financiero
Namespace Global.Cyrinex.Expertis.Business.Financiero

<Serializable()> _
Public Class DataPrcContabilizacionCobroDevol
    Inherits DataPrcContabilizacion

    Public AgruparPorBanco As Boolean
    Public GenerarFactura As Boolean
    Public IDBancoPropio As String
    Public TipoIVA As String
    Public NFacturaGenerada As String
    Public DatosDevolucion As DataTable

    Public Sub New(ByVal data As DataSimulacionContableInfoCobroDevol)

        MyBase.New(data)

        Me.AgruparPorBanco = data.AgruparPorBanco
        Me.GenerarFactura = data.GenerarFactura
        Me.TipoIVA = data.TipoIVA
        Me.IDBancoPropio = data.IDBancoPropio
        Me.DatosDevolucion = data.DatosDevolucion
        ' The generated invoice number starts as the simulation's NDocumento, so whatever document
        ' number the simulation carried becomes the invoice number here.
        Me.NFacturaGenerada = data.NDocumento
    End Sub
End Class
End Namespace
