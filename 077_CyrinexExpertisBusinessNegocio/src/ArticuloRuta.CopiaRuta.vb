Partial Public Class ArticuloRuta

    ''' <summary>An item's route.</summary>
    <Serializable()> Public Class DatosEstRutaPrin
        Public IDArticulo As String
        Public IDRuta As String
    End Class

    ''' <summary>A route of an item to copy to another item, under IDRutaNueva (empty: the same ID).</summary>
    <Serializable()> Public Class DatosCopiaRuta
        Public IDArticuloOrigen As String
        Public IDRutaOrigen As String
        Public IDArticuloDestino As String
        Public IDRutaNueva As String
        Public Sub New(ByVal IDArticuloOrigen As String, ByVal IDRutaOrigen As String, ByVal IDArticuloDestino As String, ByVal IDRutaNueva As String)
            Me.IDArticuloOrigen = IDArticuloOrigen
            Me.IDRutaOrigen = IDRutaOrigen
            Me.IDArticuloDestino = IDArticuloDestino
            Me.IDRutaNueva = IDRutaNueva
        End Sub
    End Class

    ''' <summary>One operation (by its sequence) of a route of an item, to copy into a route of another item (empty: the same route ID).</summary>
    <Serializable()> Public Class DatosCopiaRutaOperacion
        Public IDArticuloOrigen As String
        Public IDRutaOrigen As String
        Public IDOperacion As String
        Public Secuencia As Integer
        Public IDArticuloDestino As String
        Public IDRutaDestino As String
        Public Sub New(ByVal IDArticuloOrigen As String, ByVal IDRutaOrigen As String, ByVal IDOperacion As String, ByVal Secuencia As Integer, _
                       ByVal IDArticuloDestino As String, ByVal IDRutaDestino As String)
            Me.IDArticuloOrigen = IDArticuloOrigen
            Me.IDRutaOrigen = IDRutaOrigen
            Me.IDOperacion = IDOperacion
            Me.Secuencia = Secuencia
            Me.IDArticuloDestino = IDArticuloDestino
            Me.IDRutaDestino = IDRutaDestino
        End Sub
    End Class

    ''' <summary>Marks the item's route IDRuta as its main one (Principal) and its other routes as not main.</summary>
    <Task()> Public Shared Sub EstablecerRutaPrincipal(ByVal data As DatosEstRutaPrin, ByVal services As ServiceProvider)
        Dim dt As DataTable = New ArticuloRuta().Filter(New StringFilterItem("IDArticulo", data.IDArticulo))
        For Each dr As DataRow In dt.Rows
            dr("Principal") = (dr("IDRuta") & String.Empty = data.IDRuta)
        Next
        If dt.Rows.Count > 0 Then BusinessHelper.UpdateTable(GetType(ArticuloRuta).Name, dt)
    End Sub

    ''' <summary>Deletes the item's route: its operations (tbRuta) and the route itself.</summary>
    <Task()> Public Shared Sub EliminarRuta(ByVal data As DatosEstRutaPrin, ByVal services As ServiceProvider)
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", data.IDArticulo))
        f.Add(New StringFilterItem("IDRuta", data.IDRuta))
        For Each bh As BusinessHelper In New BusinessHelper() {New Ruta, New ArticuloRuta}
            Dim dt As DataTable = bh.Filter(f)
            For Each dr As DataRow In dt.Rows
                dr.Delete()
            Next
            If dt.Rows.Count > 0 Then BusinessHelper.UpdateTable(bh.GetType.Name, dt)
        Next
    End Sub

    ''' <summary>
    ''' Copies a route of an item to another item: the route (main when the item has none yet) unless
    ''' the item already has it, and the source's operations with new IDRutaOp.
    ''' </summary>
    <Task()> Public Shared Sub CopiarRuta(ByVal data As DatosCopiaRuta, ByVal services As ServiceProvider)
        Dim IDRuta As String = IIf(Length(data.IDRutaNueva) > 0, data.IDRutaNueva, data.IDRutaOrigen)
        Dim oAR As New ArticuloRuta
        Dim fOrig As New Filter
        fOrig.Add(New StringFilterItem("IDArticulo", data.IDArticuloOrigen))
        fOrig.Add(New StringFilterItem("IDRuta", data.IDRutaOrigen))
        Dim dtOrig As DataTable = oAR.Filter(fOrig)
        Dim dtDestino As DataTable = oAR.Filter(New StringFilterItem("IDArticulo", data.IDArticuloDestino))
        If dtDestino.Select("IDRuta = '" & IDRuta.Replace("'", "''") & "'").Length = 0 Then
            Dim dtNew As DataTable = oAR.AddNew()
            Dim dr As DataRow = dtNew.NewRow
            If dtOrig.Rows.Count > 0 Then
                For Each col As DataColumn In dtOrig.Columns
                    If dtNew.Columns.Contains(col.ColumnName) Then dr(col.ColumnName) = dtOrig.Rows(0)(col)
                Next
            End If
            dr("IDArticulo") = data.IDArticuloDestino
            dr("IDRuta") = IDRuta
            dr("Principal") = (dtDestino.Select("Principal = True").Length = 0)
            dtNew.Rows.Add(dr)
            BusinessHelper.UpdateTable(GetType(ArticuloRuta).Name, dtNew)
        End If
        CopiarOperaciones(New Ruta().Filter(fOrig, "Secuencia"), data.IDArticuloDestino, IDRuta)
    End Sub

    ''' <summary>Copies one operation of a route (its sequence and operation) into a route of another item.</summary>
    <Task()> Public Shared Sub CopiarRutaOperacion(ByVal data As DatosCopiaRutaOperacion, ByVal services As ServiceProvider)
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", data.IDArticuloOrigen))
        f.Add(New StringFilterItem("IDRuta", data.IDRutaOrigen))
        f.Add(New StringFilterItem("IDOperacion", data.IDOperacion))
        f.Add(New NumberFilterItem("Secuencia", data.Secuencia))
        CopiarOperaciones(New Ruta().Filter(f), data.IDArticuloDestino, IIf(Length(data.IDRutaDestino) > 0, data.IDRutaDestino, data.IDRutaOrigen))
    End Sub

    Private Shared Sub CopiarOperaciones(ByVal dtOps As DataTable, ByVal IDArticulo As String, ByVal IDRuta As String)
        If dtOps.Rows.Count = 0 Then Exit Sub
        Dim dtNew As DataTable = New Ruta().AddNew()
        For Each op As DataRow In dtOps.Rows
            Dim dr As DataRow = dtNew.NewRow
            For Each col As DataColumn In dtOps.Columns
                If dtNew.Columns.Contains(col.ColumnName) Then dr(col.ColumnName) = op(col)
            Next
            dr("IDRutaOp") = AdminData.GetAutoNumeric
            dr("IDArticulo") = IDArticulo
            dr("IDRuta") = IDRuta
            dtNew.Rows.Add(dr)
        Next
        BusinessHelper.UpdateTable(GetType(Ruta).Name, dtNew)
    End Sub

End Class
