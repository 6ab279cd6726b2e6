' Holds the simulation input for posting disposals. The base is always built with the
' DocFacturaBajaElemento posting type, and the optional account identifier and invoice number are
' stored only when non-empty, otherwise staying Nothing.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine

<Serializable()> Public Class DataSimulacionContableInfoBajaElemento
    Inherits DataSimulacionContableInfo

    Public IDCContable As String
    Public NFactura As String

    Public Sub New(Optional ByVal IDCContable As String = "", Optional ByVal NFactura As String = "")
        MyBase.New(enumTipoContabilizacion.DocFacturaBajaElemento)

        If Length(IDCContable) > 0 Then Me.IDCContable = IDCContable
        If Length(NFactura) > 0 Then Me.NFactura = NFactura
    End Sub

End Class
