' Extends the reply-handling input with a flag stating whether the reply belongs to a modification
' rather than a cancellation.
Option Compare Text

<System.Serializable()>
Public Class DataTratarRespuestaAnulacionModificacion
    Inherits DataTratarRespuesta

    ''' <summary>
    ''' The first four arguments go to the DataTratarRespuesta constructor, and only the flag is
    ''' stored here.
    ''' </summary>
    Public Sub New(ByVal idControlEnvio As Guid, ByVal nombreFicheroRespuesta As String, ByVal resultadoEnvio As Object, ByVal idAsientos() As Guid, ByVal blnModificacion As Boolean)

        MyBase.New(idControlEnvio, nombreFicheroRespuesta, resultadoEnvio, idAsientos)

        Me.blnModificacion = blnModificacion

    End Sub

    ''' <summary>
    ''' False unless the constructor or the setter assigns it.
    ''' </summary>
    Private _blnModificacion As Boolean = False

    Public Property blnModificacion() As Boolean
        Get
            Return _blnModificacion
        End Get
        Set(ByVal Value As Boolean)
            _blnModificacion = Value
        End Set
    End Property

End Class
