' Event data carrying the DataProviderActions value it was created with, exposed read-only as
' Action.
Imports Cyrinex.Expertis.Engine

Public Class NavigatedEventArgs
    Inherits System.EventArgs

    Private mAction As DataProviderActions
    Public ReadOnly Property Action() As DataProviderActions
        Get
            Return mAction
        End Get
    End Property
    Public Sub New(ByVal actions As Cyrinex.Expertis.Engine.DataProviderActions)
        MyBase.New()
        Me.mAction = actions
    End Sub

End Class
