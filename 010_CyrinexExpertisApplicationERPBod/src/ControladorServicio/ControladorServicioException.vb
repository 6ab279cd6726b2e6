' Exception type for this namespace that adds no state and forwards each constructor to
' System.Exception.
Namespace ControladorServicio
Public Class ControladorServicioException
    Inherits System.Exception
    Public Sub New()
    End Sub
    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
    Public Sub New(ByVal message As String, ByVal innerException As Exception)
        MyBase.New(message, innerException)
    End Sub
    ''' <summary>
    ''' Serialization constructor, so the exception can be rebuilt from serialized data.
    ''' </summary>
    Public Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub
End Class
End Namespace
