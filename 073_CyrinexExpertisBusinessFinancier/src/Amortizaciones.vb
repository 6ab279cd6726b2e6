' Carries the data used to post fixed-asset amortization. The simulation info object is created
' with its accounting type fixed to asset amortization. It is then handed to the contabilización
' data's constructor, which copies the partial write-off flag and the write-off amounts from it. A
' separate apuntes carrier holds the entry and analytic tables together with the same kind of
' write-off amounts.
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine

#Region " DataAddApuntesAmortizacion "

<Serializable()> _
Public Class DataPrcAddApuntesAmortizacionContable
  Inherits DataPrcAddApuntes

  Public IDProcess As Guid
  Public BajaParcial As Boolean
  Public VRCBaja As Double
  Public VABaja As Double

  Public Sub New(ByVal Apuntes As DataTable, ByVal Analitica As DataTable, ByVal BajaParcial As Boolean, Optional ByVal VRCBaja As Double = -1, Optional ByVal VABaja As Double = -1)
    MyBase.New(Apuntes, Analitica, False)
    Me.BajaParcial = BajaParcial
    ' Here -1 means "not supplied". With the defaults, both amounts keep the Double default of 0,
    ' and an explicit -1 also leaves them at 0.
    If VRCBaja <> -1 Then Me.VRCBaja = VRCBaja
    If VABaja <> -1 Then Me.VABaja = VABaja
  End Sub

End Class

<Serializable()> _
Public Class DataPrcContabilizacionAmortizacionContable
  Inherits DataPrcContabilizacion

  Public BajaParcial As Boolean
  Public VCRBaja As Double
  Public VABaja As Double
  Public NFactura As String

  Public Sub New(ByVal data As DataSimulacionContableInfoAmortizacion)
    MyBase.New(CType(data, DataSimulacionContableInfo))
    BajaParcial = data.BajaParcial
    VCRBaja = data.VCRBaja
    VABaja = data.VABaja
    ' A value whose Length is 0 leaves NFactura unset as Nothing instead of copying an empty
    ' string.
    If Length(data.NFactura) > 0 Then Me.NFactura = data.NFactura
  End Sub

End Class

<Serializable()> _
Public Class DataSimulacionContableInfoAmortizacion
  Inherits DataSimulacionContableInfo

  Public BajaParcial As Boolean
  Public VCRBaja As Double
  Public VABaja As Double
  Public IDCContable As String
  Public NFactura As String

  Public Sub New(Optional ByVal IDCContable As String = "", Optional ByVal NFactura As String = "")
    ' The accounting type is fixed here, so every instance is tagged as fixed-asset amortization.
    MyBase.New(enumTipoContabilizacion.AmortizacionInmovilizado)
    If Length(IDCContable) > 0 Then Me.IDCContable = IDCContable
    If Length(NFactura) > 0 Then Me.NFactura = NFactura
  End Sub

End Class

#End Region
