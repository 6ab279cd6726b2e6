' Holds the inputs for processing returned collections: whether to create an invoice, the invoice
' data, and the table of returned cobros. The constructor sets all three together, and each stays
' publicly writable afterwards.
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.General.Comunes
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class ProcessInfoCobroDevol
    Public CrearFactura As Boolean
    Public DatosFactura As DataPrcFacturacionDevolucion
    Public CobrosDevolucion As DataTable
    Public Sub New(ByVal CrearFactura As Boolean, ByVal DatosFactura As DataPrcFacturacionDevolucion, ByVal CobrosDevolucion As DataTable)
        Me.CrearFactura = CrearFactura
        Me.DatosFactura = DatosFactura
        Me.CobrosDevolucion = CobrosDevolucion
    End Sub


End Class
