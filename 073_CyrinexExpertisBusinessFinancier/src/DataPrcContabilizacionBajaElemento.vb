' Carries a disposal-posting request into PrcContabilizacionBajaElemento. It passes the simulation
' data to the base class and copies the account identifier and invoice number only when they are
' non-empty, otherwise leaving them as Nothing.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine

<Serializable()> Public Class DataPrcContabilizacionBajaElemento
    Inherits DataPrcContabilizacion

    Public IDCContable As String
    Public NFactura As String

    Public Sub New(ByVal data As DataSimulacionContableInfoBajaElemento)
        MyBase.New(CType(data, DataSimulacionContableInfo))

        If Length(data.IDCContable) > 0 Then Me.IDCContable = data.IDCContable
        If Length(data.NFactura) > 0 Then Me.NFactura = data.NFactura
    End Sub

End Class
