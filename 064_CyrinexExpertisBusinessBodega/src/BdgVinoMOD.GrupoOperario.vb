Partial Public Class BdgVinoMOD

    ''' <summary>A crew (IDGrupo) whose workers are charged to a destination wine, the hour kind (IDHora) they work, the hours and how they are read (enumFactor).</summary>
    <Serializable()> Public Class dataGrupoOperario
        Public IDGrupo As String
        Public IDHora As String
        Public Cantidad As Double
        Public Factor As enumFactor
        Public Sub New(ByVal IDGrupo As String, ByVal IDHora As String, ByVal Cantidad As Double, ByVal Factor As enumFactor)
            Me.IDGrupo = IDGrupo
            Me.IDHora = IDHora
            Me.Cantidad = Cantidad
            Me.Factor = Factor
        End Sub
    End Class

    ''' <summary>A labour line for each worker of the crew, with the hour kind's rate for the worker's category (see OperariosGrupo).</summary>
    <Task()> Public Shared Function GeneracionOperariosPartesAgrupados(ByVal data As dataGrupoOperario, ByVal services As ServiceProvider) As DataTable
        Return OperariosGrupo.Generar(data.IDGrupo, data.IDHora, data.Cantidad, data.Factor)
    End Function

End Class
