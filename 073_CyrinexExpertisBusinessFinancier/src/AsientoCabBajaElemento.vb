' Represents the header of a disposal-type accounting entry. It extends the base entry header with
' an account identifier, an invoice number and an ImporteA invoice total, which
' PrcContabilizacionBajaElemento fills once per document.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses


Public Class AsientoCabBajaElemento
    Inherits AsientoCab

    Public IDCContable As String
    Public NFactura As String
    Public ImporteTotalFrasA As Double

    Public Sub New(ByVal IDEjercicio As String, _
                   ByVal FechaApunte As Date, _
                   ByVal IDTipoApunte As enumDiarioTipoApunte, _
                   Optional ByVal IDCContable As String = "", _
                   Optional ByVal NFactura As String = "")

        MyBase.New(IDEjercicio, FechaApunte, IDTipoApunte)

        ' Arguments whose Length is zero are not copied, so omitted optional values leave these
        ' fields as Nothing.
        If Length(IDCContable) > 0 Then Me.IDCContable = IDCContable
        If Length(NFactura) > 0 Then Me.NFactura = NFactura

    End Sub


End Class
