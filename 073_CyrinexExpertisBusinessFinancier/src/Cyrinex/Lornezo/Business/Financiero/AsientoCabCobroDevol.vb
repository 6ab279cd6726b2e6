' Extends the AsientoCab entry header with a bank-grouping flag, bank and bank-bills account
' codes, document and generated-invoice numbers, and commission, VAT-factor, bank and total
' amounts; the constructor only forwards exercise, date and entry type to the base header.
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum

Namespace Global.Cyrinex.Expertis.Business.Financiero

Public Class AsientoCabCobroDevol
    Inherits AsientoCab

    Public AgruparPorBanco As Boolean
    Public IDCContableBanco As String

    Public IDCContableEfectosBanco As String

    Public NDocumento As String
    Public NFacturaGenerada As String

    Public Comision As Double
    Public FactorIVA As Double
    Public ImporteBanco As Double
    Public ImporteTotal As Double

    Public Sub New(ByVal IDEjercicio As String, _
                   ByVal FechaApunte As Date, _
                   ByVal IDTipoApunte As enumDiarioTipoApunte)
        MyBase.New(IDEjercicio, FechaApunte, IDTipoApunte)
    End Sub
End Class
End Namespace
