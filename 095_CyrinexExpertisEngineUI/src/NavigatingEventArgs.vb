' Cancelable event data whose Action is fixed at construction, with Cancel inherited from
' CancelEventArgs.
Imports Cyrinex.Expertis.Engine

Public Class NavigatingEventArgs
    Inherits System.ComponentModel.CancelEventArgs

    Private mAction As DataProviderActions
    Public ReadOnly Property Action() As DataProviderActions
        Get
            Return mAction
        End Get
    End Property
    Public Sub New(ByVal action As DataProviderActions)
        mAction = action
    End Sub
End Class
