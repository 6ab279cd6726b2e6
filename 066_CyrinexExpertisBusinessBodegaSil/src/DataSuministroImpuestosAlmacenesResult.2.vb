' Serializable holder that pairs an IESM1V1Ent value with Guid identifiers, plus a LogProcess
' property.
Imports Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlmacenesSuministro
Imports Cyrinex.Expertis.Business.General

<Serializable()>
Public Class DataSuministroImpuestosAlmacenesResult
    Public Sub New(ByVal asientos As IESM1V1Ent, ByVal idAsientos() As Guid)
        Me.Asientos = asientos
        Me.IdAsientos = idAsientos

    End Sub
    Public Property Asientos As IESM1V1Ent

    Public Property IdAsientos As Guid()

    ''' <summary>
    ''' The constructor does not set this, so it stays Nothing until assigned.
    ''' </summary>
    Public Property Log As LogProcess

End Class
