''' <summary>
''' Se lanza antes de ejecutar la consulta de un formulario de consulta: los manejadores añaden
''' sus criterios a Filter o cancelan la consulta con Cancel.
''' </summary>
Public Class QueryExecutingEventArgs
    Inherits System.ComponentModel.CancelEventArgs

    Private mFilter As New CIMntoFilter

    Public Property Filter() As CIMntoFilter
        Get
            Return mFilter
        End Get
        Set(ByVal value As CIMntoFilter)
            mFilter = value
        End Set
    End Property

End Class

''' <summary>
''' Se lanza después de ejecutar la consulta de un formulario de consulta, con su resultado.
''' </summary>
Public Class QueryExecutedEventArgs
    Inherits System.EventArgs

    Private mData As DataTable

    Public Sub New(ByVal data As DataTable)
        mData = data
    End Sub

    Public ReadOnly Property Data() As DataTable
        Get
            Return mData
        End Get
    End Property

End Class
