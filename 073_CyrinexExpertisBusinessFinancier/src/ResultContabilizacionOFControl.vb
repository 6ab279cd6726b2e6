' Serializable posting result for OF control that also holds production-quantity data keyed by
' integer.
Option Compare Text
Option Strict Off

<Serializable()> _
Public Class ResultContabilizacionOFControl
    Inherits Cyrinex.Expertis.Business.Financiero.ResultContabilizacion

#Region " Members "

    Public lstProduccionCantidad As Dictionary(Of Integer, DataProduccionCantidad)

#End Region

End Class
