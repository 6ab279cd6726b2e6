Partial Public Class Estructura

    ''' <summary>A structure of an item (IDArticulo, IDEstructura) and, for one line, its component.</summary>
    <Serializable()> Public Class DatosElimComp
        Public IDArticulo As String
        Public IDEstructura As String
        Public IDComponente As String
    End Class

    ''' <summary>The component to replace, its substitute and the rows of the parents (IDArticulo, IDEstructura) the user marked.</summary>
    <Serializable()> Public Class DatosSustComp
        Public IDComponenteAnterior As String
        Public IDComponenteNuevo As String
        Public DtMarcados As DataTable
    End Class

    ''' <summary>
    ''' Where an item is used (implosion): the structure lines that take it as a component
    ''' (vFrmCopiaEstructuraImplosion: each line turned round, its IDComponente the parent item with
    ''' its description and purchase/sale/manufacture flags), so the tree goes on a level up.
    ''' </summary>
    <Task()> Public Shared Function ObtenerImplosion(ByVal IDComponente As String, ByVal services As ServiceProvider) As DataTable
        Return New BE.DataEngine().Filter("vFrmCopiaEstructuraImplosion", New StringFilterItem("IDArticulo", IDComponente), Nothing, "IDComponente, IDEstructura")
    End Function

    ''' <summary>Removes the component's lines from the item's structure (tbEstructura) and its row of that structure (tbArticuloEstructura).</summary>
    <Task()> Public Shared Sub EliminarComponente(ByVal data As DatosElimComp, ByVal services As ServiceProvider)
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", data.IDArticulo))
        f.Add(New StringFilterItem("IDEstructura", data.IDEstructura))
        f.Add(New StringFilterItem("IDComponente", data.IDComponente))
        For Each bh As BusinessHelper In New BusinessHelper() {New Estructura, New ArticuloEstructura}
            Dim dt As DataTable = bh.Filter(f)
            For Each dr As DataRow In dt.Rows
                dr.Delete()
            Next
            If dt.Rows.Count > 0 Then BusinessHelper.UpdateTable(bh.GetType.Name, dt)
        Next
    End Sub

    ''' <summary>
    ''' Adds to the destination structure either the dropped component (EsComponente, with its
    ''' quantities) or every component of the source structure; a component the destination already
    ''' holds, or the destination item itself, is not added.
    ''' </summary>
    <Task()> Public Shared Sub CopiarComponenteInfo(ByVal data As CopiarComponentesInfo, ByVal services As ServiceProvider)
        Dim oEstr As New Estructura
        Dim fDest As New Filter
        fDest.Add(New StringFilterItem("IDArticulo", data.IDArticuloDestino))
        fDest.Add(New StringFilterItem("IDEstructura", data.IDEstructuraDestino))
        Dim dtDest As DataTable = oEstr.Filter(fDest)
        Dim existentes As New List(Of String)
        For Each dr As DataRow In dtDest.Rows
            existentes.Add(dr("IDComponente") & String.Empty)
        Next

        Dim dtOrigen As DataTable
        If data.EsComponente Then
            dtOrigen = oEstr.AddNew()
            Dim dr As DataRow = dtOrigen.NewRow
            dr("IDComponente") = data.IDComponente
            dr("Cantidad") = data.Cantidad
            dr("Merma") = data.Merma
            dr("Factor") = data.Factor
            dr("CantidadProduccion") = data.CantidadProduccion
            If Length(data.IDUdMedidaProduccion) > 0 Then dr("IDUdMedidaProduccion") = data.IDUdMedidaProduccion
            dtOrigen.Rows.Add(dr)
        Else
            Dim fOrig As New Filter
            fOrig.Add(New StringFilterItem("IDArticulo", data.IDArticuloOrigen))
            fOrig.Add(New StringFilterItem("IDEstructura", data.IDEstructuraOrigen))
            dtOrigen = oEstr.Filter(fOrig)
        End If

        Dim dtNew As DataTable = oEstr.AddNew()
        For Each dr As DataRow In dtOrigen.Rows
            Dim comp As String = dr("IDComponente") & String.Empty
            If existentes.Contains(comp) OrElse comp = data.IDArticuloDestino Then Continue For
            Dim nueva As DataRow = dtNew.NewRow
            For Each c As String In New String() {"IDComponente", "Cantidad", "Merma", "Factor", "CantidadProduccion", "IDUdMedidaProduccion"}
                nueva(c) = dr(c)
            Next
            nueva("IDEstrComp") = AdminData.GetAutoNumeric
            nueva("IDArticulo") = data.IDArticuloDestino
            nueva("IDEstructura") = data.IDEstructuraDestino
            dtNew.Rows.Add(nueva)
            existentes.Add(comp)
        Next
        If dtNew.Rows.Count > 0 Then BusinessHelper.UpdateTable(GetType(Estructura).Name, dtNew)
    End Sub

    ''' <summary>
    ''' Replaces the component by its substitute in the structures (tbEstructura's lines, tbArticuloEstructura's
    ''' rows) of the marked parents (column
    ''' Expertis.CheckValue when the grid sends it, else every row): each row gets Sustituido and,
    ''' where nothing was replaced, MensajeError (the parent would take itself, or its structure
    ''' already holds the substitute, or no longer holds the component). Returns the rows.
    ''' </summary>
    <Task()> Public Shared Function SustituirComponente(ByVal data As DatosSustComp, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable = data.DtMarcados
        If dt Is Nothing Then Return Nothing
        If Not dt.Columns.Contains("MensajeError") Then dt.Columns.Add("MensajeError", GetType(String))
        If Not dt.Columns.Contains("Sustituido") Then dt.Columns.Add("Sustituido", GetType(Boolean))
        dt.Columns("MensajeError").ReadOnly = False
        dt.Columns("Sustituido").ReadOnly = False
        Dim conCheck As Boolean = dt.Columns.Contains("Expertis.CheckValue")
        Dim oEstr As New Estructura
        For Each dr As DataRow In dt.Rows
            If conCheck AndAlso Not CBool(Nz(dr("Expertis.CheckValue"), False)) Then Continue For
            Dim f As New Filter
            f.Add(New StringFilterItem("IDArticulo", dr("IDArticulo") & String.Empty))
            f.Add(New StringFilterItem("IDEstructura", dr("IDEstructura") & String.Empty))
            Dim dtLineas As DataTable = oEstr.Filter(f)
            Dim lineas() As DataRow = dtLineas.Select("IDComponente = '" & data.IDComponenteAnterior.Replace("'", "''") & "'")
            Dim dtArtEstr As DataTable = New ArticuloEstructura().Filter(New StringFilterItem("IDArticulo", dr("IDArticulo") & String.Empty))
            If dr("IDArticulo") & String.Empty = data.IDComponenteNuevo Then
                dr("Sustituido") = False
                dr("MensajeError") = "El Artículo no puede ser componente de sí mismo."
            ElseIf dtLineas.Select("IDComponente = '" & data.IDComponenteNuevo.Replace("'", "''") & "'").Length > 0 _
                OrElse dtArtEstr.Select("IDComponente = '" & data.IDComponenteNuevo.Replace("'", "''") & "'").Length > 0 Then
                dr("Sustituido") = False
                dr("MensajeError") = "La estructura ya contiene el componente sustituto."
            ElseIf lineas.Length = 0 Then
                dr("Sustituido") = False
                dr("MensajeError") = "La estructura no contiene el componente a sustituir."
            Else
                For Each l As DataRow In lineas
                    l("IDComponente") = data.IDComponenteNuevo
                Next
                BusinessHelper.UpdateTable(GetType(Estructura).Name, dtLineas)
                For Each l As DataRow In dtArtEstr.Select("IDEstructura = '" & (dr("IDEstructura") & String.Empty).Replace("'", "''") & "' AND IDComponente = '" & data.IDComponenteAnterior.Replace("'", "''") & "'")
                    l("IDComponente") = data.IDComponenteNuevo
                Next
                BusinessHelper.UpdateTable(GetType(ArticuloEstructura).Name, dtArtEstr)
                dr("Sustituido") = True
                dr("MensajeError") = "Componente sustituido."
            End If
        Next
        Return dt
    End Function

End Class
