' Simulation info for CSB43 postings. The base is built with the CSB43 posting type, movement IDs
' start as an empty array, and ConciliacionAutomatica starts as True.
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class DataSimulacionContableInfoMovto
    Inherits DataSimulacionContableInfo

    Public IDMovimientos() As Integer = New Integer() {}
    Public ConciliacionAutomatica As Boolean

    Public Sub New()
        MyBase.New(enumTipoContabilizacion.CSB43)
        Me.ConciliacionAutomatica = True
    End Sub

End Class
