''' <summary>
''' Carries the movement IDs to mark as processed and the single IDApunte they will all be linked
''' to.
''' </summary>
<Serializable()> _
Public Class DataActualizarMovimientos

    Public IDMovimientos() As Integer = New Integer() {}
    Public IDApunte As Integer

    Public Sub New(ByVal IDMovimientos() As Integer, ByVal IDApunte As Integer)
        MyBase.New()
        Me.IDMovimientos = IDMovimientos
        Me.IDApunte = IDApunte
    End Sub

End Class
