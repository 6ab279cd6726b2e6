' Serializable result that pairs a LogProcess with a DataTable of result rows. The empty
' constructor leaves both as Nothing, while the second constructor stores both references exactly
' as they are passed.
Imports Cyrinex.Expertis.Business.General
<Serializable()> _
Public Class DataConsultaResult
    Private _log As LogProcess
    Private _datosResultado As DataTable

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Neither argument is checked, so Nothing is accepted for either one.
    ''' </summary>
    Public Sub New(ByVal log As LogProcess, ByVal datosResultado As DataTable)
        Me.Log = log
        Me.DatosResultado = datosResultado
    End Sub

    Public Property Log() As LogProcess
        Get
            Return Me._log
        End Get
        Set(ByVal value As LogProcess)
            Me._log = value
        End Set
    End Property

    Public Property DatosResultado() As DataTable
        Get
            Return Me._datosResultado
        End Get
        Set(ByVal value As DataTable)
            Me._datosResultado = value
        End Set
    End Property

End Class
