' Lets the user pick pending order lines for the current user and machine, size each checked
' line's production quantity and schedule, and hand the chosen lines to another form that creates
' the orders. Loading fills the priority lists, caches the default PEC and minimum-lot setting,
' and registers the create action. Each query goes through AplicarFiltros, which builds two
' filters and loads the grid from OrdenCreacionDePedidos.Planificar. Checking a row runs
' CalculaCantidades to fill QFabricar, Plazo, FechaInicio and FechaFin, and Grid_CellUpdated
' recomputes the dependent cells after user edits. A priority edit raises a flag that
' AccionCrearOrdenes confirms and forwards; when the creation form closes, the grid is unchecked
' and reloaded.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE

Public Class MntoGeneraOfDePedido

    ''' <summary>
    ''' Cached from Parametro.LoteMinimoPredeterminado in LoadDatos; when True, CalculaCantidades
    ''' adds the reject percentage and raises the quantity to the row's minimum lot.
    ''' </summary>
    Private MBlnLoteMinimo As Boolean
    ''' <summary>
    ''' Default PEC cached in LoadDatos and added to Plazo in every date calculation made on check;
    ''' Grid_CellUpdated reads the parameter again instead of using this value.
    ''' </summary>
    Private MLngPec As Long
    ''' <summary>
    ''' Set by any edit to a Prioridad cell; cleared only when the user answers No in
    ''' AccionCrearOrdenes, otherwise passed on as CambioPrioridad.
    ''' </summary>
    Private BlnCambioPrioridad As Boolean
    ''' <summary>
    ''' Order ID from the last AdvPedido selection; 0 means none, and while it is 0 AplicarFiltros
    ''' skips the order filter.
    ''' </summary>
    Private IntIDPedido As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
