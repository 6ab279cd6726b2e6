''' <summary>
''' Holds one operator and the head of a singly linked chain of dataPeriodo working periods. Each
''' period points to the next through SiguientePeriodo, which is Nothing at the end of the chain.
''' </summary>
<Serializable()> Public Class dataOperario

    Public IDOperario As String
    Public PrimerPeriodo As dataPeriodo
    Public Posicion As Integer
    Public Visible As Boolean

    Public Sub New(ByVal IDOperario As String)
        Me.IDOperario = IDOperario
    End Sub

    Public Sub New(ByVal IDOperario As String, ByVal Visible As Boolean, ByVal Posicion As Integer)
        MyClass.New(IDOperario)
        Me.Posicion = Posicion
        Me.Visible = Visible
    End Sub


End Class

<Serializable()> Public Class dataPeriodo

    Public Inicio As Date
    Public Fin As Date
    Public Factor As Integer
    Public SiguientePeriodo As dataPeriodo

    ''' <summary>
    ''' Factor is an Integer, so the Double argument is converted and any fraction is rounded.
    ''' </summary>
    Public Sub New(ByVal Inicio As Date, ByVal Fin As Date, ByVal Factor As Double)
        Me.Inicio = Inicio
        Me.Fin = Fin
        Me.Factor = Factor
    End Sub

End Class
