' Packages an ImpuestosHidrocarburosSuministro.IESH1V1Ent, a Guid array and a LogProcess into one
' serializable object. The constructor fills the first two, and the log stays Nothing until a
' caller assigns it.
Imports Cyrinex.Expertis.Business.General

''' <summary>
''' Binary serialization also needs every field type to be serializable, so IESH1V1Ent and
''' LogProcess must allow it too.
''' </summary>
<Serializable()> _
Public Class DataSuministroImpuestosHidrocarburosResult
    Private _asientos As ImpuestosHidrocarburosSuministro.IESH1V1Ent
    Private _idAsientos As Guid()
    Private _log As LogProcess
    Public Sub New(ByVal asientos As ImpuestosHidrocarburosSuministro.IESH1V1Ent, ByVal idAsientos As Guid())
        Me.Asientos = asientos
        Me.IdAsientos = idAsientos
    End Sub

    Public Property Asientos() As ImpuestosHidrocarburosSuministro.IESH1V1Ent
        Get
            Return _asientos
        End Get
        Set(ByVal value As ImpuestosHidrocarburosSuministro.IESH1V1Ent)
            _asientos = value
        End Set
    End Property

    Public Property IdAsientos() As Guid()
        Get
            Return _idAsientos
        End Get
        Set(ByVal value As Guid())
            _idAsientos = value
        End Set
    End Property

    Public Property Log() As LogProcess
        Get
            Return _log
        End Get
        Set(ByVal value As LogProcess)
            _log = value
        End Set
    End Property

End Class
