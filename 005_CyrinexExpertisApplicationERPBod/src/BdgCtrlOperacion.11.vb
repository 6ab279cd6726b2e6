' Connects a winery operation user control to its parent form's record events and keeps the
' per-wine imputation grids and their lot breakdowns in step with line quantities. The add, update
' and delete handlers unlink the per-wine material, labour, centre, various and (for combined
' operations) analysis grids in the "-ing" event and link them again in the matching "-ed" event.
' Before a save, ValidarOperacion checks quantity balance and deposit mixing for combined
' operations and can cancel the save. When a wine line's quantity changes, RecalcularQMaterial and
' RecalcularQCentro update the imputations of only that line. RecalcularQMaterialLotes then
' carries the new material quantity into the lot dialog's breakdown and the lot table.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.XmlSerializer.Common
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Bodega

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo

Partial Public Class BdgCtrlOperacion
    Inherits System.Windows.Forms.UserControl

#Region " Eventos formulario vino "

    ''' <summary>
    ''' Supplies the context that business calls made through the parent form receive. Calls for
    ''' this control's own entity get no context. BdgVinoCentro and BdgOperacionCentro get the
    ''' current record; for combined operations they also get the destination grid's current unit
    ''' and quantity, or an empty string when null. Any other entity gets the current record, and
    ''' calls for the destination grid's entity also receive the origin grid's table under
    ''' OperacionVinoOrigenes.
    ''' </summary>
    Protected Overridable Sub Form_BusinessCalling(ByVal sender As Object, ByVal e As BusinessCallingEventArgs) Handles mFormularioPadre.BusinessCalling
        Select Case e.EntityName
            Case EntityName

            Case GetType(BdgVinoCentro).Name, GetType(BdgOperacionCentro).Name
                e.Data.Context = New BusinessData(Me.CurrentRow)
                Select Case ClaseOperacion
                    Case BdgClaseOperacion.Combinada
                        e.Data.Context.Add("IDUDMedida", Engine.Global.Nz(grdOperacionDestino.GetValue("IDUDMedida"), String.Empty))
                        e.Data.Context.Add("Cantidad", Engine.Global.Nz(grdOperacionDestino.GetValue("Cantidad"), String.Empty))
                End Select
            Case Else
                e.Data.Context = New BusinessData(Me.CurrentRow)
                Select Case e.EntityName
                    Case grdOperacionDestino.EntityName
                        e.Data.Context("OperacionVinoOrigenes") = grdOperacionOrigen.DataSource
                End Select

        End Select
    End Sub

    ''' <summary>
    ''' Applies the result of a business call on this control's own entity. Each global imputation
    ''' table the call returned replaces its grid's data source, and a grid whose key is absent
    ''' keeps its current data. ComprobarOF and HabilitarControlesPorTipoOperacion then run against
    ''' the refreshed data.
    ''' </summary>
    Protected Overridable Sub Form_BusinessCalled(ByVal sender As Object, ByVal e As BusinessCalledEventArgs) Handles mFormularioPadre.BusinessCalled

        Select Case e.EntityName
            Case EntityName
                If e.Data.ContainsKey("DTImputacionMaterialGlobal") Then
                    grdOperacionMaterial.DataSource = e.Data("DTImputacionMaterialGlobal")
                End If
                If e.Data.ContainsKey("DTImputacionMODGlobal") Then
                    grdOperacionMOD.DataSource = e.Data("DTImputacionMODGlobal")
                End If
                If e.Data.ContainsKey("DTImputacionCentroGlobal") Then
                    grdOperacionCentro.DataSource = e.Data("DTImputacionCentroGlobal")
                End If
                If e.Data.ContainsKey("DTImputacionVariosGlobal") Then
                    grdOperacionVarios.DataSource = e.Data("DTImputacionVariosGlobal")
                End If
                ComprobarOF()
                HabilitarControlesPorTipoOperacion()
        End Select

    End Sub

    ''' <summary>
    ''' Prepares a new record: the per-wine grids are linked again after the unlink done in
    ''' RecordAdding, and the three totals start at zero.
    ''' </summary>
    Protected Overridable Sub Form_RecordAdded(ByVal sender As Object, ByVal e As EventArgs) Handles mFormularioPadre.RecordAdded

        AsignarEntidadesOperacionVinoImputaciones()
        Me.NtbTotalOrigen.Value = 0
        Me.NtbTotalDestino.Value = 0
        Me.NtbTotalPendiente.Value = 0

        HabilitarControles()
        'Desahabilitar las pestañas
        tbcOperaciones.Enabled = False
        'habilitamos el contenedor cntNOperacion para que el usuario pueda entrar 
        'el numero de operación o que se pueda cancelar y pulsar el botón de numeración automática.
        cntNOperacion.Enabled = True
    End Sub

    ''' <summary>
    ''' Unlinks the per-wine imputation grids by clearing their entity names. The analysis grid is
    ''' touched only for combined operations, which mirrors
    ''' AsignarEntidadesOperacionVinoImputaciones.
    ''' </summary>
    Protected Overridable Sub VaciarEntidadesOperacionVinoImputaciones()

        grdOperacionVinoMaterial.EntityName = String.Empty
        grdOperacionVinoMOD.EntityName = String.Empty
        grdOperacionVinoCentro.EntityName = String.Empty
        grdOperacionVinoVarios.EntityName = String.Empty
        Select Case ClaseOperacion
            Case BdgClaseOperacion.Combinada
                grdOperacionVinoAnalisis.EntityName = String.Empty
        End Select

    End Sub

    ''' <summary>
    ''' Links each per-wine imputation grid to the entity of its matching mnd component; the
    ''' analysis grid is linked only for combined operations.
    ''' </summary>
    Protected Overridable Sub AsignarEntidadesOperacionVinoImputaciones()

        grdOperacionVinoMaterial.EntityName = mndVinoMaterial.EntityName
        grdOperacionVinoMOD.EntityName = mndVinoMOD.EntityName
        grdOperacionVinoCentro.EntityName = mndVinoCentro.EntityName
        grdOperacionVinoVarios.EntityName = mndVinoVarios.EntityName
        Select Case ClaseOperacion
            Case BdgClaseOperacion.Combinada
                grdOperacionVinoAnalisis.EntityName = mndVinoAnalisisVariable.EntityName
        End Select

    End Sub

    Protected Overridable Sub Form_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mFormularioPadre.RecordUpdating

        ' The per-wine imputation grids are unlinked before saving. They are linked again in
        ' RecordUpdated, or here when the save is cancelled.
        VaciarEntidadesOperacionVinoImputaciones()
        e.Cancel = Not ValidarOperacion()
        If e.Cancel Then AsignarEntidadesOperacionVinoImputaciones()

    End Sub

    ''' <summary>
    ''' Returns True at once for any class other than combined. For combined operations the totals
    ''' are recalculated first, so the pending difference reflects the grids as they are now. A
    ''' non-zero difference on an operation type other than Nacimiento, Traza or Trazabilidad asks
    ''' whether to spread it over the losses. Yes calls RepartirMerma and validation carries on; No
    ''' returns False.
    ''' </summary>
    Protected Overridable Function ValidarOperacion() As Boolean

        Dim Resultado As Boolean = True
        If ClaseOperacion <> BdgClaseOperacion.Combinada Then Return Resultado

        Dim dttDepositos As DataTable
        Dim strDepositosConVino As String

        CalcularTotales()

        If Me.MDblTotalPendienteReal <> 0 AndAlso Me.AdvIDTipoOperacion.SelectedRow IsNot Nothing _
           AndAlso Me.AdvIDTipoOperacion.SelectedRow("TipoMovimiento") <> Cyrinex.Expertis.Business.Bodega.TipoMovimiento.Nacimiento _
           AndAlso Me.AdvIDTipoOperacion.SelectedRow("TipoMovimiento") <> Cyrinex.Expertis.Business.Bodega.TipoMovimiento.Traza _
           AndAlso Me.AdvIDTipoOperacion.SelectedRow("TipoMovimiento") <> Cyrinex.Expertis.Business.Bodega.TipoMovimiento.Trazabilidad Then
            ' The {0} placeholder receives the translated "Diferencia: " label followed by the
            ' pending amount, so a difference of 20 reads "Diferencia: 20"; {1} receives a line
            ' break.
            If ExpertisApp.GenerateMessage("No coinciden las cantidades Origen y Destino ({0}).{1} ¿Desea que el sistema reparta automáticamente la cantidad pendiente en las mermas.?", _
                                           MessageBoxButtons.YesNo, _
                                           MessageBoxIcon.Question, _
                                           ExpertisApp.Traslate("Diferencia: ") + CStr(Me.MDblTotalPendienteReal), _
                                           vbCrLf) = DialogResult.Yes Then
                RepartirMerma()
            Else
                Resultado = False
                Exit Function
            End If
        End If

        ' The destination grid must be bound to a DataTable, or to nothing, at this point, since
        ' DirectCast accepts no other source.
        dttDepositos = DirectCast(Me.GrdOperacionDestino.DataSource, DataTable)

        'Solo si ha seleccionado una operación de entrada comprobamos mezcla
        If Me.AdvIDTipoOperacion.SelectedRow IsNot Nothing AndAlso Me.AdvIDTipoOperacion.SelectedRow("TipoMovimiento") <> Cyrinex.Expertis.Business.Bodega.TipoMovimiento.Nacimiento Then
            'Si se ha solicitado la mezcla de vinos en los depositos, se comprueba si existe algún centro con vino
            If (Not dttDepositos Is Nothing AndAlso dttDepositos.Rows.Count > 0) Then
                ' The destination deposits are passed to ValidaMezclaVino through
                ' ExpertisApp.ExecuteTask, and an empty result means no warning. A non-empty
                ' result is shown in the question, where answering No returns False and cancels
                ' the save, and Yes falls through to True.
                strDepositosConVino = ExpertisApp.ExecuteTask(Of DataTable, String)(AddressOf Business.Bodega.BdgOperacion.ValidaMezclaVino, dttDepositos)
                If Engine.Global.Length(strDepositosConVino) > 0 Then
                    If ExpertisApp.GenerateMessage("Los siguientes Depósitos '|' tienen Vino. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Information, strDepositosConVino) = DialogResult.No Then
                        Resultado = False
                        Exit Function
                    End If
                End If
            End If
        End If
        Return Resultado
    End Function

    ''' <summary>
    ''' Relinks the per-wine grids that RecordUpdating unlinked, then refreshes the control for the
    ''' saved record through NavigateForm.
    ''' </summary>
    Protected Overridable Sub Form_RecordUpdated(ByVal sender As Object, ByVal e As EventArgs) Handles mFormularioPadre.RecordUpdated

        AsignarEntidadesOperacionVinoImputaciones()
        NavigateForm()

    End Sub

    Protected Overridable Sub Form_Navigated(ByVal sender As Object, ByVal e As NavigatedEventArgs) Handles mFormularioPadre.Navigated

        NavigateForm()

    End Sub

    ''' <summary>
    ''' A cancelled edit refreshes the control from the record now shown, in the same way as
    ''' navigation.
    ''' </summary>
    Protected Overridable Sub mFormularioPadre_RecordCanceled(ByVal sender As Object, ByVal e As System.EventArgs) Handles mFormularioPadre.RecordCanceled
        NavigateForm()
    End Sub

    ''' <summary>
    ''' Deletion is refused with a message when the operation came from an albarán. Otherwise the
    ''' per-wine grids are unlinked before the delete and relinked in RecordDeleted.
    ''' </summary>
    Protected Overridable Sub mFormularioPadre_RecordDeleting(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mFormularioPadre.RecordDeleting
        'Comprobamos si la operación ha sido generada desde un albarán.
        If Me.GeneradoDesdeAlbaran = True Then
            e.Cancel = True
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("No se puede eliminar la Operación. Ha sido generada desde un Albarán.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            VaciarEntidadesOperacionVinoImputaciones()
        End If

    End Sub

    ''' <summary>
    ''' Unlinks the per-wine grids before a new record is created; RecordAdded links them again.
    ''' </summary>
    Protected Overridable Sub mFormularioPadre_RecordAdding(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mFormularioPadre.RecordAdding
        VaciarEntidadesOperacionVinoImputaciones()
    End Sub

    Protected Overridable Sub mFormularioPadre_RecordDeleted(ByVal sender As Object, ByVal e As EventArgs) Handles mFormularioPadre.RecordDeleted

        AsignarEntidadesOperacionVinoImputaciones()

    End Sub

#End Region

    ''' <summary>
    ''' Acts only on material operations. Each destination row's Ocupacion is recomputed by
    ''' GetOcupacion from the row alone, and the table is rebound so the grid shows the new values.
    ''' The destination grid must be bound to a DataTable, because the loop reads its rows directly.
    ''' </summary>
    Public Overridable Sub AccionActualizarOcupacion()

        If ClaseOperacion <> BdgClaseOperacion.Materia Then
            Exit Sub
        End If

        Dim dttDeposito As DataTable
        Dim drw As DataRow
        Dim drwLinea As DataRow

        dttDeposito = CType(grdOperacionDestino.DataSource, DataTable)
        For Each drw In dttDeposito.Rows
            drw("Ocupacion") = GetOcupacion(Nothing, Nothing, drw)
        Next
        grdOperacionDestino.DataSource = dttDeposito

        Dim dttLineas As DataTable = CType(grdOperacionDestino.DataSource, DataTable)

        Dim objParams As New Cyrinex.Expertis.Business.Bodega.BdgParametro
        Dim strLotePorDefecto As String = objParams.LotePorDefecto
        Dim blnLoteExplicitoEnBotellero As Boolean = objParams.LoteExplicitoEnBotellero

        For Each drwLinea In dttLineas.Rows()
            drwLinea("Ocupacion") = GetOcupacion(Nothing, Nothing, drwLinea)
        Next
        grdOperacionDestino.DataSource = dttLineas

    End Sub

    ''' <summary>
    ''' Rescales the material imputations of the wine line selected in Grid after its quantity goes
    ''' from CantidadOriginal to Cantidad. Nothing happens when that row has no line ID or when the
    ''' per-wine material table is empty. Only rows flagged RecalcularMaterial change.
    ''' </summary>
    Protected Overridable Sub RecalcularQMaterial(ByVal CantidadOriginal As Double, ByVal Cantidad As Double, ByVal Grid As Engine.UI.Grid)

        If Not IsNumeric(CantidadOriginal) OrElse Not IsNumeric(Cantidad) Then Exit Sub

        If Engine.Global.Length(Grid.GetValue(FieldIDLineaOperacionVino)) > 0 Then

            Dim dtt As DataTable = CType(grdOperacionVinoMaterial.DataSource, DataTable)
            If Not (dtt Is Nothing OrElse dtt.Rows.Count <= 0) Then
                Dim intDecimalesSigDec As Integer = 2

                Dim Filas As List(Of DataRow)
                ' Deleted rows are excluded because reading their current values throws. Only the
                ' materials of the line whose quantity changed follow it (the table holds every line's).
                Filas = (From row As DataRow In dtt.AsEnumerable() _
                        Where row.RowState <> DataRowState.Deleted AndAlso row(FieldIDLineaOperacionVino).Equals(Grid.GetValue(FieldIDLineaOperacionVino))).ToList()

                For Each r As DataRow In Filas
                    If Nz(r("RecalcularMaterial"), False) Then

                        ' Material quantities scale in proportion to the line and are rounded to
                        ' two decimals: 12 on a line going from 1000 to 1500 becomes 12 × 1.5 =
                        ' 18. With an original of 0 there is no ratio, so the material takes the
                        ' line's new quantity directly.
                        If CantidadOriginal <> 0 Then
                            r("Cantidad") = xRound(r("Cantidad") * (Cantidad / CantidadOriginal), intDecimalesSigDec)
                        Else
                            r("Cantidad") = xRound(Cantidad, intDecimalesSigDec)
                        End If
                        Dim BlnRecalcularLote As Boolean = False

                        ' The lot breakdown is redone only when the row has a lot and its quantity
                        ' now differs from the value last accepted. A row never accepted, and so
                        ' without an Original version, qualifies whenever it has a lot.
                        If r.HasVersion(DataRowVersion.Original) Then
                            If Nz(r("Cantidad", DataRowVersion.Original), 0) <> Nz(r("Cantidad"), 0) AndAlso Length(r("Lote")) > 0 Then
                                BlnRecalcularLote = True
                            End If
                        Else
                            If Length(r("Lote")) > 0 Then
                                BlnRecalcularLote = True
                            End If
                        End If
                        If BlnRecalcularLote Then
                            ' The stored lot identifier is resolved to the lot, and an empty
                            ' result skips the breakdown. The breakdown quantity is the material
                            ' quantity plus its loss, for example 18 + 0.5 = 18.5. The same lot
                            ' and location are passed as both current and previous values.
                            Dim LoteSeleccionado As String = GetLoteDesdeIDLote(r("Lote") & String.Empty, _
                                                                                                    r("IDArticulo") & String.Empty, _
                                                                                                    r("IDAlmacen") & String.Empty, _
                                                                                                    r("Ubicacion") & String.Empty)
                            If Engine.Global.Length(LoteSeleccionado) > 0 Then
                                Me.RecalcularQMaterialLotes(Nz(r("Cantidad"), 0) + Nz(r("Merma"), 0), _
                                                    r(FieldIDLineaMaterialLineas), _
                                                    LoteSeleccionado & String.Empty, _
                                                    r("Ubicacion") & String.Empty, _
                                                    r("IDArticulo"), _
                                                    r("IDAlmacen"), _
                                                    grdOperacionVinoMaterial, _
                                                    False, _
                                                    LoteSeleccionado, _
                                                    r("Ubicacion") & String.Empty)
                            End If
                        End If
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes Cantidad into the lot breakdown of one material line (ID) for one lot and location.
    ''' The grid decides which set is used: the global material grid works on mdtLotesMaterial and
    ''' mLotes with the global column names. Any other grid works on mdtLotesVinoMaterial and
    ''' mLotesVino with the per-line column names.
    ''' </summary>
    Protected Overridable Sub RecalcularQMaterialLotes(ByVal Cantidad As Double, _
                                            ByVal ID As Guid, _
                                            ByVal Lote As String, _
                                            ByVal Ubicacion As String, _
                                            ByVal IDArticulo As String, _
                                            ByVal IDAlmacen As String, _
                                           ByVal g As Engine.UI.Grid, _
                                           ByVal blnRecalcular As Boolean, ByVal LoteAnterior As String, ByVal UbicacionAnterior As String)
        Dim blnLoteDesgloseExistente As Boolean

        Dim blnModificarMaterial As Boolean = g.Name = Me.GrdOperacionMaterial.Name
        Dim dtt As DataTable
        Dim ColIDLinea As String
        Dim FieldIDLineaMaterial As String
        Dim r As List(Of DataRow) = Nothing

        If blnModificarMaterial Then
            ColIDLinea = FieldIDLineaMaterialGlobalLote
            FieldIDLineaMaterial = FieldIDLineaMaterialGlobal
            dtt = mdtLotesMaterial
        Else
            ColIDLinea = FieldIDLineaMaterialLineasLote
            FieldIDLineaMaterial = FieldIDLineaMaterialLineas
            dtt = mdtLotesVinoMaterial
        End If

        Dim cln As LoteStockableUserDialog
        If blnModificarMaterial Then
            cln = mLotes
        Else
            cln = mLotesVino
        End If

        ' The lot dialog keeps one Lote per material line, keyed by the line ID as a string. When
        ' none exists, one is loaded for the article and warehouse. It is added to the collection
        ' further down, and only if a lot and location were given.
        Dim l As Lote = Nothing
        If Not cln.LoteCollection Is Nothing Then
            l = cln.LoteCollection(ID.ToString())
        End If
        If l Is Nothing Then
            blnLoteDesgloseExistente = False

            l = cln.LoadLote(IDArticulo, IDAlmacen)

        Else
            blnLoteDesgloseExistente = True
        End If

        l.Cantidad = Cantidad

        Dim dtt2 As DataTable = l.DataTable
        If Not (dtt2 Is Nothing OrElse dtt2.Rows.Count <= 0) Then

            ' In the lot's own table, the previous lot and location row is set to zero and the
            ' current one is set to Cantidad. Each write happens only when exactly one non-deleted
            ' row matches. With the same lot passed as both, the net result is that row holding
            ' Cantidad.
            If Length(LoteAnterior) > 0 AndAlso Length(UbicacionAnterior) > 0 Then

                Dim rAnterior As List(Of DataRow)
                rAnterior = (From row As DataRow In dtt2.AsEnumerable _
                            Where row.RowState <> DataRowState.Deleted AndAlso _
                                row("Lote") & String.Empty = LoteAnterior AndAlso _
                                row("Ubicacion") & String.Empty = UbicacionAnterior).Select(Function(row) row).ToList()

                If Not (rAnterior Is Nothing OrElse rAnterior.Count <> 1) Then

                    rAnterior(0)("Cantidad") = 0

                End If
            End If

            If Length(Lote) > 0 AndAlso Length(Ubicacion) > 0 Then
                Dim rActual As List(Of DataRow)
                rActual = (From row As DataRow In dtt2.AsEnumerable _
                          Where row.RowState <> DataRowState.Deleted AndAlso _
                              row("Lote") & String.Empty = Lote AndAlso _
                              row("Ubicacion") & String.Empty = Ubicacion).Select(Function(row) row).ToList()

                If Not (rActual Is Nothing OrElse rActual.Count <> 1) Then
                    rActual(0)("Cantidad") = Cantidad
                End If

                If Not blnLoteDesgloseExistente Then
                    cln.LoteCollection.Add(l, ID.ToString)
                End If
            End If
        End If

        ' With blnRecalcular, only existing rows are updated, and no row is added or deleted. The
        ' search takes the line's rows, narrowed to the given lot and location when both are set,
        ' and writes the quantity only when exactly one row remains.
        If blnRecalcular Then
            r = (From row As DataRow In dtt.AsEnumerable _
                        Where row.RowState <> DataRowState.Deleted AndAlso _
                            row.Item(FieldIDLineaMaterial).ToString.Equals(ID.ToString)).Select(Function(row) row).ToList()
            If Length(Lote) > 0 AndAlso Length(Ubicacion) > 0 Then
                r = (From row As DataRow In dtt.AsEnumerable _
                                        Where row.RowState <> DataRowState.Deleted AndAlso _
                                            row.Item(FieldIDLineaMaterial).ToString.Equals(ID.ToString) AndAlso _
                                             row("Lote") & String.Empty = Lote AndAlso _
                                    row("Ubicacion") & String.Empty = Ubicacion).Select(Function(row) row).ToList()
            End If
            If Not r Is Nothing AndAlso r.Count > 0 Then

                If r.Count = 1 Then
                    r(0)("Cantidad") = Cantidad
                End If
            End If
        Else

            ' Without blnRecalcular, the row for the previous lot and location is deleted first,
            ' but only when exactly one row matches.
            If Length(LoteAnterior) > 0 AndAlso Length(UbicacionAnterior) > 0 Then

                Dim rBorrar As List(Of DataRow)
                rBorrar = (From row As DataRow In dtt.AsEnumerable _
                              Where row.RowState <> DataRowState.Deleted AndAlso _
                                row.Item(FieldIDLineaMaterial).ToString.Equals(ID.ToString) AndAlso _
                                    row("Lote") & String.Empty = LoteAnterior AndAlso _
                                    row("Ubicacion") & String.Empty = UbicacionAnterior).Select(Function(row) row).ToList()
                If Not (rBorrar Is Nothing OrElse rBorrar.Count <> 1) Then
                    rBorrar(0).Delete()
                End If

            End If

            ' The lookup skips deleted rows. So when the previous and current lot are the same, as
            ' RecalcularQMaterial passes them, the row just deleted is not found, and a fresh row
            ' with a new lot-line ID is added carrying Cantidad. With no lot or location, r stays
            ' Nothing and nothing is written.
            If Length(Lote) > 0 AndAlso Length(Ubicacion) > 0 Then

                If Not dtt Is Nothing Then
                    r = (From row As DataRow In dtt.AsEnumerable _
                                        Where row.RowState <> DataRowState.Deleted AndAlso _
                                            row.Item(FieldIDLineaMaterial).ToString.Equals(ID.ToString) AndAlso _
                                            row("Lote") & String.Empty = Lote AndAlso _
                                    row("Ubicacion") & String.Empty = Ubicacion).Select(Function(row) row).ToList()

                End If

            End If
            If Not r Is Nothing AndAlso r.Count >= 0 Then
                If r.Count = 1 Then
                    r(0)("Cantidad") = Cantidad
                ElseIf r.Count = 0 Then
                    Dim drwNueva As DataRow = dtt.NewRow()
                    drwNueva(ColIDLinea) = Guid.NewGuid
                    drwNueva(FieldIDLineaMaterial) = ID
                    drwNueva("Lote") = Lote
                    drwNueva("Ubicacion") = Ubicacion
                    drwNueva("Cantidad") = Cantidad
                    ' Rows.Add with the ItemArray adds a new row built from these values, while
                    ' drwNueva itself stays detached.
                    dtt.Rows.Add(drwNueva.ItemArray)
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Updates the centre imputations of the wine line selected in Grid. Rows flagged PorCantidad
    ''' take the line's new quantity rounded to two decimals, so 1500.456 becomes 1500.46, rather
    ''' than a ratio of their old value. The other rows keep their quantities.
    ''' </summary>
    Protected Overridable Sub RecalcularQCentro(ByVal CantidadOriginal As Double, ByVal Cantidad As Double, ByVal Grid As Engine.UI.Grid)

        If IsNumeric(CantidadOriginal) AndAlso IsNumeric(Cantidad) Then

            If Engine.Global.Length(Grid.GetValue(FieldIDLineaOperacionVino)) > 0 Then

                Dim dtt As DataTable = CType(grdOperacionVinoCentro.DataSource, DataTable)

                If Not (dtt Is Nothing OrElse dtt.Rows.Count <= 0) Then

                    Dim Filas As List(Of DataRow)
                    ' Only the centres of the line whose quantity changed (the table holds every line's).
                    Filas = (From row As DataRow In dtt.AsEnumerable() _
                            Where row.RowState <> DataRowState.Deleted AndAlso row(FieldIDLineaOperacionVino).Equals(Grid.GetValue(FieldIDLineaOperacionVino))).ToList()
                    For Each r As DataRow In Filas
                        If Nz(r("PorCantidad"), False) Then
                            r("Cantidad") = xRound(Cantidad, 2)
                        End If
                    Next
                End If
            End If

        End If

    End Sub

End Class
