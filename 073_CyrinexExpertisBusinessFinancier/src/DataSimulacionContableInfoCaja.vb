''' <summary>
''' Simulation data whose posting type is fixed to TipoCajaEfectivo, adding an IDCentroGestion
''' field.
''' </summary>
<Serializable()> _
Public Class DataSimulacionContableInfoCaja
    Inherits DataSimulacionContableInfo

    Public IDCentroGestion As String

    Public Sub New()
        MyBase.New(BusinessEnum.enumTipoContabilizacion.TipoCajaEfectivo)
    End Sub

End Class
