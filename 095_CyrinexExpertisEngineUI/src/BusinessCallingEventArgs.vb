' Cancelable event data for a business call: it carries the entity name and read-only
' BusinessCallData, and handlers can set the Cancel flag inherited from CancelEventArgs.
Imports Cyrinex.Expertis.Engine

Public Class BusinessCallingEventArgs
    Inherits System.ComponentModel.CancelEventArgs

    Private mData As BusinessCallData
    Public EntityName As String

    Public Sub New(ByVal entityName As String, ByVal businessData As BusinessCallData)
        Me.EntityName = entityName
        mData = businessData
    End Sub
    Public ReadOnly Property Data() As BusinessCallData
        Get
            Return mData
        End Get
    End Property
End Class
