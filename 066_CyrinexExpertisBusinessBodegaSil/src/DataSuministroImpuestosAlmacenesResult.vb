' Carries one outgoing message, the entry IDs it covers and its log. The parameterless constructor
' starts with a new log, and the caller may replace it afterwards.
#Region " Imports "

Imports Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlmacenesSuministro
Imports Cyrinex.Expertis.Business.General

#End Region

Public Class DataSuministroImpuestosAlmacenesResult

#Region " Constructores "

    Public Sub New()
        Me.Log = New LogProcess
    End Sub

    Public Sub New(ByVal mensaje As IESM1V1Ent, ByVal idAsientos As Guid())
        Me.New
        Me.Mensaje = mensaje
        Me.IdAsientos = idAsientos
    End Sub

#End Region

    Public Mensaje As IESM1V1Ent

    Public IdAsientos As Guid()

    Public Log As LogProcess

End Class
