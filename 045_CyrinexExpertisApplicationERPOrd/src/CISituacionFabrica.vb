' Lists manufacturing orders in a grid, narrowed by the filter controls, and launches follow-up
' actions on the current or checked rows. On load, the form binds the state combos, registers
' toolbar and grid actions, and reads incoming parameters, which may run the query straight away.
' Each query passes through AplicarFiltros, which picks the view and builds the filter from the
' controls; clearing the filter resets those controls through LimpiarFiltros. The actions collect
' IDOrden values from the grid and either open other forms or call production tasks, and printing
' the route-sheet report can first move the checked orders to the launched state. Option Compare
' Text makes string comparisons in this file case-insensitive, including the report alias and
' column-key matches.
Option Compare Text

#Region " Imports "
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
#End Region

Public Class CISituacionFabrica
  Inherits CIMnto

  Public Sub New()
    MyBase.New()

    'El Diseñador de Windows Forms requiere esta llamada.
    InitializeComponent()
  End Sub

#Region " Variables "
#End Region

#Region " Métodos "

#Region " CLoadActions "
  ''' <summary>
  ''' Carga las enumeraciones
  ''' </summary>
  Protected Overridable Sub LoadEnums()
    ' Both combos are bound before any query can run, because AplicarFiltros reads their Value to
    ' build the Estado filter.
    Me.CmbEstado.DataSource = New EnumData("enumofEstado")
    Me.CmbActiva.DataSource = New EnumData("enumBoolean")

    ' Gives the grid's Estado column the same value list as CmbEstado, so numeric states show
    ' their enum entries.
    EnumData.PopulateValueList("enumofEstado", Me.Grid.Columns("Estado"))

    ' Defaults to active orders; AplicarFiltros treats 1 as active and 0 as inactive.
    Me.CmbActiva.Value = 1 'Activo
  End Sub

  ''' <summary>
  ''' Define las acciones de la barra de herramientas del formulario
  ''' </summary>
  Protected Overridable Sub LoadToolBarActions()
    ' The first two actions differ only in the MaterialCompra flag and the Compra value they pass
    ' on; the separator splits them from the two mass-modification actions.
    Me.FormActions.Add("Necesidades de Compra de Materiales.", AddressOf Me.AccionMaterialesCompraNecesarios)
    Me.FormActions.Add("Necesidades de Materiales Semielaborados.", AddressOf Me.AccionMaterialesSemielaborados)
    Me.AddSeparator()
    Me.FormActions.Add("Modificación Proceso Fabricación.", AddressOf Me.AccionModificaProcesoFabricacion)
    Me.FormActions.Add("Modificación Materiales.", AddressOf Me.AccionModificacionMateriales)

  End Sub

#End Region

