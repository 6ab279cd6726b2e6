''' <summary>
''' Serializable request naming what to undo, either by process Guid or by a table of elements, with
''' an optional new status.
''' </summary>
<Serializable()> Public Class DataDescontabilizacion

    Public IDProcess As Guid
    Public ElementosDescontabilizar As DataTable
    Public NuevaSituacion As Nullable(Of Integer)

    Sub New(ByVal IDProcess As Guid, Optional ByVal NuevaSituacion As Integer = -1)
        Me.IDProcess = IDProcess
        ' -1 means "not given" and leaves NuevaSituacion without a value, so a real status of -1
        ' cannot be passed through either constructor.
        If NuevaSituacion <> -1 Then Me.NuevaSituacion = NuevaSituacion
    End Sub


    Sub New(ByVal ElementosDescontabilizar As DataTable, Optional ByVal NuevaSituacion As Integer = -1)
        Me.ElementosDescontabilizar = ElementosDescontabilizar
        If NuevaSituacion <> -1 Then Me.NuevaSituacion = NuevaSituacion
    End Sub

End Class
