''' <summary>
''' Serializable pair linking a movement to a journal apunte. The full constructor also records the
''' exercise and entry number. The shorter one leaves IDEjercicio as Nothing and NAsiento as zero.
''' </summary>
<Serializable()> _
Public Class DataConciliarApunte

    Public IDMovimiento As Integer
    Public IDApunte As Integer
    Public NAsiento As Integer
    Public IDEjercicio As String

    'Constructor completo
    Public Sub New(ByVal IDMovimiento As Integer, ByVal IDApunte As Integer, ByVal IDEjercicio As String, ByVal NAsiento As Integer)
        MyBase.New()
        Me.IDMovimiento = IDMovimiento
        Me.IDApunte = IDApunte
        Me.IDEjercicio = IDEjercicio
        Me.NAsiento = NAsiento
    End Sub
    'Constructor sin Ejercicio y Nasiento
    Public Sub New(ByVal IDMovimiento As Integer, ByVal IDApunte As Integer)
        MyBase.New()
        Me.IDMovimiento = IDMovimiento
        Me.IDApunte = IDApunte
    End Sub

End Class
