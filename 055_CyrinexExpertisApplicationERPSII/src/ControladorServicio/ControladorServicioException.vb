' Exception type for the service controller layer; each constructor only forwards its arguments to
' the matching Exception base constructor.
Imports System.Runtime.Serialization

Namespace ControladorServicio
    '''<summary>
    ''' Excepción de tratamiento de la capa del controlador del servicio SII
    ''' </summary>
    Public Class ControladorServicioException
        Inherits Exception

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Public Sub New(ByVal message As String, ByVal innerException As Exception)
            MyBase.New(message, innerException)
        End Sub

        ''' <summary>
        ''' Deserialization constructor: the base class rebuilds the message and inner exception
        ''' from info.
        ''' </summary>
        Public Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

    End Class

End Namespace
