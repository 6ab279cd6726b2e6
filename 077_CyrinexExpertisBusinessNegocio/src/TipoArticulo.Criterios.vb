' Valuation criteria of an item type (004 Articulos: MntoTipoArticulos). When a type's criteria
' change, the screen may carry them to every item of the type.
Partial Public Class TipoArticulo

    ''' <summary>The type and the criteria its items get (CriterioValoracion, RecalcularValoracion).</summary>
    <Serializable()> Public Class DataActualizarTipoCriterios
        Public IDTipo As String
        Public recalcularValoracion As Integer
        Public criterioValoracion As Integer

        Public Sub New()
        End Sub

        Public Sub New(ByVal idTipo As String, ByVal recalcular As enumtaValoracionSalidas, ByVal criterio As enumtaValoracion)
            Me.IDTipo = idTipo
            Me.recalcularValoracion = recalcular
            Me.criterioValoracion = criterio
        End Sub
    End Class

    ''' <summary>
    ''' Gives every item of the type the valuation criterion and, unless it is Ninguno (no choice),
    ''' the recalculation of outgoing movements.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarTipoCriterios(ByVal data As DataActualizarTipoCriterios, ByVal services As ServiceProvider)
        Dim art As New Articulo
        Dim dt As DataTable = art.Filter(New StringFilterItem("IDTipo", data.IDTipo))
        For Each dr As DataRow In dt.Rows
            If data.recalcularValoracion <> enumtaValoracionSalidas.Ninguno Then dr("RecalcularValoracion") = data.recalcularValoracion
            dr("CriterioValoracion") = data.criterioValoracion
        Next
        art.Update(dt)
    End Sub

End Class
