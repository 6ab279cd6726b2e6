' Removes and generates the imputation rows (material, MOD, centre, varios and analysis) that hang
' off a destination wine line, and wires the grids' row-deletion events. When a destination line
' is deleted, EliminarTodasImputacionesVinoRelacionadasGridDestino passes its ID to the per-grid
' routine. That routine first clears the dependent analysis headers in mdtVinoAnalisis or lots in
' mdtLotesVinoMaterial, then the grid rows whose IDRelacionado matches. GenerarImputacionesLinea
' works the other way: it builds an imputation request for one destination line, runs it through
' the business layer and merges the returned tables into the grids through IncorporarRegistros.
' Option Compare Text makes the string comparisons here case-insensitive, including grid names and
' late-bound ID matches.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports System.Data.DataTableExtensions

Partial Public Class BdgCtrlOperacion
    Inherits System.Windows.Forms.UserControl

#Region "Campos Privados"

#End Region

#Region "Métodos "

    ''' <summary>
    ''' Elimina las imputaciones relacionadas con los registros del grid destino.
    ''' Se eliminan las cabeceras de los análisis y sus detalles, así como también los registros de LotesVinoMaterial
    ''' </summary>
    Protected Overridable Sub EliminarTodasImputacionesVinoRelacionadasGridDestino(ByVal ID As Guid)

        ' Each grid is cleared on its own, and a grid with no bound table is skipped inside the
        ' called routine, so no check is needed here.
        EliminarImputacionesVinoRelacionadasGridDestino(GrdOperacionVinoMaterial, ID)
        EliminarImputacionesVinoRelacionadasGridDestino(GrdOperacionVinoCentro, ID)
        EliminarImputacionesVinoRelacionadasGridDestino(GrdOperacionVinoMOD, ID)
        EliminarImputacionesVinoRelacionadasGridDestino(GrdOperacionVinoVarios, ID)
        ' The analysis grid is only cleared for production operations; for any other class its
        ' rows and the headers in mdtVinoAnalisis are left untouched.
        If ClaseOperacion = BdgClaseOperacion.Producción Then
            EliminarImputacionesVinoRelacionadasGridDestino(GrdOperacionVinoAnalisis, ID)
        End If

    End Sub

    ''' <summary>
    ''' Elimina las cabeceras de los análisis asociados al registro del grid destino.
    ''' </summary>
    ''' <param name="g">grid</param>
    ''' <param name="ID">ID del registro eliminado (LineaOperacionVino)</param>
    Protected Overridable Sub EliminarCabecerasAnalisis(ByVal g As Grid, ByVal ID As Guid)

        ' Acts only on the analysis grid with a bound table; for any other grid it returns without
        ' changes, so callers can pass any grid.
        If Not TryCast(g, GridBase).DataSource Is Nothing AndAlso _
        g.Name = GrdOperacionVinoAnalisis.Name Then
            ' Collects each distinct IDAnalisis among the rows tied to the deleted line, e.g.
            ' three rows with IDAnalisis A, A, B give the list {A, B}, so each header is searched
            ' once.
            Dim lstImputaciones As List(Of Object) = CType(TryCast(g, GridBase).DataSource, DataTable).AsEnumerable() _
                                                        .Where(Function(x) CType(x("IDRelacionado"), Guid) = ID) _
                                                        .Select(Function(x) x("IDAnalisis")) _
                                                        .Distinct().ToList
            If Not lstImputaciones Is Nothing AndAlso lstImputaciones.Count > 0 Then
                For Each objAnalisis As Object In lstImputaciones
                    If Not mdtVinoAnalisis Is Nothing Then
                        ' ToList materializes the matches before deleting, because deleting while
                        ' enumerating the table's rows would change the collection being walked;
                        ' the match is a late-bound Object comparison, case-insensitive for string
                        ' IDs.
                        Dim lst2Funciones As List(Of DataRow) = mdtVinoAnalisis.AsEnumerable() _
                                                                .Where(Function(x) x("IDAnalisis") = objAnalisis).ToList
                        If Not lst2Funciones Is Nothing AndAlso lst2Funciones.Count > 0 Then
                            For Each dr As DataRow In lst2Funciones
                                ' Delete detaches a row that was only Added, while a loaded row
                                ' becomes Deleted and AcceptChanges then removes it, so in both
                                ' cases no row is left in Deleted state in the table.
                                dr.Delete()
                                If Not dr.RowState = DataRowState.Detached Then dr.AcceptChanges()
                            Next
                        End If
                    End If
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Elimina la trazabilidad de los lotes de material relacionado con el LineaOperacionVino eliminado.
    ''' </summary>
    ''' <param name="g">grid</param>
    ''' <param name="ID">ID del registro eliminado (LineaOperacionVino)</param>
    Protected Overridable Sub EliminarLoteMaterial(ByVal g As Grid, ByVal ID As Guid)

        If Not TryCast(g, GridBase).DataSource Is Nothing AndAlso _
        g.Name = GrdOperacionVinoMaterial.Name Then
            ' Same pattern as for the analysis headers, keyed by IDLote: for each distinct lot
            ' used by the deleted line's material rows, every row of that lot in
            ' mdtLotesVinoMaterial is removed.
            Dim lstImputaciones As List(Of Object) = CType(TryCast(g, GridBase).DataSource, DataTable).AsEnumerable() _
                                                        .Where(Function(x) CType(x("IDRelacionado"), Guid) = ID) _
                                                        .Select(Function(x) x("IDLote")) _
                                                        .Distinct().ToList
            If Not lstImputaciones Is Nothing AndAlso lstImputaciones.Count > 0 Then
                For Each objLote As Object In lstImputaciones
                    If Not mdtLotesVinoMaterial Is Nothing Then
                        Dim lst2Funciones As List(Of DataRow) = mdtLotesVinoMaterial.AsEnumerable() _
                                                                .Where(Function(x) x("IDLote") = objLote).ToList
                        If Not lst2Funciones Is Nothing AndAlso lst2Funciones.Count > 0 Then
                            For Each dr As DataRow In lst2Funciones
                                dr.Delete()
                                If Not dr.RowState = DataRowState.Detached Then dr.AcceptChanges()
                            Next
                        End If
                    End If
                Next
            End If
        End If

    End Sub
    ''' <summary>
    ''' Elimina las imputaciones asociadas al registro del grid destino.
    ''' Se eliminan las imputaciones con IDRelacionado = ID
    ''' </summary>
    ''' <param name="g">grid</param>
    ''' <param name="ID">ID del registro eliminado (LineaOperacionVino)</param>
    Protected Overridable Sub EliminarImputacionesVinoRelacionadasGridDestino(ByVal g As Grid, ByVal ID As Guid)

        If Not TryCast(g, GridBase).DataSource Is Nothing Then
            ' These helpers must run before the grid rows below are deleted, because they read
            ' IDAnalisis and IDLote from those same rows; once deleted and accepted the rows are
            ' gone and nothing would match.
            If g.Name = GrdOperacionVinoAnalisis.Name Then EliminarCabecerasAnalisis(g, ID)
            If g.Name = GrdOperacionVinoMaterial.Name Then EliminarLoteMaterial(g, ID)
            ' Takes every row whose IDRelacionado equals ID; with no match the list is empty and
            ' nothing happens.
            Dim lstImputaciones As List(Of DataRow) = CType(TryCast(g, GridBase).DataSource, DataTable).AsEnumerable() _
                                                        .Where(Function(x) CType(x("IDRelacionado"), Guid) = ID).ToList
            If Not lstImputaciones Is Nothing AndAlso lstImputaciones.Count > 0 Then
                For Each dr As DataRow In lstImputaciones
                    ' Delete raises RowDeleted on this table, which AddDeleteHandler connects to
                    ' EliminarImputacionesRelacionadas for the material, MOD, centre and varios
                    ' grids.
                    dr.Delete()
                    If Not dr.RowState = DataRowState.Detached Then dr.AcceptChanges()
                Next
            End If
        End If

    End Sub

    Protected Overridable Sub GenerarImputacionesLinea(ByVal Dr As DataRow)
        If Not Dr Is Nothing Then
            ' -1 marks an unknown movement type. It stays so when the operation-type combo is
            ' empty, has no selected row or has a null TipoMovimiento, and then no imputations are
            ' generated.
            Dim TipoOperacion As TipoMovimiento = -1
            If Length(Me.AdvIDTipoOperacion.Value) > 0 AndAlso Not Me.AdvIDTipoOperacion.SelectedRow Is Nothing Then
                TipoOperacion = Nz(Me.AdvIDTipoOperacion.SelectedRow("TipoMovimiento"), -1)
            End If

            ' Imputations are generated only for a single definite movement type, not for -1 or
            ' Ambos.
            If TipoOperacion <> -1 AndAlso TipoOperacion <> TipoMovimiento.Ambos Then
                Dim OrgenOperacion As enumBdgOrigenOperacion
                ' Consumo operations use origin Cuaderno and production operations origin Consumo;
                ' any other class leaves the enum's default value.
                Select Case ClaseOperacion
                    Case BdgClaseOperacion.Consumo : OrgenOperacion = enumBdgOrigenOperacion.Cuaderno
                    Case BdgClaseOperacion.Producción : OrgenOperacion = enumBdgOrigenOperacion.Consumo
                End Select
                ' The request carries the operation type, the operation number from the current
                ' header row and that row's date, with today used when Fecha is null.
                Dim Si As New BdgGeneral.StImputacion(CStr(Me.AdvIDTipoOperacion.Value), CStr(CurrentRow.Item(Me.FieldNOperacion)), OrgenOperacion, False,
                                                      CDate(Nz(Me.CurrentRow.Item("Fecha"), Today)))
                ' A null checkbox value counts as False, so no global imputation of that kind is
                ' requested.
                Si.ImputarMaterialesGlobales = Nz(Me.CurrentRow.Item(Me.FieldChkImputacionGlobalMaterial), False)
                Si.ImputarMODGlobales = Nz(Me.CurrentRow.Item(Me.FieldChkImputacionGlobalMOD), False)
                Si.ImputarCentrosGlobales = Nz(Me.CurrentRow.Item(Me.FieldChkImputacionGlobalCentro), False)
                Si.ImputarVariosGlobales = Nz(Me.CurrentRow.Item(Me.FieldChkImputacionGlobalVarios), False)
                Si.IDAnalisis = CStr(Me.AdvIDAnalisis.Value & String.Empty)

                ' Exactly one destination is added: the line's ID, article, structure (empty text
                ' when null), litres and quantity, with null amounts sent as 0.
                Si.LineaDestino.Add(New BdgGeneral.StDestino(Dr(Me.FieldIDLineaOperacionVino), CStr(Dr("IDArticulo")), CStr(Dr("IDEstructura") & String.Empty), CDbl(Nz(Dr("Litros"), 0)), CDbl(Nz(Dr("Cantidad"), 0))))

                ' Only a line with a non-zero IDOrden sends the order and the quantity typed in
                ' NtbCantidadOF; a null or 0 IDOrden sends neither.
                If Nz(Dr.Item("IDOrden"), 0) <> 0 Then
                    Si.IDOrden = Nz(Dr.Item("IDOrden"), 0)
                    Si.Cantidad = CDbl(Me.NtbCantidadOF.Value)
                End If
                ' The business process returns the filled request; each result table is then
                ' appended to the grid or table that holds that kind of imputation.
                Si = ExpertisApp.ExecuteTask(Of BdgGeneral.StImputacion, BdgGeneral.StImputacion)(AddressOf BdgGeneral.Imputaciones, Si)
                Me.IncorporarRegistros(Si.DtMateriales, Me.GrdOperacionVinoMaterial.DataSource)
                Me.IncorporarRegistros(Si.DtMOD, Me.GrdOperacionVinoMOD.DataSource)
                Me.IncorporarRegistros(Si.DtCentros, Me.GrdOperacionVinoCentro.DataSource)
                Me.IncorporarRegistros(Si.DtVarios, Me.GrdOperacionVinoVarios.DataSource)
                ' Analysis headers go to mdtVinoAnalisis and their variable rows to the analysis
                ' grid, the pairing that EliminarCabecerasAnalisis later undoes through
                ' IDAnalisis.
                Me.IncorporarRegistros(Si.DtAnalisis, Me.mdtVinoAnalisis)
                Me.IncorporarRegistros(Si.DtAnalisisVariable, Me.GrdOperacionVinoAnalisis.DataSource)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends the source rows to the destination. A null or empty source leaves the destination
    ''' unchanged; a null destination is replaced by a full copy with schema and rows, which reaches
    ''' the caller because the parameter is ByRef.
    ''' </summary>
    Protected Overridable Sub IncorporarRegistros(ByVal dtOrigen As DataTable, ByRef dtDestino As DataTable)
        If dtOrigen Is Nothing OrElse dtOrigen.Rows.Count = 0 Then Exit Sub
        If dtDestino Is Nothing Then
            dtDestino = dtOrigen.Copy
        Else
            For Each dr As DataRow In dtOrigen.Rows
                ' ImportRow keeps each row's values and RowState and matches columns by name,
                ' dropping source columns the destination lacks.
                dtDestino.ImportRow(dr)
            Next
        End If
    End Sub
    Public Overridable Sub PropuestaConfirmacionPlan(ByVal data As DataPrcPropuestaOperacionResult)
        ' Only production operations show the proposal; for other classes the call does nothing.
        Select Case ClaseOperacion
            Case BdgClaseOperacion.Producción
                Me.MostrarPropuesta(data, False)
        End Select
    End Sub
    ''' <summary>
    ''' Empty hook; it does nothing unless a derived class overrides it.
    ''' </summary>
    Protected Overridable Sub RegistrosEliminados()

    End Sub


    Protected Overridable Sub AddDeleteHandler()
        ' Handlers are only wired when mFormularioPadre is Nothing; RemoveDeleteHandler applies
        ' the same test so both stay symmetric.
        If mFormularioPadre Is Nothing Then
            ' Origin, destination and the material, MOD, centre and varios grids route deletions
            ' to GridDestinoRowDeleted; any grid without a bound table is skipped.
            If Not TryCast(Me.GrdOperacionOrigen, GridBase).DataSource Is Nothing Then AddHandler CType(CType(Me.GrdOperacionOrigen, GridBase).DataSource, DataTable).RowDeleted, AddressOf GridDestinoRowDeleted
            If Not TryCast(Me.GrdOperacionDestino, GridBase).DataSource Is Nothing Then AddHandler CType(CType(Me.GrdOperacionDestino, GridBase).DataSource, DataTable).RowDeleted, AddressOf GridDestinoRowDeleted

            If Not TryCast(Me.GrdOperacionMaterial, GridBase).DataSource Is Nothing Then AddHandler CType(CType(Me.GrdOperacionMaterial, GridBase).DataSource, DataTable).RowDeleted, AddressOf GridDestinoRowDeleted
            If Not TryCast(Me.GrdOperacionMOD, GridBase).DataSource Is Nothing Then AddHandler CType(CType(Me.GrdOperacionMOD, GridBase).DataSource, DataTable).RowDeleted, AddressOf GridDestinoRowDeleted
            If Not TryCast(Me.GrdOperacionCentro, GridBase).DataSource Is Nothing Then AddHandler CType(CType(Me.GrdOperacionCentro, GridBase).DataSource, DataTable).RowDeleted, AddressOf GridDestinoRowDeleted
            If Not TryCast(Me.GrdOperacionVarios, GridBase).DataSource Is Nothing Then AddHandler CType(CType(Me.GrdOperacionVarios, GridBase).DataSource, DataTable).RowDeleted, AddressOf GridDestinoRowDeleted

            ' The wine-line grids route deletions to EliminarImputacionesRelacionadas, while the
            ' wine analysis grid gets no handler. Calling this twice without RemoveDeleteHandler
            ' in between subscribes each handler twice, so it runs twice per deletion.
            If Not TryCast(Me.GrdOperacionVinoMaterial, GridBase).DataSource Is Nothing Then AddHandler CType(CType(Me.GrdOperacionVinoMaterial, GridBase).DataSource, DataTable).RowDeleted, AddressOf EliminarImputacionesRelacionadas
            If Not TryCast(Me.GrdOperacionVinoMOD, GridBase).DataSource Is Nothing Then AddHandler CType(CType(Me.GrdOperacionVinoMOD, GridBase).DataSource, DataTable).RowDeleted, AddressOf EliminarImputacionesRelacionadas
            If Not TryCast(Me.GrdOperacionVinoCentro, GridBase).DataSource Is Nothing Then AddHandler CType(CType(Me.GrdOperacionVinoCentro, GridBase).DataSource, DataTable).RowDeleted, AddressOf EliminarImputacionesRelacionadas
            If Not TryCast(Me.GrdOperacionVinoVarios, GridBase).DataSource Is Nothing Then AddHandler CType(CType(Me.GrdOperacionVinoVarios, GridBase).DataSource, DataTable).RowDeleted, AddressOf EliminarImputacionesRelacionadas
        End If
    End Sub

    Protected Overridable Sub RemoveDeleteHandler()
        ' Must run while the same tables are still bound: RemoveHandler on a newly bound table has
        ' no effect and leaves the old table holding the handler. It mirrors AddDeleteHandler grid
        ' for grid.
        If mFormularioPadre Is Nothing Then
            If Not TryCast(Me.GrdOperacionOrigen, GridBase).DataSource Is Nothing Then RemoveHandler CType(CType(Me.GrdOperacionOrigen, GridBase).DataSource, DataTable).RowDeleted, AddressOf GridDestinoRowDeleted
            If Not TryCast(Me.GrdOperacionDestino, GridBase).DataSource Is Nothing Then RemoveHandler CType(CType(Me.GrdOperacionDestino, GridBase).DataSource, DataTable).RowDeleted, AddressOf GridDestinoRowDeleted

            If Not TryCast(Me.GrdOperacionMaterial, GridBase).DataSource Is Nothing Then RemoveHandler CType(CType(Me.GrdOperacionMaterial, GridBase).DataSource, DataTable).RowDeleted, AddressOf GridDestinoRowDeleted
            If Not TryCast(Me.GrdOperacionMOD, GridBase).DataSource Is Nothing Then RemoveHandler CType(CType(Me.GrdOperacionMOD, GridBase).DataSource, DataTable).RowDeleted, AddressOf GridDestinoRowDeleted
            If Not TryCast(Me.GrdOperacionCentro, GridBase).DataSource Is Nothing Then RemoveHandler CType(CType(Me.GrdOperacionCentro, GridBase).DataSource, DataTable).RowDeleted, AddressOf GridDestinoRowDeleted
            If Not TryCast(Me.GrdOperacionVarios, GridBase).DataSource Is Nothing Then RemoveHandler CType(CType(Me.GrdOperacionVarios, GridBase).DataSource, DataTable).RowDeleted, AddressOf GridDestinoRowDeleted

            If Not TryCast(Me.GrdOperacionVinoMaterial, GridBase).DataSource Is Nothing Then RemoveHandler CType(CType(Me.GrdOperacionVinoMaterial, GridBase).DataSource, DataTable).RowDeleted, AddressOf EliminarImputacionesRelacionadas
            If Not TryCast(Me.GrdOperacionVinoMOD, GridBase).DataSource Is Nothing Then RemoveHandler CType(CType(Me.GrdOperacionVinoMOD, GridBase).DataSource, DataTable).RowDeleted, AddressOf EliminarImputacionesRelacionadas
            If Not TryCast(Me.GrdOperacionVinoCentro, GridBase).DataSource Is Nothing Then RemoveHandler CType(CType(Me.GrdOperacionVinoCentro, GridBase).DataSource, DataTable).RowDeleted, AddressOf EliminarImputacionesRelacionadas
            If Not TryCast(Me.GrdOperacionVinoVarios, GridBase).DataSource Is Nothing Then RemoveHandler CType(CType(Me.GrdOperacionVinoVarios, GridBase).DataSource, DataTable).RowDeleted, AddressOf EliminarImputacionesRelacionadas
        End If

    End Sub

#End Region

End Class