#Region "Metódos del Mantenimiento"
    Private Sub LoadDatos()
        ' The available-quantity filter starts at 0 rather than empty, and LimpiarFiltros restores
        ' the same value.
        Me.NtbDisponible.Value = 0

        ' The same enum feeds both the grid's Prioridad column and the priority filter combo, so
        ' filter values and cell values match.
        EnumData.PopulateValueList("enumpvcprioridad", Me.Grid.Columns("Prioridad"))
        Me.CmbPrioridad.DataSource = New EnumData("enumpvcprioridad")
        Me.Grid.Columns("Prioridad").EditType = Janus.Windows.GridEX.EditType.DropDownList

        Dim Parametro As New Parametro
        ' Read once here, so parameter changes made while the form is open are not seen by
        ' CalculaCantidades.
        MLngPec = CLng(Parametro.PecPredeterminado())
        MBlnLoteMinimo = CBool(Parametro.LoteMinimoPredeterminado())

        FormActions.Add("Crear Ordenes", AddressOf AccionCrearOrdenes)

        Me.UiCommandManager1.Commands("Ok").Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.UiCommandManager1.Commands("Cancel").Visible = Janus.Windows.UI.InheritableBoolean.False

    End Sub

    Private Sub AccionCrearOrdenes()
        Dim checkedRows As Janus.Windows.GridEX.GridEXRow()
        Dim DtDatos As DataTable
        Dim HTParams As Hashtable
        Dim Frm As Form = Nothing

        If Me.BlnCambioPrioridad Then
            ' Yes keeps the flag set so the creation form is told priorities changed; No clears
            ' it, and creation continues either way.
            If Not ExpertisApp.GenerateMessage("Se ha modificado la prioridad. ¿Desea continuar con el cambio de prioridad?", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.No Then
            Else
                Me.BlnCambioPrioridad = False
            End If
        End If

        ' Nothing happens until a query has bound a table; with a table but no checked rows the
        ' user is only warned.
        If Not Me.Grid.DataSource Is Nothing Then
            If Me.Grid.CheckedRecordsCount > 0 Then
                HTParams = New Hashtable
                checkedRows = CType(Me.Grid, Janus.Windows.GridEX.GridEX).GetCheckedRows()
                ' Clone copies the columns of the bound table without its rows, so DtDatos holds
                ' just the checked rows, including their computed QFabricar, Plazo and dates.
                DtDatos = Me.Grid.DataSource.Clone()

                If checkedRows.Length > 0 Then
                    For Each grdRow As Janus.Windows.GridEX.GridEXRow In checkedRows
                        Dim drv As DataRowView = CType(grdRow.DataRow, DataRowView)
                        ' ItemArray gives a new array of the row's values, so the added row is
                        ' separate from the grid's row.
                        DtDatos.Rows.Add(drv.Row.ItemArray)
                    Next
                    ' AcceptChanges marks the copied rows as Unchanged before the table is handed
                    ' over.
                    DtDatos.AcceptChanges()

                    HTParams.Add("DtDatosCrear", DtDatos)
                    HTParams.Add("CambioPrioridad", BlnCambioPrioridad)

                    ' MGOFSDC receives the rows and the priority flag through the parameter table;
                    ' its Closed event is hooked so this grid is refreshed afterwards.
                    Frm = ExpertisApp.OpenForm("MGOFSDC", Nothing, HTParams, Nothing)
                    AddHandler Frm.Closed, AddressOf FrmActionClosed
                End If
            Else
                ExpertisApp.GenerateMessage("No hay lineas seleccionadas.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    Private Sub FrmActionClosed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Detached on close so the closed form no longer points back to this handler.
        RemoveHandler DirectCast(sender, Form).Closed, AddressOf FrmActionClosed
        ' Checks are cleared and the grid reloaded, so it reflects whatever the creation form
        ' changed.
        UnCheckAllRecords()
        AplicarFiltros()
    End Sub

#Region "Proceso Obtención de Datos para insertar ordenes"

#Region "Filtros"
    ''' <summary>
    ''' Builds two filters: hs, for the grid, always holds the user-and-machine key plus each filter
    ''' control that has a value; fil carries only the article. Both go to Planificar inside
    ''' DatosPlanificar, and the returned table becomes the grid source.
    ''' </summary>
    Private Sub AplicarFiltros()
        Dim dt As New DataTable
        Dim ObjOrdenesDeFabricacion As New OrdenCreacionDePedidos

        Dim hs As New Filter
        Dim fil As New Filter
        Dim oEstrucAEliminar As OrdenCreacionDePedidos.DatosPlanificar
        ' The key is the machine name and user name joined by a backslash, so results are limited
        ' to this user on this computer.
        Dim IDUsuarioMaq As String = ExpertisApp.ComputerName & "\" & ExpertisApp.UserName
        hs.Add("IDUsuarioMaq", FilterOperator.Equal, IDUsuarioMaq, FilterType.String)

        If Length(Me.AdvCliente.Value) > 0 OrElse _
            Length(Me.AdvArticulo.Value) > 0 OrElse _
            Length(Me.AdvPedido.Value) > 0 OrElse _
            Length(Me.NtbDisponible.Value) > 0 OrElse _
            Length(Me.CmbPrioridad.Value) > 0 OrElse _
            Length(Me.ClbFechaDesde.Value) > 0 OrElse _
            Length(Me.ClbFechaHasta.Value) > 0 Then

            If Length(Me.AdvCliente.Value) > 0 Then _
                hs.Add("IdCliente", FilterOperator.Equal, Me.AdvCliente.Value, FilterType.String)
            If Length(Me.AdvArticulo.Value) > 0 Then
                hs.Add("IdArticulo", FilterOperator.Equal, Me.AdvArticulo.Value, FilterType.String)
                fil.Add("IdArticulo", FilterOperator.Equal, Me.AdvArticulo.Value, FilterType.String)
            End If
            ' The order filter uses the ID stored from the search selection, not the typed text.
            If Length(Me.AdvPedido.Value) > 0 AndAlso Not Me.IntIDPedido = 0 Then _
                hs.Add("IDPedido", FilterOperator.Equal, Me.IntIDPedido, FilterType.Numeric)
            ' Rows are kept only when QDisponible is strictly below the entered amount.
            If Length(Me.NtbDisponible.Value) > 0 Then _
                hs.Add("QDisponible", FilterOperator.Less, Me.NtbDisponible.Value, FilterType.Numeric)
            If Length(Me.CmbPrioridad.Value) > 0 Then _
                hs.Add("Prioridad", FilterOperator.Equal, Me.CmbPrioridad.Value, FilterType.Numeric)
            ' Setting both dates adds two FechaEntrega conditions, forming an inclusive range.
            If Length(Me.ClbFechaDesde.Value) > 0 Then _
                hs.Add("FechaEntrega", FilterOperator.GreaterOrEqual, Me.ClbFechaDesde.Value, FilterType.DateTime)
            If Length(Me.ClbFechaHasta.Value) > 0 Then _
                hs.Add("FechaEntrega", FilterOperator.LessOrEqual, Me.ClbFechaHasta.Value, FilterType.DateTime)
        End If


        Me.UnCheckAllRecords()
        dt.Rows.Clear()
        oEstrucAEliminar = New OrdenCreacionDePedidos.DatosPlanificar
        oEstrucAEliminar.IDUsuario = IDUsuarioMaq
        oEstrucAEliminar.FilDatos = fil
        oEstrucAEliminar.FilGrid = hs
        dt = ExpertisApp.ExecuteTask(Of OrdenCreacionDePedidos.DatosPlanificar, DataTable) _
            (AddressOf OrdenCreacionDePedidos.Planificar, oEstrucAEliminar)
        ' Edit events are bound to the new table before the grid gets it; the check column is
        ' added only when Planificar returned a table.
        Me.BindEditEvents(dt)
        If Not dt Is Nothing Then
            Me.Grid.AddCheckColumnToDataSource(dt, Nothing)
        End If
        Me.Grid.DataSource = dt
        Me.Grid.ReQuery()
    End Sub

    ''' <summary>
    ''' Resets every filter control; the date boxes also have their text cleared, and the stored
    ''' order ID returns to 0 so AplicarFiltros drops the order filter.
    ''' </summary>
    Private Sub LimpiarFiltros()
        Me.AdvCliente.Value = Nothing
        Me.AdvArticulo.Value = Nothing
        Me.AdvPedido.Value = Nothing
        Me.ClbFechaDesde.Value = Nothing
        Me.ClbFechaDesde.TextBox.Clear()
        Me.ClbFechaHasta.Value = Nothing
        Me.ClbFechaHasta.TextBox.Clear()
        Me.NtbDisponible.Value = 0
        Me.CmbPrioridad.Value = Nothing
        Me.IntIDPedido = 0
    End Sub
#End Region

#Region "Cambio de datos en el Grid"

    ''' <summary>
    ''' For a row being checked, derives QFabricar from the shortfall, then the lead time and start
    ''' and end dates; for a row being unchecked, zeroes the quantity and clears both dates. Example
    ''' with the minimum-lot setting on: QDisponible -40 gives 40, a 5% reject rate raises it to 42,
    ''' and a LoteMinimo of 50 lifts it to 50; a result of 0 or less becomes 0.
    ''' </summary>
    Private Sub CalculaCantidades(ByRef e As UI.CheckingEventArgs)
        Dim ArtFicha As New Articulo
        Dim dt As New DataTable
        Dim FechaInicio As DateTime
        Dim doubPorcRechazo As Double
        Dim doubQFabricar As Double
        Dim oEstrucPlazoFabr As Articulo.DatosArtCalculo
        Dim sumar As CalendarioEmpresa.DatosOperFechaCalen
        Dim restar As CalendarioEmpresa.DatosOperFechaCalen

        With Me.Grid

            ' The checking event carries the row's state before the change (GridBase.CheckRecord):
            ' Unchecked is a row being checked.
            If CType(e, CheckedEventArgs).CheckState = CheckStates.Unchecked Then
                ' QDisponible is negative for a shortfall, so negating it gives the quantity still
                ' needed.
                doubQFabricar = CDbl(-CType(e, CheckedEventArgs).Row.Cells("QDisponible").Value)
                ' With the setting off, the negated value is used as is, with no reject margin and
                ' no lower bound.
                If Me.MBlnLoteMinimo Then
                    doubPorcRechazo = CDbl(CType(e, CheckedEventArgs).Row.Cells("PorcentajeRechazo").Value)
                    If Not doubPorcRechazo = 0 Then
                        doubQFabricar = doubQFabricar + (doubQFabricar * (doubPorcRechazo / 100))
                    End If
                    If doubQFabricar < CType(e, CheckedEventArgs).Row.Cells("LoteMinimo").Value AndAlso doubQFabricar > 0 Then
                        doubQFabricar = CDbl(CType(e, CheckedEventArgs).Row.Cells("LoteMinimo").Value)
                    ElseIf doubQFabricar <= 0 Then
                        doubQFabricar = 0
                    End If
                End If
                ' The article record supplies lead time, MRP lot flag and daily capacity; with no
                ' record, Plazo and the dates keep their values and only QFabricar is set.
                dt = ArtFicha.SelOnPrimaryKey(CType(e, CheckedEventArgs).Row.Cells("IDArticulo").Value)
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    oEstrucPlazoFabr = New Articulo.DatosArtCalculo
                    oEstrucPlazoFabr.plazo = CDbl(dt.Rows(0)("PlazoFabricacion"))
                    oEstrucPlazoFabr.LoteMRP = CBool(dt.Rows(0)("AplicarLoteMRP"))
                    oEstrucPlazoFabr.Lote = CDbl(CType(e, CheckedEventArgs).Row.Cells("LoteMinimo").Value)
                    oEstrucPlazoFabr.Capacidad = CDbl(dt.Rows(0)("CapacidadDiaria"))
                    oEstrucPlazoFabr.QFabricar = doubQFabricar
                    CType(e, CheckedEventArgs).Row.Cells("Plazo").Value = ExpertisApp.ExecuteTask(Of Articulo.DatosArtCalculo, Double) _
                    (AddressOf Articulo.CalcularPlazoFabrica, oEstrucPlazoFabr)

                    sumar = New CalendarioEmpresa.DatosOperFechaCalen
                    sumar.Fecha = CDate(CType(e, CheckedEventArgs).Row.Cells("FechaEntrega").Value)
                    ' The span is PEC plus the computed Plazo, e.g. PEC 2 and Plazo 5 give 7,
                    ' applied to the delivery date through RestarFechaCalendario.
                    sumar.Plazo = CInt(Me.MLngPec + CType(e, CheckedEventArgs).Row.Cells("Plazo").Value)
                    FechaInicio = ExpertisApp.ExecuteTask(Of CalendarioEmpresa.DatosOperFechaCalen, DateTime) _
                    (AddressOf CalendarioEmpresa.RestarFechaCalendario, sumar)

                    Dim FechaFin As DateTime
                    ' A start date that is not after today is moved to today; here FechaFin holds
                    ' the start date written to FechaInicio, not the row's end date.
                    If FechaInicio > DateTime.Today.Date Then
                        FechaFin = FechaInicio
                    Else
                        FechaFin = DateTime.Today.Date
                    End If

                    CType(e, CheckedEventArgs).Row.Cells("FechaInicio").Value = FechaFin

                    restar = New CalendarioEmpresa.DatosOperFechaCalen
                    restar.Fecha = FechaFin
                    ' The row's end date comes from SumarFechaCalendario applied to that start
                    ' with the same PEC plus Plazo span.
                    restar.Plazo = CInt(Me.MLngPec + CType(e, CheckedEventArgs).Row.Cells("Plazo").Value)
                    CType(e, CheckedEventArgs).Row.Cells("FechaFin").Value = ExpertisApp.ExecuteTask(Of CalendarioEmpresa.DatosOperFechaCalen, DateTime) _
                    (AddressOf CalendarioEmpresa.SumarFechaCalendario, restar)
                End If
                CType(e, CheckedEventArgs).Row.Cells("QFabricar").Value = doubQFabricar
            Else
                CType(e, CheckedEventArgs).Row.Cells("QFabricar").Value = 0
                CType(e, CheckedEventArgs).Row.Cells("FechaInicio").Value = DBNull.Value
                CType(e, CheckedEventArgs).Row.Cells("FechaFin").Value = DBNull.Value
            End If
        End With
        ' Set after either branch, so unchecking also marks the records as modified.
        Me.RecordsState = UI.RecordsState.Modified
    End Sub
#End Region


#End Region
#End Region

#Region "Gestion de acciones del Grid"

    ''' <summary>
    ''' Registers the row context actions; each one reads the grid's current row.
    ''' </summary>
    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Articulo", AddressOf AccionAbrirArticulo)
        Me.Grid.Actions.Add("Abrir Pedido", AddressOf AccionAbrirPedido)
    End Sub

    Private Sub AccionAbrirArticulo()
        ' An open article form is closed first so it reopens filtered to the current row's
        ' article.
        If ExpertisApp.IsFormOpen("MARTICULO") Then
            ExpertisApp.CloseForm("MARTICULO")
        End If
        ExpertisApp.OpenForm("MARTICULO", New FilterItem("IDArticulo", FilterOperator.Equal, CType(Me.Grid, Janus.Windows.GridEX.GridEX).GetValue("IDArticulo")), Nothing, Nothing)
    End Sub

    Private Sub AccionAbrirPedido()
        ' Opens the order form only when the current row has an order number.
        If Length(CType(Me.Grid, Janus.Windows.GridEX.GridEX).GetValue("NPedido")) > 0 Then _
        ExpertisApp.OpenForm("MPED", New FilterItem("NPedido", FilterOperator.Equal, CType(Me.Grid, Janus.Windows.GridEX.GridEX).GetValue("NPedido")), Nothing, Nothing)
    End Sub
#End Region

#Region "Eventos"

    Private Sub MntoGeneraOfDePedido_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load
        LoadDatos()
        LoadGridActions()
    End Sub

    Private Sub MntoGeneraOfDePedido_FilterCleared(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles Me.FilterCleared
        Me.LimpiarFiltros()
    End Sub

    Private Sub MntoGeneraOfDePedido_CheckingRecord(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.CheckingEventArgs) Handles Me.CheckingRecord
        ' Every check or uncheck of a row recomputes that row through CalculaCantidades.
        Me.CalculaCantidades(e)
    End Sub

    Private Sub MntoGeneraOfDePedido_QueryExecuting(ByVal sender As System.Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' Each query rebuilds the filters and reloads the grid through AplicarFiltros.
        AplicarFiltros()
    End Sub

    Private Sub AdvPedido_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvPedido.SelectionChanged
        ' Only the first selected row is read; a null ID leaves the previous IntIDPedido in place.
        If e.Selected.Rows(0).IsNull("IDPedido") = False Then
            Me.IntIDPedido = CInt(e.Selected.Rows(0)("IDPedido"))
        End If
    End Sub

    ''' <summary>
    ''' Keeps dependent cells in step with user edits: a new QFabricar recomputes Plazo, FechaInicio
    ''' and FechaFin as CalculaCantidades does, but without reject or minimum-lot adjustment; a new
    ''' FechaInicio recomputes only FechaFin; a Prioridad edit sets the flag read by
    ''' AccionCrearOrdenes.
    ''' </summary>
    Private Sub Grid_CellUpdated(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.CellUpdated
        Dim oArt As Articulo
        Dim dt As DataTable
        Dim IntPec As Integer

        With Me.Grid
            Select Case e.Column.Key
                Case "QFabricar"
                    Dim oParam As New Parametro
                    ' PEC is read from the parameter on each edit rather than taken from MLngPec.
                    IntPec = CInt(oParam.PecPredeterminado())
                    oArt = New Articulo
                    dt = oArt.SelOnPrimaryKey(.GetValue("IDArticulo"))

                    Dim Fecha As Date
                    Dim FechaFin As Date
                    If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

                        Dim ArtEstructura As New Articulo.DatosArtCalculo

                        ArtEstructura.plazo = CDbl(dt.Rows(0)("PlazoFabricacion"))
                        ArtEstructura.LoteMRP = CBool(dt.Rows(0)("AplicarLoteMRP"))
                        ArtEstructura.Lote = CDbl(.GetValue("LoteMinimo"))
                        ArtEstructura.Capacidad = CDbl(dt.Rows(0)("CapacidadDiaria"))
                        ArtEstructura.QFabricar = CDbl(.GetValue("QFabricar"))

                        .SetValue("Plazo", _
                        ExpertisApp.ExecuteTask(Of Articulo.DatosArtCalculo, Double) _
                        (AddressOf Articulo.CalcularPlazoFabrica, ArtEstructura))

                        Dim oArtOper As New CalendarioEmpresa.DatosOperFechaCalen
                        oArtOper.Fecha = CDate(.GetValue("FechaEntrega"))
                        oArtOper.Plazo = CInt(IntPec + .GetValue("Plazo"))

                        Fecha = ExpertisApp.ExecuteTask(Of CalendarioEmpresa.DatosOperFechaCalen, Date) _
                        (AddressOf CalendarioEmpresa.RestarFechaCalendario, oArtOper)

                        ' As on check, a start date not after today is replaced by today.
                        If Fecha > Date.Today Then
                            FechaFin = Fecha
                        Else
                            FechaFin = Date.Today
                        End If
                        .SetValue("FechaInicio", FechaFin)

                        Dim OperarFecha As New CalendarioEmpresa.DatosOperFechaCalen
                        OperarFecha.Fecha = FechaFin
                        OperarFecha.Plazo = CInt(IntPec + .GetValue("Plazo"))
                        .SetValue("FechaFin", _
                        ExpertisApp.ExecuteTask(Of CalendarioEmpresa.DatosOperFechaCalen, Date) _
                        (AddressOf CalendarioEmpresa.SumarFechaCalendario, OperarFecha))
                    End If

                Case "FechaInicio"
                    ' Appending String.Empty turns a null cell into an empty string, so a cleared
                    ' start date leaves FechaFin unchanged.
                    If Length(CStr(.GetValue("FechaInicio") & String.Empty)) > 0 Then
                        Dim oParam As New Parametro
                        Dim IntPecFecha As Integer = CInt(oParam.PecPredeterminado())

                        Dim OperarFecha As New CalendarioEmpresa.DatosOperFechaCalen
                        OperarFecha.Fecha = CDate(.GetValue("FechaInicio"))
                        OperarFecha.Plazo = CInt(IntPecFecha + .GetValue("Plazo"))
                        .SetValue("FechaFin", _
                        ExpertisApp.ExecuteTask(Of CalendarioEmpresa.DatosOperFechaCalen, Date) _
                        (AddressOf CalendarioEmpresa.SumarFechaCalendario, OperarFecha))
                    End If
                Case "Prioridad"
                    Me.BlnCambioPrioridad = True
            End Select
        End With
    End Sub
#End Region

End Class
