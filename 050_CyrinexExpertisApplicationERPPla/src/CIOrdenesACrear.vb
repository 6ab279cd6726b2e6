' Lists the current user's production adjustments, filtered by article and dates, and turns the
' checked rows into manufacturing orders or into a master production plan. It also opens capacity
' views. On load it registers the form and grid actions, reads StrAliasParent and Agrupado from
' the params, preselects a master-plan forecast and runs the query. QueryExecuting then adds the
' filter values. LeerGridOFs and LeerGridAjuste copy checked rows, skip those without a warehouse
' and raise MBlnAlmacenVacio for the caller to ask about. MBlnDone keeps the infinite-capacity
' planning from rerunning until a grid record is updated.
Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Planificacion
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports System.Data
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Produccion

#End Region

Public Class CIOrdenesACrear
    Inherits CIMnto

    ''' <summary>
    ''' Set by the grid readers when a checked row has no warehouse. AccionGenerarOF clears it
    ''' before reading and, if it comes back True, asks whether to go on.
    ''' </summary>
    Private MBlnAlmacenVacio As Boolean
    ''' <summary>
    ''' True once Planificar has run the capacity planning. Grid_RecordUpdated resets it, so the
    ''' next chart or summary plans again.
    ''' </summary>
    Private MBlnDone As Boolean
    ''' <summary>
    ''' Alias read from the params. When it equals PLAPUNTOP, compared without case under Option
    ''' Compare Text, orders are created with BlnHoy False.
    ''' </summary>
    Private StrAliasParent As String
    ''' <summary>
    ''' Comes from the params key "Agrupado" and goes into the order-creation data. It is not the
    ''' grid column of the same name read in Grid_EditingCell.
    ''' </summary>
    Private Agrupado As Boolean


#Region " Crear Acciones "

    ''' <summary>
    ''' Both plan actions use the forecast chosen in AdvPrevision and show the "no lines" message
    ''' when it is empty.
    ''' </summary>
    Private Sub LoadFormActions()
        Me.FormActions.Add("Generar Orden Fabricacion", New ActionProcedure(AddressOf AccionGenerarOF))
        Me.FormActions.Add("Reemplazar PMP", New ActionProcedure(AddressOf AccionNuevoPlanMaestro))
        Me.FormActions.Add("Añadir Registros al PMP existente", New ActionProcedure(AddressOf AccionAñadirAPlanMaestro))
        Me.FormActions.Add("Mostrar Gráfico", New ActionProcedure(AddressOf AccionCalcularCargarCapacidad))
        Me.FormActions.Add("Mostrar Resumen Situación", New ActionProcedure(AddressOf AccionMostrarSituacion))
    End Sub

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Artículo", New ActionProcedure(AddressOf AccionAbrirArticulo), Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xArticulos.ico", Nothing))
        Me.Grid.Actions.Add("Necesidades de Materiales por Artículo Inicial", New ActionProcedure(AddressOf AccionAbrirMRPComprasInicial))
        Me.Grid.Actions.Add("Necesidades de Materiales por Artículo Anterior", New ActionProcedure(AddressOf AccionAbrirMRPComprasAnterior))
    End Sub

#End Region

#Region " Funciones de Carga "

    ''' <summary>
    ''' Preselects the forecast and then runs the query last, because Execute raises QueryExecuting
    ''' and so depends on the filter controls.
    ''' </summary>
    Private Sub LoadDatos()
        'CARGA DE PREVISION PRINCIPAL
        Dim DtrTemp As DataTable
        Dim FltPrevision As Cyrinex.Expertis.Engine.Filter
        Dim BusCab As Negocio.PrevisionCabecera
        BusCab = New Negocio.PrevisionCabecera
        FltPrevision = New Cyrinex.Expertis.Engine.Filter
        FltPrevision.Add("PlanMaestro", FilterOperator.Equal, 1)
        FltPrevision.Add("TipoPrevision", FilterOperator.Equal, BusinessEnum.enumtpTipoPrevision.Prevision)
        DtrTemp = BusCab.Filter(FltPrevision, Nothing, Nothing)

        ' If several master-plan forecasts match, the first row wins. If none match, AdvPrevision
        ' stays empty and both plan actions refuse to run.
        If Not (DtrTemp Is Nothing) AndAlso DtrTemp.Rows.Count > 0 Then
            AdvPrevision.Value = DtrTemp.Rows(0)("IDPrevision")
            AdvPrevision.Text = CStr(DtrTemp.Rows(0)("IDPrevision"))
        End If

        Me.Execute()
    End Sub

    ''' <summary>
    ''' Params must be a Hashtable when set, or CType throws. A missing key gives Nothing for
    ''' StrAliasParent and False for Agrupado.
    ''' </summary>
    Private Sub LoadParams()
        If Not Me.Params Is Nothing Then
            Dim TbTest As Hashtable = CType(Me.Params, Hashtable)
            StrAliasParent = CStr(TbTest("StrAliasParent"))
            Agrupado = CBool(TbTest("Agrupado"))
        End If
    End Sub

