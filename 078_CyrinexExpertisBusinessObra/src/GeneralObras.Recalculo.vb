Partial Public Class GeneralObras

#Region " Recálculo de importes de los trabajos "

    ''' <summary>
    ''' Columns of a document's dtRecalcularImportes: the job and, for each kind of line, whether
    ''' its amounts must be summed again into the job (ObraTrabajo.RecalcularImportesObraTrabajo
    ''' and ObraTrabajoPresup.RecalcularImportesObraTrabajoPresup pass them, in this order, to the
    ''' stored procedures).
    ''' </summary>
    Private Shared ReadOnly ColumnasRecalculo() As String = New String() {"Material", "MOD", "Centros", "Gastos", "Varios", "Medicion", _
                                                                          "MaterialControl", "MODControl", "CentrosControl", "GastosControl", "VariosControl", "MedicionControl"}

    ''' <summary>
    ''' The column of dtRecalcularImportes that a change in the lines of an entity marks (the
    ''' entity is the name of the document's table, planned and budget lines alike); Nothing for the
    ''' job itself, whose change (quantity, line type, parent) marks every column.
    ''' </summary>
    Private Shared Function ColumnaRecalculo(ByVal EntityName As String) As String
        Select Case UCase(EntityName & String.Empty)
            Case UCase(GetType(ObraMaterial).Name), UCase(GetType(ObraPresupMaterial).Name)
                Return "Material"
            Case UCase(GetType(ObraMOD).Name), UCase(GetType(ObraPresupMOD).Name)
                Return "MOD"
            Case UCase(GetType(ObraCentro).Name), UCase(GetType(ObraPresupCentro).Name)
                Return "Centros"
            Case UCase(GetType(ObraGasto).Name), UCase(GetType(ObraPresupGasto).Name)
                Return "Gastos"
            Case UCase(GetType(ObraVarios).Name), UCase(GetType(ObraPresupVarios).Name)
                Return "Varios"
            Case UCase(GetType(ObraMedicion).Name), UCase(GetType(ObraPresupMedicion).Name)
                Return "Medicion"
            Case UCase(GetType(ObraMaterialControl).Name)
                Return "MaterialControl"
            Case UCase(GetType(ObraMODControl).Name)
                Return "MODControl"
            Case UCase(GetType(ObraCentroControl).Name)
                Return "CentrosControl"
            Case UCase(GetType(ObraGastoControl).Name)
                Return "GastosControl"
            Case UCase(GetType(ObraVariosControl).Name)
                Return "VariosControl"
            Case UCase(GetType(ObraCertificacionTrabajo).Name), UCase(GetType(ObraCertificacionMedicion).Name)
                ' What is certified is what the job has really carried out.
                Return "MedicionControl"
            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Notes in the document that the amounts of a job must be recalculated when the document is
    ''' saved (RecalcularImportes of ProcesoObra and ProcesoObraPresup): one row per job in
    ''' doc.dtRecalcularImportes, made on the first call, with the column of the changed entity
    ''' set. A job of 0 (a line that had none) notes nothing.
    ''' </summary>
    <Task()> Public Shared Sub ConfigurarRecalculoImportes(ByVal data As DatosRecalcularImportes, ByVal services As ServiceProvider)
        If data.doc Is Nothing OrElse data.IDTrabajo = 0 Then Exit Sub

        If data.doc.dtRecalcularImportes Is Nothing Then
            Dim dt As New DataTable("RecalcularImportes")
            dt.Columns.Add("IDTrabajo", GetType(Integer))
            For Each columna As String In ColumnasRecalculo
                dt.Columns.Add(columna, GetType(Boolean)).DefaultValue = False
            Next
            dt.PrimaryKey = New DataColumn() {dt.Columns("IDTrabajo")}
            data.doc.dtRecalcularImportes = dt
        End If

        Dim dr As DataRow = data.doc.dtRecalcularImportes.Rows.Find(data.IDTrabajo)
        If dr Is Nothing Then
            dr = data.doc.dtRecalcularImportes.NewRow
            dr("IDTrabajo") = data.IDTrabajo
            data.doc.dtRecalcularImportes.Rows.Add(dr)
        End If

        Dim col As String = ColumnaRecalculo(data.EntityName)
        If col Is Nothing Then
            For Each columna As String In ColumnasRecalculo
                dr(columna) = True
            Next
        Else
            dr(col) = True
        End If
    End Sub

#End Region

#Region " Precio de venta de materiales "

    ''' <summary>
    ''' The sale price of a material line: its cost price (of the budget, planned or actual amount
    ''' given by TipoImporte) net of its three discounts, with its margin applied
    ''' (Comunes.AplicarMargen). A margin that cannot be applied (100% or more on the sale price)
    ''' leaves PrecioVentaA as it was.
    ''' </summary>
    <Task()> Public Shared Sub CalcularPrecioVentaMateriales(ByVal data As datosCalculoPrecioVentaMateriales, ByVal services As ServiceProvider)
        Dim dtos As New datosAplicarDtos(data.Precio, data.Dto1, data.Dto2, data.Dto3)
        Dim coste As Double = ProcessServer.ExecuteTask(Of datosAplicarDtos, Double)(AddressOf AplicarDtos, dtos, services)

        Dim margen As New datosCalculoPrecioVenta(coste, data.Margen)
        ProcessServer.ExecuteTask(Of datosCalculoPrecioVenta)(AddressOf CalcularPrecioVenta, margen, services)
        If Not margen.Cancel Then data.PrecioVentaA = margen.Venta
    End Sub

#End Region

End Class