#Region " CFLoadActions "

  ''' <summary>
  ''' Define acciones del Grid
  ''' </summary>
  Protected Overridable Sub LoadGridActions()
    ' Both grid actions work on the grid's current row, not on the checked rows.
    Me.Grid.Actions.Add("Abrir Orden Fabricación", AddressOf Me.AccionCargarOf)
    Me.Grid.Actions.Add("Abrir Origen Orden Fabricación", AddressOf Me.AccionCargarOrigenOf)

  End Sub

#End Region

#Region " CFMeqQueryExecuting "

  ''' <summary>
  ''' Crea los filtros
  ''' </summary>
  Protected Overridable Sub AplicarFiltros(ByRef e As QueryExecutingEventArgs)

    ' When an order or customer filter is present, the alternative view is queried; the IdCliente
    ' and IdPedido filters below are added in both cases.
    If Length(AdvPedido.Value) > 0 OrElse Length(AdvCliente.Value) > 0 Then
      Me.Grid.ViewName = "vCtlCISituacionFabricaFiltro"
    Else
      Me.Grid.ViewName = "vCtlCISituacionFabrica"
    End If

    e.Filter.Add("IdArticulo", FilterOperator.Equal, AdvArticulo.Text, FilterType.String)
    e.Filter.Add("IdCliente", FilterOperator.Equal, AdvCliente.Text, FilterType.String)
    ' Both bounds are inclusive: Desde 100 and Hasta 200 keep orders 100 through 200.
    e.Filter.Add("IDOrden", FilterOperator.MoreEqualThan, AdvOrdenDesde.Value, FilterType.Numeric)
    e.Filter.Add("IDOrden", FilterOperator.LessEqualThan, AdvOrdenHasta.Value, FilterType.Numeric)
    e.Filter.Add("IdPedido", FilterOperator.Equal, AdvPedido.Text, FilterType.String)
    e.Filter.Add("FechaInicio", FilterOperator.MoreEqualThan, ClbFechaDesde.Value, FilterType.DateTime)
    e.Filter.Add("FechaInicio", FilterOperator.LessEqualThan, ClbFechaHasta.Value, FilterType.DateTime)
    e.Filter.Add("IdCentroGestion", FilterOperator.Equal, AdvCentroGestion.Text, FilterType.String)
    e.Filter.Add("IdAlmacen", FilterOperator.Equal, AdvAlmacen.Text, FilterType.String)
    ' A chosen state is checked against the active/inactive choice. Cancelled and finished count
    ' as inactive. A state that contradicts the choice (for example, Finalizada with Activa = 1)
    ' shows a warning, and the query then filters on Estado different from that state instead of
    ' equal to it.
    If Length(Me.CmbEstado.Value) > 0 Then
      If Length(Me.CmbActiva.Value) > 0 Then
        ' Only 1 and 0 are handled; any other value adds no Estado filter at all.
        Select Case CType(Me.CmbActiva.Value, Integer)
          Case 1 'Activo
            If CmbEstado.Value = enumofEstado.enumfabCancelado Or CmbEstado.Value = enumofEstado.enumOFFinalizada Then
              ExpertisApp.GenerateMessage("El estado no es correcto", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
              e.Filter.Add("Estado", FilterOperator.UnEqual, CmbEstado.Value, FilterType.Numeric)
            Else
              e.Filter.Add("Estado", FilterOperator.Equal, CmbEstado.Value, FilterType.Numeric)
            End If

          Case 0 'Inactivo
            If Not (CmbEstado.Value = enumofEstado.enumfabCancelado Or CmbEstado.Value = enumofEstado.enumOFFinalizada) Then
              ExpertisApp.GenerateMessage("El estado no es correcto", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
              e.Filter.Add("Estado", FilterOperator.UnEqual, CmbEstado.Value, FilterType.Numeric)
            Else
              e.Filter.Add("Estado", FilterOperator.Equal, CmbEstado.Value, FilterType.Numeric)
            End If
        End Select
      Else
        ' With no active/inactive choice, the chosen state is used as a plain equality filter.
        e.Filter.Add("Estado", FilterOperator.Equal, CmbEstado.Value, FilterType.Numeric)
      End If
    Else
      If Length(Me.CmbActiva.Value) > 0 Then
        Select Case CType(Me.CmbActiva.Value, Integer)
          Case 1 'Activo
            ' With no state chosen, the active/inactive choice expands to its group of states,
            ' OR-ed inside one nested Filter so the alternatives stay grouped as a single item of
            ' e.Filter.
            Dim FU As New Filter(FilterUnionOperator.Or)
            FU.Add("Estado", FilterOperator.Equal, enumofEstado.EnumOFPlanificada)
            FU.Add("Estado", FilterOperator.Equal, enumofEstado.EnumOFLanzada)
            FU.Add("Estado", FilterOperator.Equal, enumofEstado.EnumOFEnProceso)
            FU.Add("Estado", FilterOperator.Equal, enumofEstado.EnumOFNoIniciada)

            e.Filter.Add(FU)

          ' Inactive means exactly the two states that case 1 warns about: cancelled and finished.
          Case 0 'Inactivo
            Dim FU As New Filter(FilterUnionOperator.Or)
            FU.Add("Estado", FilterOperator.Equal, enumofEstado.enumfabCancelado)
            FU.Add("Estado", FilterOperator.Equal, enumofEstado.enumOFFinalizada)

            e.Filter.Add(FU)
        End Select
      End If
    End If

    ' Strictly greater: a value of 5 keeps rows with QPendiente 6 but drops rows with exactly 5.
    e.Filter.Add("QPendiente", FilterOperator.MoreThan, Me.NtbPendiente.Value, FilterType.Numeric)
    e.Filter.Add("FechaCreacion", FilterOperator.Equal, Me.ClbFechaCreacion.Value, FilterType.DateTime)

  End Sub

#End Region

#Region " CFMeqClearFilter "

  ''' <summary>
  '''   Borra los valores de los campos 
  ''' </summary>
  Protected Overridable Sub LimpiarFiltros()
    ' Each lookup clears both its Value and its visible text, so neither can feed AplicarFiltros
    ' on the next query.
    Me.AdvArticulo.Value = Nothing
    Me.AdvArticulo.TextBox.Clear()
    Me.AdvCliente.Value = Nothing
    Me.AdvCliente.TextBox.Clear()
    Me.AdvOrdenDesde.Value = Nothing
    Me.AdvOrdenDesde.TextBox.Clear()
    Me.AdvOrdenHasta.Value = Nothing
    Me.AdvOrdenHasta.TextBox.Clear()
    Me.AdvPedido.Value = Nothing
    Me.AdvPedido.TextBox.Clear()
    Me.AdvCentroGestion.Value = Nothing
    Me.AdvCentroGestion.TextBox.Clear()

    ' The pending-quantity box is reset to 0 rather than Nothing, so it goes back to its numeric
    ' starting value.
    Me.NtbPendiente.Value = 0
    Me.NtbPendiente.TextBox.Clear()

    Me.ClbFechaDesde.Value = Nothing
    Me.ClbFechaDesde.TextBox.Clear()
    Me.ClbFechaHasta.Value = Nothing
    Me.ClbFechaHasta.TextBox.Clear()

    Me.AdvAlmacen.Value = Nothing
    Me.AdvAlmacen.TextBox.Clear()

    ' After this, CmbActiva is set back to 1, matching the default set by LoadEnums.
    Me.ClbFechaCreacion.Value = Nothing
    Me.ClbFechaCreacion.TextBox.Clear()

    'Dejo la Situación inicial como : Activas
    Me.CmbActiva.Value = 1

  End Sub
#End Region

#Region " Acciones "
  ''' <summary>
  '''     Abre la Orden de Fabricación.
  ''' </summary>
  Protected Overridable Sub AccionCargarOf()

    Dim idOrden As String
    ' Reads the order of the grid's current row; CStr turns a missing value into an empty string,
    ' which the next check skips.
    idOrden = CStr(Me.Grid.GetValue("IdOrden"))

    If Length(idOrden) > 0 Then
      ' Any open order form is closed first, so it is opened again with this IDOrden as both its
      ' filter and its IDOrden parameter.
      If ExpertisApp.IsFormOpen("MORDFABR") Then
        ExpertisApp.CloseForm("MORDFABR")
      End If

      Dim ht As New Hashtable
      ht.Add("IDOrden", idOrden)
      ExpertisApp.OpenForm("MORDFABR", New FilterItem("IdOrden", FilterOperator.Equal, idOrden), ht, Nothing)
    End If

  End Sub

  ''' <summary>
  '''     Ver Los Orígenes de la Orden de Fabricación.
  ''' </summary>
  Protected Overridable Sub AccionCargarOrigenOf()

    Dim OrdenOrigen As New OrdenFabricacionOrigen
    Dim dt As DataTable
    ' Looks up the origin records of the current row's order only, not of the checked rows.
    dt = OrdenOrigen.Filter(New FilterItem("IDOrden", FilterOperator.Equal, Me.Grid.GetValue("IDOrden"), FilterType.String), Nothing, Nothing)

    If (Not dt Is Nothing AndAlso dt.Rows.Count > 0) Then
      Dim objfrm As New FrmOrigenOrden
      objfrm.DtOrigen = dt
      objfrm.ShowDialog()
      ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
      ' explicitly.
      objfrm.Dispose()
    Else
      ExpertisApp.GenerateMessage("Esta Orden no tiene ningun origen.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
    End If
  End Sub

  ''' <summary>
  ''' Solicita la tabla de materiales necesarios a comprar para fabricar.
  ''' </summary>
  ''' <remarks>Llama a la funcion CalculoNecesidades de la clase OrdenEstructura que recibe un objeto DatosCalcNecesidades</remarks>
  Protected Overridable Sub AccionMaterialesCompraNecesarios()
    Dim DtOF As New DataTable
    If Me.Grid.CheckedRecordsCount > 0 Then
      Dim htArgumentos As Hashtable
      Dim StrIDOrden As String = String.Empty
      ' Builds a comma list of the checked IDOrden values. Length returns a count that converts to
      ' True when non-zero, so a comma goes before every ID except the first. Orders 10 and 12
      ' give "10,12)", which becomes "IDOrden IN (10,12)".
      For Each Row As DataRow In Me.Grid.CheckedRecords.Select()
        If Length(StrIDOrden) Then
          StrIDOrden += ","
        End If
        StrIDOrden &= Row("IDOrden")
      Next
      StrIDOrden += ")"
      Dim StrWhereOF As String = "IDOrden IN (" + StrIDOrden
      Dim DatosArticuloProducido As New OrdenEstructura.DatosCalcNecesidades
      DatosArticuloProducido.StrWhere = StrWhereOF
      ' True asks CalculoNecesidades for purchase materials; the CINEC form then receives the
      ' result table with Compra = 1.
      DatosArticuloProducido.MaterialCompra = True
      ' ExecuteTask runs OrdenEstructura.CalculoNecesidades with the prepared data object and
      ' returns its DataTable.
      DtOF = ExpertisApp.ExecuteTask(Of OrdenEstructura.DatosCalcNecesidades _
                                      , DataTable)(AddressOf OrdenEstructura.CalculoNecesidades, DatosArticuloProducido)
      htArgumentos = New Hashtable
      htArgumentos.Add("Table", DtOF)
      htArgumentos.Add("Compra", 1)
      Call ExpertisApp.OpenForm("CINEC", Nothing, htArgumentos, Nothing)
    Else
      ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End If
  End Sub

  ''' <summary>
  ''' Solicita la tabla de materiales semielaborados necesarios a fabricar.
  ''' </summary>
  ''' <remarks>Llama a la funcion CalculoNecesidades de la clase OrdenEstructura que recibe un objeto DatosCalcNecesidades</remarks>
  Protected Overridable Sub AccionMaterialesSemielaborados()
    Dim DtOF As New DataTable
    If Me.Grid.CheckedRecordsCount > 0 Then
      Dim htArgumentos As Hashtable
      Dim StrIDOrden As String = String.Empty
      ' Same IN list as AccionMaterialesCompraNecesarios; checked orders 3 and 7 give "IDOrden IN
      ' (3,7)".
      For Each Row As DataRow In Me.Grid.CheckedRecords.Select()
        If Length(StrIDOrden) Then
          StrIDOrden += ","
        End If
        StrIDOrden &= Row("IDOrden")
      Next
      StrIDOrden += ")"
      Dim StrWhereOF As String = "IDOrden IN (" + StrIDOrden
      Dim DatosArticuloProducido As New OrdenEstructura.DatosCalcNecesidades
      DatosArticuloProducido.StrWhere = StrWhereOF
      ' False requests semi-finished materials, and Compra = 0 tells CINEC which kind of table it
      ' receives.
      DatosArticuloProducido.MaterialCompra = False
      DtOF = ExpertisApp.ExecuteTask(Of OrdenEstructura.DatosCalcNecesidades _
                                      , DataTable)(AddressOf OrdenEstructura.CalculoNecesidades, DatosArticuloProducido)
      htArgumentos = New Hashtable
      htArgumentos.Add("Table", DtOF)
      htArgumentos.Add("Compra", 0)
      Call ExpertisApp.OpenForm("CINEC", Nothing, htArgumentos, Nothing)
    Else
      ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End If
  End Sub

  ''' <summary>
  ''' Abre el Dialogo modificaOF para las ordenes de fabricacion seleccionadas
  ''' Que permite cambiar el Estado, Centro Crítico, Máquina principal y secundaria.
  ''' </summary>
  Protected Overridable Sub AccionModificaProcesoFabricacion()
    ' CheckedRecords is tested for Nothing first, and AndAlso keeps the count from being read when
    ' it is missing.
    If Not (Me.Grid.CheckedRecords Is Nothing) AndAlso Me.Grid.CheckedRecordsCount > 0 Then
      'Hay OF's marcadas
      Dim htParametros As Hashtable
      Dim nI As Integer
      Dim vecIDOrdenes As Object
      Dim drRow As DataRow
      'Valores vecIDOrdenes de las OF's
      vecIDOrdenes = New Object(Me.Grid.CheckedRecordsCount - 1) {}
      nI = 0
      ' The array was sized from CheckedRecordsCount and is filled in the order that
      ' CheckedRecords.Select() returns the rows.
      For Each drRow In Me.Grid.CheckedRecords.Select()
        vecIDOrdenes(nI) = drRow("IDOrden")
        nI = nI + 1
      Next
      'Provocar que se abra la forma d modificacion de OF
      htParametros = New Hashtable
      ' The same IdOrden list is passed both as the "Filtro" parameter and as the opening filter
      ' of the modification form.
      htParametros.Add("Filtro", New InListFilterItem("IdOrden", vecIDOrdenes, FilterType.String))
      ExpertisApp.OpenForm("MODIFICAOF", New InListFilterItem("IdOrden", vecIDOrdenes, FilterType.String), htParametros, Nothing)
    Else
      'No hay OF's marcadas.
      ExpertisApp.GenerateMessage("Seleccione las filas sobre las que quiere ejecutar la Acción.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
    End If
  End Sub

  ''' <summary>
  ''' Abre el Dialogo de modificación de materiales masivo para las ordenes seleccionadas
  ''' que permite cambiar masivamente la calidad,ubicaciones ,info adicional de los materiales.
  ''' </summary>
  Protected Overridable Sub AccionModificacionMateriales()
    If Not (Me.Grid.CheckedRecords Is Nothing) AndAlso Me.Grid.CheckedRecordsCount > 0 Then
      'Hay OF's marcadas
      Dim htParametros As Hashtable
      Dim nI As Integer
      Dim vecIDOrdenes As Object
      Dim drRow As DataRow
      'Valores vecIDOrdenes de las OF's
      vecIDOrdenes = New Object(Me.Grid.CheckedRecordsCount - 1) {}
      nI = 0
      For Each drRow In Me.Grid.CheckedRecords.Select()
        vecIDOrdenes(nI) = drRow("IDOrden")
        nI = nI + 1
      Next
      'Provocar que se abra la forma d modificacion de materiales
      htParametros = New Hashtable
      htParametros.Add("Filtro", New InListFilterItem("IdOrden", vecIDOrdenes, FilterType.String))
      ' Unlike MODIFICAOF, an open MODIFICAMA form is closed first so it reopens with the new
      ' list. When no rows are checked, this action does nothing.
      If ExpertisApp.IsFormOpen("MODIFICAMA") Then
        ExpertisApp.CloseForm("MODIFICAMA")
      End If
      ExpertisApp.OpenForm("MODIFICAMA", New InListFilterItem("IdOrden", vecIDOrdenes, FilterType.String), htParametros, Nothing)
    End If

  End Sub
#End Region

#Region " Funciones de Acceso a Datos "


  ''' <summary>
  ''' Rebinds the IDCentroCritico dropdown to the route operations of the current row's order that
  ''' have Critica = 1. If there are none, the dropdown is unbound, leaving an empty list rather
  ''' than the previous order's centres.
  ''' </summary>
  Protected Overridable Sub ActualizarListaCentroCritico()
    Dim ObjFiltro As New Filter
    Dim DtRutaOf As DataTable
    ObjFiltro.Add("IDOrden", FilterOperator.Equal, Me.Grid.GetValue("IDOrden"))
    ObjFiltro.Add("Critica", FilterOperator.Equal, 1)

    DtRutaOf = New OrdenRuta().Filter(ObjFiltro, Nothing, Nothing)
    If (Not DtRutaOf Is Nothing AndAlso DtRutaOf.Rows.Count > 0) Then
      Me.Grid.Columns("IDCentroCritico").DropDown.SetDataBinding(DtRutaOf, String.Empty)
    Else
      Me.Grid.Columns("IDCentroCritico").DropDown.SetDataBinding(Nothing, String.Empty)
    End If

  End Sub

#End Region


#Region "Eventos"


  ''' <summary>
  ''' Carga los Datos del Grid.
  ''' </summary>
  Protected Overridable Sub CISituacionFabrica_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' The DesignMode guard keeps the designer from running these setup steps. LoadParms runs last,
    ' so a query it starts already has the combos bound and Activa defaulted.
    If Not Me.DesignMode Then
      LoadEnums()
      LoadToolBarActions()
      LoadGridActions()
      LoadParms()
    End If
  End Sub


  ''' <summary>
  '''      Carga los Parámetros Pasados a la forma.
  ''' </summary>
  Protected Overridable Sub LoadParms()
    ' Params are used only when they are a Hashtable. The query then runs even without IDArticulo,
    ' and with it only the article filter is preset.
    If Not Me.Params Is Nothing Then
      If TypeOf Me.Params Is Hashtable Then
        If Me.Params.ContainsKey("IDArticulo") Then
          Me.AdvArticulo.Text = CStr(Me.Params("IDArticulo"))
        End If
        Me.Execute()
      End If
    End If
  End Sub

  ''' <summary>
  '''     Filtra los datos que se carga en el Grid.
  ''' </summary>
  Protected Overridable Sub CISituacionFabrica_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles Me.QueryExecuting
    ' All filter construction lives in AplicarFiltros, so derived forms can override it.
    Me.AplicarFiltros(e)
  End Sub


  ''' <summary>
  '''     Limpia los datos del Filtros.
  ''' </summary>
  Protected Overridable Sub CISituacionFabrica_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
    ' Runs when the user clears the filter; LimpiarFiltros resets every filter control and
    ' restores the active default.
    Me.LimpiarFiltros()
  End Sub

  ''' <summary>
  '''     Gestiona cuando una fila pasa al estado modificado.
  ''' </summary>
  Protected Overridable Sub CISituacionFabrica_RecordChecked(ByVal sender As System.Object, ByVal e As Engine.UI.CheckedEventArgs) Handles Me.RecordChecked
    ' Only unchecking a row marks the records as modified; checking a row leaves RecordsState
    ' unchanged.
    If e.CheckState = CheckStates.Unchecked Then
      Me.RecordsState = RecordsState.Modified
    End If
  End Sub


  ''' <summary>
  '''      Asigna el datasource al reporte que se va a utilizar.
  ''' </summary>
  Protected Overridable Sub CISituacionFabrica_SetReportDataSource(ByVal sender As Object, ByVal e As ReportDataSourceEventArgs) Handles Me.SetReportDataSource

    Dim MyOrdenFabricacion As New Business.Produccion.OrdenFabricacion
    ' Only the route-sheet alias gets special handling; Option Compare Text makes the match
    ' case-insensitive.
    If e.Alias = "LHOJARUTA" Then
      ' On Yes, the checked orders are moved to Lanzada through CambiarEstadoOFDt, then unchecked.
      ' Clicking the query button reloads the grid so it shows the new states.
      If ExpertisApp.GenerateMessage("¿Desea cambiar el Estado de la OF a Lanzada?.", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
        Dim DtOrdenes As DataTable = Me.CheckedRecords
        If Not DtOrdenes Is Nothing AndAlso DtOrdenes.Rows.Count <> 0 Then
          Dim objDatos As New Business.Produccion.OrdenFabricacion.DatosCambioEstadoOF
          objDatos.DtOrdenes = DtOrdenes
          objDatos.Estado = enumofEstado.EnumOFLanzada
          ExpertisApp.ExecuteTask(Of Business.Produccion.OrdenFabricacion.DatosCambioEstadoOF, Hashtable _
                                               )(AddressOf Business.Produccion.OrdenFabricacion.CambiarEstadoOFDt, objDatos)
          Me.UnCheckAllRecords()
          Me.ExecuteQuery.InvokeOnClick()
        End If
      End If
      ' Set whenever the alias matches, whether or not the user accepted the state change: the
      ' report takes its number of copies from the grid's first check field.
      e.AuxiliarTableSettings.CopiesSource = Me.Grid.CheckFields(0)
    End If
  End Sub

  ''' <summary>
  ''' Actualiza la lista de la columna IDCentroCritico de la grid al editar dicha columna
  ''' </summary>
  Protected Overridable Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
    Dim DtRutaOf As New OrdenRuta()
    Dim Dt As New DataTable
    With Me.Grid
      ' The dropdown is refreshed on each edit of IDCentroCritico, so it always matches the order
      ' of the row being edited.
      Select Case e.Column.Key
        Case "IDCentroCritico"
          ActualizarListaCentroCritico()
      End Select

    End With
  End Sub


  ''' <summary>
  '''  Gestiona el evento CellEdited del grid
  ''' </summary>
  Protected Overridable Sub Grid_CellEdited(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.CellEdited

    ' Editing the number of copies marks the records as modified, the same state set when a row is
    ' unchecked.
    Select Case e.Column.Key
      Case "NumberOfCopies"
        Me.RecordsState = RecordsState.Modified
    End Select

  End Sub



#End Region
#End Region


End Class