#End Region

#Region " Procedimientos de Acción "

    ''' <summary>
    ''' Flow: read the checked rows, confirm with the user, confirm again if some rows lack a
    ''' warehouse, create the orders as a task, show the log and close.
    ''' </summary>
    Private Sub AccionGenerarOF()
        If Me.Grid.CheckedRecordsCount > 0 Then
            Dim BlnSalirTemp As Boolean = False
            Dim IntOrderProduction() As Integer
            MBlnAlmacenVacio = False
            ' The second question, about missing warehouses, is asked only after the first
            ' confirmation returns True.
            If TratamientoMensajesLeerGrid(LeerGridOFs(IntOrderProduction)) Then
                If MBlnAlmacenVacio Then
                    If Expertis.Engine.UI.ExpertisApp.GenerateMessage("Los registros que no tengan un Almacén no entraran en el proceso. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.No Then BlnSalirTemp = True
                End If
                If Not BlnSalirTemp Then
                    Dim lp As LogProcess
                    ' Orders are created with BlnHoy True unless the form was opened from
                    ' PLAPUNTOP.
                    Dim BlnHoy As Boolean = (Not (StrAliasParent = "PLAPUNTOP"))
                    Me.Cursor = Cursors.WaitCursor
                    Dim DatOF As New PlanificacionFabricacion.DataCrearOFS(IntOrderProduction, Agrupado, BlnHoy)
                    ' ExecuteTask runs CrearOFs on DatOF and returns its LogProcess. When it
                    ' returns Nothing, the form stays open and no log is shown.
                    lp = Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of PlanificacionFabricacion.DataCrearOFS, LogProcess)(AddressOf PlanificacionFabricacion.CrearOFs, DatOF)
                    Me.Cursor = Cursors.Default
                    If Not (lp Is Nothing) Then
                        ' The form closes only after the log has been handled, which in turn
                        ' triggers the Closing handler.
                        CommonClasses.CommonMembers.TratarLog(lp, BusinessEnum.enumTipoDocumentoCreado.OrdenFabricacion, True, True, Nothing)
                        Me.Close()
                    End If
                Else
                    Expertis.Engine.UI.ExpertisApp.GenerateMessage("Proceso Cancelado", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Else
            Expertis.Engine.UI.ExpertisApp.GenerateMessage("No hay líneas para generar Ordenes de Fabricación.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub AccionAñadirAPlanMaestro()
        Dim DtTable As DataTable
        ' AndAlso short-circuits, so LeerGridAjuste runs only when a forecast is entered and rows
        ' are checked. Otherwise DtTable stays Nothing and is never touched.
        If Expertis.Engine.Global.Length(AdvPrevision.Text) > 0 AndAlso Me.Grid.CheckedRecordsCount > 0 AndAlso LeerGridAjuste(DtTable) Then
            ' The count can be zero even with checked rows, when every checked row lacked a
            ' warehouse.
            If DtTable.Rows.Count > 0 Then
                Dim DatOP As New MRPAjustesValores.DataGenerarNuevoPlan(DtTable, AdvPrevision.Text)
                Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of MRPAjustesValores.DataGenerarNuevoPlan)(AddressOf MRPAjustesValores.GenerarAñadirPlanMaestro, DatOP)
                Expertis.Engine.UI.ExpertisApp.GenerateMessage("Se ha añadido el plan maestro con Nº Previsión " & AdvPrevision.Text & ".", MessageBoxButtons.OK, MessageBoxIcon.Information, "Generación de Plan Maestro de Fabricación")
            Else
                Expertis.Engine.UI.ExpertisApp.GenerateMessage("No hay líneas para generar Ordenes de Fabricación.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            Expertis.Engine.UI.ExpertisApp.GenerateMessage("No hay líneas para generar Ordenes de Fabricación.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Same checks and data as AccionAñadirAPlanMaestro, but it calls GenerarNuevoPlanMaestro,
    ''' which the form action labels as replacing the plan.
    ''' </summary>
    Private Sub AccionNuevoPlanMaestro()
        Dim DtTable As DataTable
        If Expertis.Engine.Global.Length(AdvPrevision.Text) > 0 AndAlso Me.Grid.CheckedRecordsCount > 0 AndAlso LeerGridAjuste(DtTable) Then
            If DtTable.Rows.Count > 0 Then
                Dim DatOP As New MRPAjustesValores.DataGenerarNuevoPlan(DtTable, AdvPrevision.Text)
                Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of MRPAjustesValores.DataGenerarNuevoPlan)(AddressOf MRPAjustesValores.GenerarNuevoPlanMaestro, DatOP)
                Expertis.Engine.UI.ExpertisApp.GenerateMessage("Se ha generado el plan maestro con Nº Previsión " & AdvPrevision.Text & ".", MessageBoxButtons.OK, MessageBoxIcon.Information, "Generación de Plan Maestro de Fabricación")
            Else
                Expertis.Engine.UI.ExpertisApp.GenerateMessage("No hay líneas para generar Ordenes de Fabricación.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            Expertis.Engine.UI.ExpertisApp.GenerateMessage("No hay líneas para generar Ordenes de Fabricación.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub AccionMostrarSituacion()
        Planificar()
        ' Closes an open summary so it reopens with results from the latest Planificar run.
        If Expertis.Engine.UI.ExpertisApp.IsFormOpen("CIRESSITC") Then
            Expertis.Engine.UI.ExpertisApp.CloseForm("CIRESSITC")
        End If

        Expertis.Engine.UI.ExpertisApp.OpenForm("CIRESSITC", Nothing, Nothing, Nothing)
    End Sub

    Private Sub AccionCalcularCargarCapacidad()
        Planificar()
        Expertis.Engine.UI.ExpertisApp.OpenForm("GRAFCAP", Nothing, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Example: showing the chart and then the summary with no edit in between runs the planning
    ''' once. An edit in between makes it run twice.
    ''' </summary>
    Private Sub Planificar()
        If Not MBlnDone Then
            ExpertisApp.ExecuteTask(Of Object)(AddressOf Programador.PlanificarCapacidadInfinita, Nothing)
            MBlnDone = True
        End If
    End Sub

    Private Sub AccionAbrirArticulo()
        ' Appending String.Empty turns a null cell into an empty string before CStr.
        GeneralPlanifProduccion.AbrirArticulo(CStr(Grid.GetValue("IDArticulo") & String.Empty))
    End Sub

    Private Sub AccionAbrirMRPComprasInicial()
        Dim ht As New Hashtable
        ' Passes the current grid article under the key for the starting article.
        ht.Add("IDArticuloInicial", Grid.GetValue("IDArticulo"))
        GeneralPlanifProduccion.AbrirMrpCompras(ht)
    End Sub

    Private Sub AccionAbrirMRPComprasAnterior()
        Dim ht As New Hashtable
        ' Same article as the previous action, but under the key for the preceding article.
        ht.Add("IDArticuloAnterior", Grid.GetValue("IDArticulo"))
        GeneralPlanifProduccion.AbrirMrpCompras(ht)
    End Sub

#End Region

    ''' <summary>
    ''' QueryExecuting passes e ByRef, and the items added here narrow the query. The last item
    ''' limits rows to the logged-in user's Guid.
    ''' </summary>
    Private Sub AplicarFiltros(ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs)
        e.Filter.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Value, Cyrinex.Expertis.Engine.FilterType.String)
        e.Filter.Add("FechaInicio", FilterOperator.GreaterThanOrEqual, ClbFechaInicio.Value, Cyrinex.Expertis.Engine.FilterType.Date)
        e.Filter.Add("FechaFin", FilterOperator.LessThanOrEqual, ClbFechaFin.Value, Cyrinex.Expertis.Engine.FilterType.Date)
        e.Filter.Add(New GuidFilterItem("IDUsuario", FilterOperator.Equal, Expertis.Engine.UI.ExpertisApp.Token.UserID))
    End Sub

    ''' <summary>
    ''' Resets both Value and Text so the controls show nothing and the next query reads the cleared
    ''' values.
    ''' </summary>
    Private Sub LimpiarFiltros()
        AdvArticulo.Value = Nothing
        AdvArticulo.Text = String.Empty
        AdvTipo.Value = Nothing
        AdvTipo.Text = String.Empty

        ClbFechaInicio.Value = Nothing
        ClbFechaInicio.Text = String.Empty
        ClbFechaFin.Value = Nothing
        ClbFechaFin.Text = String.Empty
    End Sub

#Region " Tratamiento de Grid "

    ''' <summary>
    ''' Builds a six-column table holding the checked rows that have a warehouse. It always returns
    ''' True, so callers decide by the row count.
    ''' </summary>
    Private Function LeerGridAjuste(ByRef Dt As DataTable) As Boolean
        Dim IntRegNoSelec As Integer

        IntRegNoSelec = 0
        Dt = New DataTable
        Dt.Columns.Add("IDAjuste", GetType(Integer))
        Dt.Columns.Add("IDArticulo", GetType(String))
        Dt.Columns.Add("IDAlmacen", GetType(String))
        Dt.Columns.Add("QAFabricar", GetType(Double))
        Dt.Columns.Add("FechaInicio", GetType(Date))
        Dt.Columns.Add("FechaFin", GetType(Date))

        Dim DtCheck As DataTable = Grid.CheckedRecords
        Dim BusArt As Articulo
        Dim DtrTemp As DataRow
        Dim Dr As DataRow

        BusArt = New Articulo

        For Each Dr In DtCheck.Select()
            ' The warehouse length is turned into a number. For example, "A1" gives 2, so the row
            ' is copied, while an empty value gives 0 and sets MBlnAlmacenVacio.
            If CDbl(Expertis.Engine.Global.Length(Dr("IDAlmacen")) & String.Empty) > 0 Then
                DtrTemp = Dt.NewRow()
                DtrTemp("IDAjuste") = Dr("IDAjuste")
                DtrTemp("IDArticulo") = Dr("IDArticulo")
                DtrTemp("IDAlmacen") = Dr("IDAlmacen")
                DtrTemp("QAFabricar") = Dr("QAFabricar")
                DtrTemp("FechaInicio") = Dr("FechaInicio")
                DtrTemp("FechaFin") = Dr("FechaFin")
                Dt.Rows.Add(DtrTemp)
            Else
                MBlnAlmacenVacio = True
            End If
        Next
        Return True
    End Function

    Private Enum LeerGridMensajes
        ''' <summary>
        ''' Ok is 0, which is also the value LeerGridOFs returns when nothing is assigned to it.
        ''' </summary>
        Ok
        CantidadVaciaOnegativa
        RegNoSelec
    End Enum

    Private Function LeerGridOFs(ByRef IDs() As Integer) As LeerGridMensajes
        Dim DtCheck As DataTable = Grid.CheckedRecords

        If DtCheck Is Nothing OrElse DtCheck.Rows.Count = 0 Then Return LeerGridMensajes.RegNoSelec
        ReDim IDs(DtCheck.Rows.Count - 1)
        For I As Integer = 0 To DtCheck.Rows.Count - 1
            Dim Dr As DataRow = CType(DtCheck.Rows(I), DataRow)
            If CDbl(Expertis.Engine.Global.Length(Dr("IDAlmacen")) & String.Empty) > 0 Then

                ' Nz turns a null quantity into 0, so that row counts as not positive.
                If Expertis.Engine.Global.Nz(Dr("QAFabricar"), 0) > 0 Then
                    IDs(I) = CType(Dr("IDAjuste"), Integer)
                Else
                    ' Assigning the function name sets the result without leaving the loop. If
                    ' nothing is assigned, the function returns Ok.
                    LeerGridOFs = LeerGridMensajes.CantidadVaciaOnegativa
                End If
            Else
                MBlnAlmacenVacio = True
            End If
        Next
    End Function

    ''' <summary>
    ''' Returns True only when the user answers Yes. A missing selection only shows a warning and
    ''' returns False.
    ''' </summary>
    Private Function TratamientoMensajesLeerGrid(ByVal IntOk As LeerGridMensajes) As Boolean
        If IntOk = LeerGridMensajes.Ok Then
            'MENSAJE
            Dim msg As String
            msg = "Se va a proceder a la Generación de Ordenes de Fabricación de las líneas seleccionadas. ¿Desea continuar?."
            If Expertis.Engine.UI.ExpertisApp.GenerateMessage(msg, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                Return True
            Else
                Return False
            End If
        Else
            Select Case IntOk
                Case LeerGridMensajes.CantidadVaciaOnegativa
                    Dim strMsg2 As String = "Los registros que no tengan una cantidad mayor de cero no seran incluidos en el proceso. ¿Desea continuar?"
                    If Expertis.Engine.UI.ExpertisApp.GenerateMessage(strMsg2, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                        Return True
                    Else
                        Return False
                    End If
                Case LeerGridMensajes.RegNoSelec
                    Expertis.Engine.UI.ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
            End Select
        End If
    End Function

#End Region

    ''' <summary>
    ''' Actions and params are loaded first, and LoadDatos runs last because it executes the query.
    ''' </summary>
    Private Sub CIOrdenesACrear_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadFormActions()
        LoadGridActions()

        LoadParams()

        Me.LoadDatos()
    End Sub

    Private Sub CIOrdenesACrear_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        AplicarFiltros(e)
    End Sub

    Private Sub CIOrdenesACrear_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        LimpiarFiltros()
    End Sub

    ''' <summary>
    ''' Runs on every close, including the close after orders are generated, passing Nothing and
    ''' False to AddTablaMRPAjustesValores.
    ''' </summary>
    Private Sub CIOrdenesACrear_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim DtMRP As New MRPAjustesValores.DataAddTablaMRP(Nothing, False)
        Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of MRPAjustesValores.DataAddTablaMRP)(AddressOf MRPAjustesValores.AddTablaMRPAjustesValores, DtMRP)
    End Sub

    Private Sub CIOrdenesACrear_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.RecordUpdating
        ' Saving a record clears all check marks, so the selection has to be made again
        ' afterwards.
        UnCheckAllRecords()
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        ' The check reads the current row's Agrupado column, not the form field.
        If CBool(Grid.GetValue("Agrupado")) Then
            ' On these rows the dates use a calendar, other columns use a text box, and the
            ' warehouse column shows an ellipsis button.
            Select Case e.Column.Key
                Case "FechaInicio", "FechaFin"
                    Grid.Columns.Item(e.Column.Key).EditType = EditType.CalendarDropDown
                Case Else
                    Grid.Columns.Item(e.Column.Key).EditType = EditType.TextBox
                    Grid.Columns.Item("IDAlmacen").ButtonStyle = ButtonStyle.Ellipsis
                    Grid.Columns.Item("Expertis.Check").EditType = EditType.CheckBox
            End Select
        Else
            ' On other rows the edited column becomes read-only, the date columns keep their
            ' calendars and the warehouse loses its button.
            Grid.Columns.Item(e.Column.Key).EditType = EditType.NoEdit
            Grid.Columns.Item("FechaInicio").EditType = EditType.CalendarDropDown
            Grid.Columns.Item("FechaFin").EditType = EditType.CalendarDropDown
            Grid.Columns.Item("IDAlmacen").ButtonStyle = ButtonStyle.NoButton
        End If
    End Sub

    Private Sub Grid_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.RecordUpdated
        ' Any saved row change invalidates the cached capacity planning.
        MBlnDone = False
    End Sub

    Private Sub AdvPrevision_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvPrevision.SetPredefinedFilter
        ' Uses the same conditions as LoadDatos, so the search lists only master-plan forecasts of
        ' the Prevision type.
        e.Filter.Add("PlanMaestro", FilterOperator.Equal, 1)
        e.Filter.Add("TipoPrevision", FilterOperator.Equal, BusinessEnum.enumtpTipoPrevision.Prevision)
    End Sub
End Class
