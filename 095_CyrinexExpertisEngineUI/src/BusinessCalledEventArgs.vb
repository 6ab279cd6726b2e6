' Event data for a business call: it carries the entity name and the resulting BusinessData, and
' handlers can replace that data through Data.
Imports Cyrinex.Expertis.Engine

Public Class BusinessCalledEventArgs
    Inherits System.EventArgs

    Private mData As BusinessData
    Public EntityName As String

    Public Sub New(ByVal entityName As String, ByVal businessData As BusinessData)
        Me.EntityName = entityName
        mData = businessData
    End Sub
    Public Property Data() As BusinessData
        Get
            Return mData
        End Get
        Set(ByVal Value As BusinessData)
            mData = Value
        End Set
    End Property


End Class
