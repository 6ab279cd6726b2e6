''' <summary>
''' Cancelable event data carrying a value and a Handled flag, which start as Nothing and False;
''' Cancel comes from CancelEventArgs.
''' </summary>
Public Class NotInListEventArgs : Inherits System.ComponentModel.CancelEventArgs

#Region " Variables privadas "
    Dim mValue As Object
    Dim mHandled As Boolean
#End Region

    Public Sub New()

    End Sub


    Public Property Value() As Object
        Get
            Return Me.mValue
        End Get
        Set(ByVal Value As Object)
            Me.mValue = Value
        End Set
    End Property

    Public Property Handled() As Boolean
        Get
            Return Me.mHandled
        End Get
        Set(ByVal Value As Boolean)
            Me.mHandled = Value
        End Set
    End Property

End Class
