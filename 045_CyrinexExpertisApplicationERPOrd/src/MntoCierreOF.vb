' A maintenance form that lists manufacturing orders and lets the user close the checked ones on a
' chosen date. On load it fills the state lists, registers a form action that closes orders and a
' grid action that opens one, and sets the closing date to today. The query filters by item,
' end-date range, order-number range, minimum completion percentage and one excluded state.
' Closing passes the checked rows and the date to the business task. It reads back a table of
' results and reloads the grid whenever that table is non-empty.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DataTypes
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Produccion

Public Class MntoCierreOF
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Public Sub New()
        MyBase.New()


        InitializeComponent()

    End Sub

    Private Sub LoadEnums()
        Me.CmbEstadoDif.DataSource = New EnumData("enumofEstado")
        ' Orders whose state equals this value are left out of the query, so the form starts with
        ' 4 here and FilterCleared sets it back to 4.
        Me.CmbEstadoDif.Value = 4
        EnumData.PopulateValueList("enumofEstado", Me.Grid.Columns("Estado"))
    End Sub

    Private Sub LoadActions()
        FormActions.Add("Cierre de OF", New ActionProcedure(AddressOf AccionCerrarOF))
    End Sub
    Private Sub AccionCerrarOF()
        ' With an empty grid the action returns silently, before even the date check.
        If (Me.Grid.RecordCount > 0) Then
            If Not IsDate(Me.ClbFechaCierre.Value) Then
                ExpertisApp.GenerateMessage("La fecha de cierre es obligatoria.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.ClbFechaCierre.Focus()
                Exit Sub
            End If
            ' Only checked rows are sent; a null or empty selection stops here with a message.
            Dim oRswOrdenes As DataTable = CheckedRecords
            If (oRswOrdenes Is Nothing OrElse oRswOrdenes.Rows.Count = 0) Then
                ExpertisApp.GenerateMessage("No se han seleccionado líneas para la actualización.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Dim oOrden As New Cyrinex.Expertis.Business.Produccion.OrdenFabricacion
                Dim oDatos As New Cyrinex.Expertis.Business.Produccion.OrdenFabricacion.DatosCerrarOFDt
                oDatos.Ordenes = oRswOrdenes
                oDatos.FechaCierre = ClbFechaCierre.Value
                ' The task returns a Hashtable, and any False value in it counts as a failed
                ' close.
                Dim oRdoLog As Hashtable = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Produccion.OrdenFabricacion.DatosCerrarOFDt, Hashtable)(AddressOf Cyrinex.Expertis.Business.Produccion.OrdenFabricacion.CerrarOFDt, oDatos)

                ' A null or empty result shows no message and leaves the grid as it was.
                If Not oRdoLog Is Nothing AndAlso oRdoLog.Count > 0 Then
                    If Not oRdoLog.ContainsValue(False) Then
                        ExpertisApp.GenerateMessage("Se han cerrado las órdenes seleccionadas.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' Checks are cleared only on full success. After a partial failure the
                        ' grid still reloads, but UnCheckAllRecords is not called.
                        Me.UnCheckAllRecords()
                        Me.RetrieveData(DataProviderActions.ReloadData, Nothing, Nothing)
                    Else
                        ExpertisApp.GenerateMessage("Durante el proceso no se ha podido cerrar alguna de las órdenes de fabricación seleccionadas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Me.RetrieveData(DataProviderActions.ReloadData, Nothing, Nothing)
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub MntoCierreOF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadEnums()
            LoadActions()
            LoadGridActions()
            Me.ClbFechaCierre.Value = Date.Today
        End If
    End Sub

    Private Sub MntoCierreOF_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Filter.Add("IdArticulo", FilterOperator.Equal, Me.AdvArticulo.Text, FilterType.String)

        e.Filter.Add("FechaFin", FilterOperator.GreaterThanOrEqual, Me.ClbFechaDesde.Value, FilterType.Date)
        e.Filter.Add("FechaFin", FilterOperator.LessThanOrEqual, Me.ClbFechaHasta.Value, FilterType.Date)

        e.Filter.Add("IDOrden", FilterOperator.GreaterThanOrEqual, Me.AdvOrdenDesde.Value, FilterType.Numeric)
        e.Filter.Add("IDOrden", FilterOperator.LessThanOrEqual, Me.AdvOrdenHasta.Value, FilterType.Numeric)
        e.Filter.Add("PorcenFinalizacion", FilterOperator.GreaterThanOrEqual, Me.ntbPorcentaje.Text, FilterType.Numeric)


        ' Uses NotEqual, so the selected state is excluded rather than matched.
        e.Filter.Add("Estado", FilterOperator.NotEqual, Me.CmbEstadoDif.Value, FilterType.Numeric)


    End Sub

    Private Sub MntoCierreOF_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        ' The date range is emptied here but is not set on load. The closing date returns to
        ' today, as on load.
        Me.ClbFechaDesde.Value = Nothing
        Me.ClbFechaHasta.Value = Nothing
        Me.CmbEstadoDif.Value = 4
        Me.ClbFechaCierre.Value = Date.Today
    End Sub

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Orden", New ActionProcedure(AddressOf AbrirOrden))
    End Sub

    Private Sub AbrirOrden()
        ' Does nothing when the current row has no order number.
        If Length(Me.Grid.Value("IDOrden")) > 0 Then
            ExpertisApp.OpenForm("MORDFABR", New FilterItem("IDOrden", FilterOperator.Equal, Me.Grid.Value("IDOrden")), Nothing, Nothing)
        End If
    End Sub
End Class
