' Opens related maintenance and query forms from the current row of the operation grids, spreads
' the pending loss ("Merma") over the origin rows, and enables or locks header controls and grids
' according to the operation class and state. Every form opener closes an open instance of the
' same form before reopening it with the new filter or parameters. RepartirMerma depends on
' CalcularTotales to refresh the total boxes before and after it writes the per-row loss. The
' state routines call EnableGrid, which cascades from the destination grid to the wine-level grids
' below it. Option Compare Text makes the grid-name comparisons in EnableGrid case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class BdgCtrlOperacion
    Inherits System.Windows.Forms.UserControl

#Region "Control de Datos"

    ''' <summary>
    ''' Takes IDOperario from the current row of the wine-level labour grid and passes it to
    ''' AbrirMOD only when it is non-empty, so an empty row opens nothing.
    ''' </summary>
    Protected Overridable Sub AccionAbrirMOD()
        If Length(GrdOperacionVinoMOD.GetValue("IDOperario")) > 0 Then
            AbrirMOD(GrdOperacionVinoMOD.GetValue("IDOperario"))
        End If
    End Sub

    ''' <summary>
    ''' Same as AccionAbrirMOD but reads the operation-level labour grid instead of the wine-level
    ''' one.
    ''' </summary>
    Protected Overridable Sub AccionAbrirMODGlobal()
        If Length(GrdOperacionMOD.GetValue("IDOperario")) > 0 Then
            AbrirMOD(GrdOperacionMOD.GetValue("IDOperario"))
        End If
    End Sub

    ''' <summary>
    ''' Closing any open MNTOVAR instance first means the form is always opened anew with this
    ''' IDVarios filter rather than an earlier instance staying on screen.
    ''' </summary>
    Protected Overridable Sub AbrirVarios(ByVal IDVarios As String)
        Const cFormName As String = "MNTOVAR"

        If ExpertisApp.IsFormOpen(cFormName) Then
            ExpertisApp.CloseForm(cFormName)
        End If

        ExpertisApp.OpenForm(cFormName, _
            New StringFilterItem("IDVarios", IDVarios), _
            Nothing, Nothing)
    End Sub

    Protected Overridable Sub AccionAbrirVarios()
        If Length(GrdOperacionVinoVarios.GetValue("IDVarios")) > 0 Then
            AbrirVarios(GrdOperacionVinoVarios.GetValue("IDVarios"))
        End If
    End Sub

    Protected Overridable Sub AccionAbrirVariosGlobal()
        If Length(GrdOperacionVarios.GetValue("IDVarios")) > 0 Then
            AbrirVarios(GrdOperacionVarios.GetValue("IDVarios"))
        End If
    End Sub

    ''' <summary>
    ''' Wraps the article of the current wine-level material row in a parameter table with key
    ''' IDArticulo; an empty article skips the query.
    ''' </summary>
    Protected Overridable Sub AccionAbrirConsultaPrecintas()
        Dim strIDArticulo As String

        strIDArticulo = GrdOperacionVinoMaterial.GetValue("IDArticulo")
        If Length(strIDArticulo) > 0 Then
            Dim ht As New Hashtable
            ht.Add("IDArticulo", strIDArticulo)
            AccionAbrirConsultaPrecintas(ht)
        End If
    End Sub

    Protected Overridable Sub AccionAbrirConsultaGlobalPrecintas()
        Dim strIDArticulo As String

        strIDArticulo = GrdOperacionMaterial.GetValue("IDArticulo")
        If Length(strIDArticulo) > 0 Then
            Dim ht As New Hashtable
            ht.Add("IDArticulo", strIDArticulo)
            AccionAbrirConsultaPrecintas(ht)
        End If
    End Sub

    ''' <summary>
    ''' Unlike AbrirVarios, this passes no filter and sends the hashtable as the form's parameter
    ''' argument; the open form is closed first so the new parameters take effect.
    ''' </summary>
    Protected Overridable Sub AccionAbrirConsultaPrecintas(ByVal ht As Hashtable)
        Const cFormName As String = "BDGCIPREC"

        If ExpertisApp.IsFormOpen(cFormName) Then
            ExpertisApp.CloseForm(cFormName)
        End If

        ExpertisApp.OpenForm(cFormName, Nothing, ht, Nothing)
    End Sub

    ''' <summary>
    ''' Opens the production order form filtered by IDOrden with an equality filter, replacing any
    ''' open instance.
    ''' </summary>
    Protected Overridable Sub AbrirOrdenFabricacion(ByVal IDOrden As Integer)
        Const cFormName As String = "MORDFABR"

        If ExpertisApp.IsFormOpen(cFormName) Then
            ExpertisApp.CloseForm(cFormName)
        End If

        ExpertisApp.OpenForm(cFormName, _
            New FilterItem("IDOrden", FilterOperator.Equal, IDOrden), _
            Nothing, Nothing)
    End Sub

    Protected Overridable Sub AccionVerOrdenFabricacionDeDestino()
        ' The grid value is converted implicitly to the Integer parameter of
        ' AbrirOrdenFabricacion.
        If Length(GrdOperacionDestino.GetValue("IDOrden")) > 0 Then
            AbrirOrdenFabricacion(GrdOperacionDestino.GetValue("IDOrden"))
        End If
    End Sub

