' Event data pairing a count with a last date. NewAlertWarningEventArgs and RefreshedDataEventArgs
' add only a public constructor over the shared AlertDataEventArgs base, so handlers read the same
' Count and LastDate from either.
Option Compare Text

Public Class NewAlertWarningEventArgs
Inherits AlertDataEventArgs

    Public Sub New(ByVal count As Integer, ByVal lastDate As Date)
        MyBase.New(count, lastDate)
    End Sub

End Class

Public Class RefreshedDataEventArgs
    Inherits AlertDataEventArgs

    Public Sub New(ByVal count As Integer, ByVal lastDate As Date)
        MyBase.New(count, lastDate)
    End Sub
End Class

Public Class AlertDataEventArgs
    Inherits EventArgs
    Private m_Count As Integer
    Private m_LastDate As Date

    ''' <summary>
    ''' This constructor is protected, so only derived classes can create instances. Both values are
    ''' stored unchanged for the read-only properties.
    ''' </summary>
    Protected Sub New(ByVal count As Integer, ByVal lastDate As Date)
        Me.m_Count = count
        Me.m_LastDate = lastDate
    End Sub

    Public ReadOnly Property Count() As Integer
        Get
            Return Me.m_Count
        End Get
    End Property

    Public ReadOnly Property LastDate() As DateTime
        Get
            Return Me.m_LastDate
        End Get
    End Property
End Class
