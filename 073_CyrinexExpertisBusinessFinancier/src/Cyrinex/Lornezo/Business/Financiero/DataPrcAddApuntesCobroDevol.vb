' Carries the entry lines and analytic table to the base line-adding data, along with an
' invoice-creation flag, the invoice data and a table of returned collections that travel beside
' those lines.
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Negocio

Namespace Global.Cyrinex.Expertis.Business.Financiero

<Serializable()> _
Public Class DataPrcAddApuntesCobroDevol
    Inherits DataPrcAddApuntes
    Public CrearFactura As Boolean
    Public DatosFactura As DataPrcFacturacionDevolucion
    Public CobrosDevolucion As DataTable

    Public Sub New(ByVal Apuntes As DataTable, ByVal Analitica As DataTable, _
      ByVal CrearFactura As Boolean, _
      ByVal DatosFactura As DataPrcFacturacionDevolucion, _
      ByVal CobrosDevolucion As DataTable)

        ' The third base argument is fixed to False for every instance, whatever CrearFactura
        ' says; the invoice decision is kept only in the fields set below.
        MyBase.New(Apuntes, Analitica, False)
        Me.CrearFactura = CrearFactura
        Me.DatosFactura = DatosFactura
        Me.CobrosDevolucion = CobrosDevolucion

    End Sub
End Class
End Namespace