#End Region

#Region "Merma"

    ''' <summary>
    ''' Sets Merma to 0 on every live row; deleted rows are skipped because their fields cannot be
    ''' read or written, and a null table is ignored.
    ''' </summary>
    Protected Overridable Sub ResetCampoMerma(ByRef dt As DataTable)
        If (Not dt Is Nothing) Then
            For Each dr As DataRow In dt.Rows
                If dr.RowState <> DataRowState.Deleted Then
                    dr("Merma") = 0
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Recalculates totals first so the pending and origin figures are current; the distribution
    ''' only runs when something is pending and the origin total is positive, which also keeps the
    ''' division by NtbTotalOrigen away from zero.
    ''' </summary>
    Public Overridable Sub RepartirMerma()
        Dim result As Boolean
        CalcularTotales()

        If (NtbTotalPendiente.Value <> 0 And NtbTotalOrigen.Value > 0) Then
            ' The maximum percentage is concatenated with String.Empty so a null value reaches the
            ' business rule as an empty string.
            Dim datos As New Business.Bodega.BdgOperacion.dataAplicarRulesMermaOperacion(
                AdvIDTipoOperacion.SelectedRow()("PermitirMerma"),
                AdvIDTipoOperacion.SelectedRow()("PorcMermaMaxima") & String.Empty,
                NtbTotalPendiente.Value,
                NtbTotalOrigen.Value, NtbTotalDestino.Value)

            ' Validación de la Merma
            result = ExpertisApp.ExecuteTask(Of Business.Bodega.BdgOperacion.dataAplicarRulesMermaOperacion, Boolean)(AddressOf Business.Bodega.BdgOperacion.ValidarMermaOperacion, datos)
            ' When the business rule rejects the loss, the maximum percentage is shown with two
            ' decimals and no row is changed.
            If result = False Then
                ExpertisApp.GenerateMessage("La Merma supera el porcentaje máximo permitido | %.", _
                                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation, _
                                            Format(AdvIDTipoOperacion.SelectedRow()("PorcMermaMaxima"), "#,#0.00"))
                Exit Sub
            Else
                Dim dtOrigen As DataTable = CType(GrdOperacionOrigen.DataSource, DataTable)
                ' ResetCampo de merma para las operaciones ya generadas en BBDD 
                Dim ds As DataTable = dtOrigen.Copy()
                ' GetChanges with Unchanged, Modified and Added keeps every non-deleted row of the
                ' copy, so ds.Rows.Count is the number of rows that receive loss; it returns
                ' Nothing when no row matches.
                ds = ds.GetChanges(DataRowState.Unchanged _
                    Or DataRowState.Modified Or DataRowState.Added)


                If Not IsNothing(ds) AndAlso ds.Rows.Count > 0 Then
                    ' Existing loss is zeroed and totals recalculated so the new distribution
                    ' starts from figures that exclude the previous one.
                    ResetCampoMerma(dtOrigen)

                    CalcularTotales()

                    ' Decimal places used to round each proportional share; a null setting means
                    ' whole numbers.
                    Dim decimales As Long = Nz(AdvIDTipoOperacion.SelectedRow()("DecimalesRepartoMerma"), 0)

                    ' Running remainder of pending litres still to assign; the last row takes
                    ' whatever is left so rounding never loses or adds litres.
                    Dim heDisponible As Double = NtbTotalPendiente.Value
                    Dim i As Integer = 1
                    For Each dr As DataRow In dtOrigen.Rows
                        If Not dr.RowState = DataRowState.Deleted Then
                            ' i counts only live rows, so reaching ds.Rows.Count identifies the
                            ' last non-deleted row.
                            If i = ds.Rows.Count Then
                                ' Merma
                                Dim datFC As New ArticuloUnidadAB.DatosFactorConversion(dr("IDArticulo"), mstrUDMedidaLitros, dr("IDUDMedida"), True)
                                ' Factor from litres to the row's own unit, so the remainder is
                                ' stored in the unit of the row.
                                Dim valor As Double = ExpertisApp.ExecuteTask(Of ArticuloUnidadAB.DatosFactorConversion, Double)(AddressOf ArticuloUnidadAB.FactorDeConversion, datFC)
                                dr("Merma") = (heDisponible * valor)
                            Else
                                ' Merma
                                Dim datFC As New ArticuloUnidadAB.DatosFactorConversion(dr("IDArticulo"), mstrUDMedidaLitros, dr("IDUDMedida"), True)
                                ' Share in litres is the row's litres over the origin total times
                                ' the pending total, rounded, then converted to the row unit.
                                ' Example: three rows of 100 litres, 10 pending, 2 decimals gives
                                ' 3.33 and 3.33, and the last row gets 10 - 6.66 = 3.34.
                                dr("Merma") = xRound((dr("Litros") / NtbTotalOrigen.Value) * NtbTotalPendiente.Value, decimales) * ExpertisApp.ExecuteTask(Of ArticuloUnidadAB.DatosFactorConversion, Double)(AddressOf ArticuloUnidadAB.FactorDeConversion, datFC)

                                ' Swaps the conversion direction so the stored loss is turned back
                                ' into litres before it is subtracted from the remainder.
                                datFC.IDUdMedidaA = dr("IDUDMedida")
                                datFC.IDUdMedidaB = mstrUDMedidaLitros
                                heDisponible = heDisponible - (dr("Merma") * ExpertisApp.ExecuteTask(Of ArticuloUnidadAB.DatosFactorConversion, Double)(AddressOf ArticuloUnidadAB.FactorDeConversion, datFC))
                            End If
                            i += 1
                        End If
                    Next
                End If

                ' Reassigns the edited table to the grid and refreshes totals so the boxes reflect
                ' the new loss.
                GrdOperacionOrigen.DataSource = dtOrigen
                CalcularTotales()
            End If
        End If
    End Sub

#End Region

#Region "Manejo de Controles"

    Protected Overridable Sub HabilitarControlesCabecera()

        ' The operation number can only be edited on a new, unsaved row.
        If Not CurrentRow Is Nothing AndAlso CurrentRow.RowState = DataRowState.Added Then
            CntNOperacion.Enabled = True
        Else
            CntNOperacion.Enabled = False
        End If

        Dim bAnyOriGrid As Boolean
        Dim bAnyDestGrid As Boolean

        bAnyOriGrid = General.GridWithRegs(GrdOperacionOrigen)
        bAnyDestGrid = General.GridWithRegs(GrdOperacionDestino)

        ' The operation type is locked once either origin or destination has rows, and the
        ' analysis once destination has rows.
        If bAnyOriGrid OrElse bAnyDestGrid Then
            AdvIDTipoOperacion.Enabled = False
        Else
            AdvIDTipoOperacion.Enabled = True
        End If

        If bAnyDestGrid Then
            AdvIDAnalisis.Enabled = False
        Else
            AdvIDAnalisis.Enabled = True
        End If

        ' Planned operations show the complementary frame only when fully planned; real operations
        ' show it when they reference a plan number, and show the delivery-note frame when
        ' generated from one.
        Select Case ClaseOperacion
            Case BdgClaseOperacion.Planificada
                FraOperacionComplementaria.Visible = (cbxEstado.Value = BdgEstadoOperacionPlan.CompletamentePlanificada)

            Case BdgClaseOperacion.Real
                If (Not CurrentRow Is Nothing) Then
                    FraOperacionComplementaria.Visible = (Length(CurrentRow("NOperacionPlan")) > 0)
                    FraGeneradoDesdeAV.Visible = GeneradoDesdeAlbaran()
                End If
        End Select

    End Sub

    ''' <summary>
    ''' True only when the table has an IDAlbaran column and the value is non-zero; for a missing or
    ''' deleted row Nothing converts to False.
    ''' </summary>
    Public Overridable Function GeneradoDesdeAlbaran() As Boolean
        If Not CurrentRow Is Nothing AndAlso Not CurrentRow.RowState = DataRowState.Deleted Then
            Return CBool(CurrentRow.Table.Columns.Contains("IDAlbaran") AndAlso (Nz(CurrentRow("IDAlbaran"), 0) <> 0))
        Else
            Return Nothing
        End If
    End Function


    ''' <summary>
    ''' Only planned and real classes change permissions; any other class leaves controls as they
    ''' are.
    ''' </summary>
    Protected Overridable Sub HabilitarControlesPorEstado()
        Select ClaseOperacion
            Case BdgClaseOperacion.Planificada
                LoadPermisosEstadoPlanificadas()

            Case BdgClaseOperacion.Real
                LoadPermisosEstadoReal()
        End Select
    End Sub

    Protected Overridable Sub LoadPermisosEstadoPlanificadas()
        If (Not CurrentRow Is Nothing) Then

            ' Fully planned operations lock the header, the imputation checkboxes and all ten
            ' grids; otherwise only the six operation-level grids are enabled here, and the
            ' wine-level grids follow through the destination cascade in EnableGrid.
            Dim estado As BdgEstadoOperacionPlan = CType(CurrentRow("Estado"), BdgEstadoOperacionPlan)

            If (estado = BdgEstadoOperacionPlan.CompletamentePlanificada) Then

                CommonClasses.CommonMembers.BloquearInformacion(PnlCabecera, True, NtbTotalDestino, NtbTotalOrigen, NtbTotalPendiente, CntNOperacion)

                ChkImputacionMaterial.Enabled = False
                ChkImputacionMOD.Enabled = False
                ChkImputacionCentro.Enabled = False
                ChkImputacionVarios.Enabled = False

                EnableGrid(GrdOperacionOrigen, False)
                EnableGrid(GrdOperacionDestino, False)
                EnableGrid(GrdOperacionMaterial, False)
                EnableGrid(GrdOperacionMOD, False)
                EnableGrid(GrdOperacionCentro, False)
                EnableGrid(GrdOperacionVarios, False)
                EnableGrid(GrdOperacionVinoMaterial, False)
                EnableGrid(GrdOperacionVinoMOD, False)
                EnableGrid(GrdOperacionVinoCentro, False)
                EnableGrid(GrdOperacionVinoVarios, False)


            Else
                CommonClasses.CommonMembers.BloquearInformacion(PnlCabecera, False, NtbTotalDestino, NtbTotalOrigen, NtbTotalPendiente, CntNOperacion, AdvIDTipoOperacion, AdvIDAnalisis)

                ChkImputacionMaterial.Enabled = True
                ChkImputacionMOD.Enabled = True
                ChkImputacionCentro.Enabled = True
                ChkImputacionVarios.Enabled = True

                EnableGrid(GrdOperacionOrigen, True)
                EnableGrid(GrdOperacionDestino, True)
                EnableGrid(GrdOperacionMaterial, True)
                EnableGrid(GrdOperacionMOD, True)
                EnableGrid(GrdOperacionCentro, True)
                EnableGrid(GrdOperacionVarios, True)
            End If
        End If
    End Sub

    Protected Overridable Sub LoadPermisosEstadoReal()
        ' Because this constant is True, the inner check below holds whenever the operation was
        ' generated from a delivery note, so such operations are always locked.
        Const bGeneraJustificante As Boolean = True
        Dim bAp As Boolean

        If Not CurrentRow Is Nothing Then
            bAp = GeneradoDesdeAlbaran()

            ' Operations not created from a delivery note unlock the header and the
            ' operation-level grids; wine-level grids again depend on the destination cascade.
            If Not bAp Then
                CommonClasses.CommonMembers.BloquearInformacion(PnlCabecera, False, NtbTotalDestino, NtbTotalOrigen,
                                                                NtbTotalPendiente, CntNOperacion,
                                                                AdvIDTipoOperacion, AdvIDAnalisis)

                ChkImputacionMaterial.Enabled = True
                ChkImputacionMOD.Enabled = True
                ChkImputacionCentro.Enabled = True
                ChkImputacionVarios.Enabled = True

                EnableGrid(GrdOperacionOrigen, True)
                EnableGrid(GrdOperacionDestino, True)
                EnableGrid(GrdOperacionMaterial, True)
                EnableGrid(GrdOperacionMOD, True)
                EnableGrid(GrdOperacionCentro, True)
                EnableGrid(GrdOperacionVarios, True)

            Else

                If (bAp = bGeneraJustificante) Then

                    CommonClasses.CommonMembers.BloquearInformacion(PnlCabecera, True, _
                                                                    NtbTotalDestino, _
                                                                    NtbTotalOrigen, _
                                                                    NtbTotalPendiente, _
                                                                    CntNOperacion)

                    ChkImputacionMaterial.Enabled = False
                    ChkImputacionMOD.Enabled = False
                    ChkImputacionCentro.Enabled = False
                    ChkImputacionVarios.Enabled = False

                    EnableGrid(GrdOperacionOrigen, False)
                    EnableGrid(GrdOperacionDestino, False)
                    EnableGrid(GrdOperacionMaterial, False)
                    EnableGrid(GrdOperacionMOD, False)
                    EnableGrid(GrdOperacionCentro, False)
                    EnableGrid(GrdOperacionVarios, False)
                    EnableGrid(GrdOperacionVinoMaterial, False)
                    EnableGrid(GrdOperacionVinoMOD, False)
                    EnableGrid(GrdOperacionVinoCentro, False)
                    EnableGrid(GrdOperacionVinoVarios, False)

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' For the destination grid, builds the list of dependent grids: the analysis grid for real
    ''' operations, plus the four wine grids only when destination has rows, a current row and still
    ''' allows adding; otherwise the wine grids are disabled by recursive calls, which stop because
    ''' they are not the destination.
    ''' </summary>
    Protected Overridable Sub EnableGrid(ByVal Grid As Engine.UI.Grid, ByVal BlnEnabled As Boolean)
        Dim ll As List(Of Grid)

        If Grid.Name = GrdOperacionDestino.Name Then
            ll = New List(Of Grid)

            If ClaseOperacion = BdgClaseOperacion.Real Then
                ll.Add(GrdOperacionVinoAnalisis)
            End If

            Dim BlnGrid As Boolean = General.GridWithRegs(GrdOperacionDestino)

            If Grid.Row < 0 Then BlnGrid = False
            ' This reads AllowAddNew before this call changes it, so the result depends on the
            ' grid's previous state.
            If Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False Then BlnGrid = False

            If BlnGrid Then
                ll.Add(GrdOperacionVinoCentro)
                ll.Add(GrdOperacionVinoMaterial)
                ll.Add(GrdOperacionVinoMOD)
                ll.Add(GrdOperacionVinoVarios)
            Else
                EnableGrid(GrdOperacionVinoCentro, False)
                EnableGrid(GrdOperacionVinoMaterial, False)
                EnableGrid(GrdOperacionVinoMOD, False)
                EnableGrid(GrdOperacionVinoVarios, False)
            End If
        End If

        ' Disabling removes add, edit and delete from the grid and from every dependent grid
        ' collected above.
        If Not BlnEnabled Then
            Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
            Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
            Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False

            If Not IsNothing(ll) AndAlso ll.Count > 0 Then
                For Each entry As Grid In ll
                    entry.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
                    entry.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
                    entry.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
                Next
            End If
        Else
            If BlnEnabled = True Then
                ' The analysis grid only ever regains edit permission; adding and deleting stay
                ' off for it, both directly and as a dependent.
                If Not Grid.Name = GrdOperacionVinoAnalisis.Name Then Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
                If Not Grid.Name = GrdOperacionVinoAnalisis.Name Then Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True

                Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True

                If Not IsNothing(ll) AndAlso ll.Count > 0 Then
                    For Each entry As Grid In ll
                        If Not entry.Name = GrdOperacionVinoAnalisis.Name Then entry.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
                        entry.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
                        If Not entry.Name = GrdOperacionVinoAnalisis.Name Then entry.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
                    Next
                End If
            End If
        End If
    End Sub

#End Region

End Class
