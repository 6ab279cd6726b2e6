' Input for PrcContabilizacionMovimiento, built from a simulation info object. It takes that
' object's movement ID array and sets ConciliacionAutomatica to True.
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General

<Serializable()> _
Public Class DataPrcContabilizacionMovimiento
    Inherits DataPrcContabilizacion

    Public IDMovimientos() As Integer = New Integer() {}
    Public ConciliacionAutomatica As Boolean

    Public Sub New(ByVal data As DataSimulacionContableInfoMovto)
        MyBase.New(data)
        Me.IDMovimientos = data.IDMovimientos
        Me.ConciliacionAutomatica = True
    End Sub

End Class
