' Lists finished manufacturing orders in a query form, lets the user open related forms from the
' selected row, and recalculates the real cost of every finished order currently shown. Loading
' the form registers the form and grid actions, and each query run adds the filter criteria from
' the header controls. Clearing the filters resets the date and quantity controls, and a grid
' click opens a form chosen by the clicked column. Option Compare Text makes string comparisons in
' this file case-insensitive, including the column-key match in the click handler.
Option Compare Text

Imports Janus.Windows.GridEX

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DataAccess
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum

''' <summary>
''' Inherits CIMnto, which raises the QueryExecuting and FilterClearing events handled below and
''' provides Grid, FormActions and Execute.
''' </summary>
Public Class CICosteRealOF
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

#Region "Declaraciones"
#Region "Acciones requeridas por la CIMnto"

#End Region

#Region "Acciones RIA"

#End Region
#End Region
    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#Region "Comandos"

    ''' <summary>
    ''' Registers the single form-level action; Load calls it only outside design mode.
    ''' </summary>
    Private Sub LoadFormActions()
        Me.FormActions.Add("Actualizar Coste Real", New ActionProcedure(AddressOf AccionActualizarCoste))
    End Sub

    ''' <summary>
    ''' Each grid action works on the currently selected grid row through Grid.GetValue.
    ''' </summary>
    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Coste Real", New ActionProcedure(AddressOf AccionAbrirFicha))
        Me.Grid.Actions.Add("Abrir Orden", New ActionProcedure(AddressOf AccionAbrirOrden))
        Me.Grid.Actions.Add("Abrir Artículo", New ActionProcedure(AddressOf AccionAbrirArticulo))
        Me.Grid.Actions.Add("Abrir Control OF's por Operación", New ActionProcedure(AddressOf AccionAbrirControlOFOperacion))
        Me.Grid.Actions.Add("Abrir Movimientos Asociados a la OF", New ActionProcedure(AddressOf AccionAbrirMvtosOF))
    End Sub

#End Region

#Region "Carga de Ventanas"
    ''' <summary>
    ''' Estado is always restricted to Terminado, whatever the controls hold, so only finished
    ''' orders are queried.
    ''' </summary>
    Private Sub AplicarFiltros(ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs)
        'CABECERA
        ' Fecha de Creacion
        e.Filter.Add("FechaCreacion", FilterOperator.GreaterThanOrEqual, Me.ClbFechaDesde.Value, FilterType.DateTime)
        ' Both date bounds are inclusive, so orders created exactly on either date are included.
        e.Filter.Add("FechaCreacion", FilterOperator.LessThanOrEqual, Me.ClbFechaHasta.Value, FilterType.DateTime)
        'Nº Orden
        e.Filter.Add("NOrden", FilterOperator.GreaterThanOrEqual, Me.AdvOrdenDesde.Value, FilterType.String)
        ' The order-number range compares as strings, inclusive at both ends.
        e.Filter.Add("NOrden", FilterOperator.LessThanOrEqual, Me.AdvOrdenHasta.Value, FilterType.String)
        'Articulo
        e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.AdvArticulo.Value, FilterType.String)
        'Estado
        e.Filter.Add("Estado", FilterOperator.Equal, enumofEstado.Terminado, FilterType.Numeric)
        'Cantidad Fabricada
        e.Filter.Add("QFabricada", FilterOperator.GreaterThan, Me.ntbQFabricada.Value, FilterType.Numeric)
    End Sub

#End Region

#Region "Limpieza de filtros"
    ''' <summary>
    ''' Dates are cleared both in Value and in the text box so no leftover text remains. QFabricada
    ''' is reset to 0, not Nothing, so the next query still asks for QFabricada greater than 0. The
    ''' order-number and article controls are left unchanged.
    ''' </summary>
    Private Sub LimpiarFiltros()
        ClbFechaDesde.Value = Nothing
        ClbFechaDesde.TextBox.Clear()
        ClbFechaHasta.Value = Nothing
        ClbFechaHasta.TextBox.Clear()
        ntbQFabricada.Value = 0
    End Sub
#End Region

#Region "Control de ventanas desde la Grid de resultados"
    ''' <summary>
    ''' Only clicks on a cell or row header count. The clicked column's key picks the form, and
    ''' columns with other keys do nothing.
    ''' </summary>
    Private Sub CargarVentanas(ByRef GridObv As Cyrinex.Expertis.Engine.UI.Grid)
        Dim Columna As GridEXColumn
        Select Case GridObv.HitTest()
            Case GridArea.Cell, GridArea.RowHeader ' Si se ha pulsado sobre una celda o el RH
                ' Se obtiene la columna que ha sido pulsada
                Columna = GridObv.ColumnFromPoint()
                If Not IsNothing(Columna) Then
                    ' Segun la columna pulsada se carga un Ventana u otra
                    Select Case Columna.Key
                        Case "AbrirOrden"
                            AccionAbrirOrden()
                        Case "AbrirFicha"
                            AccionAbrirFicha()
                    End Select
                End If
        End Select
    End Sub

#End Region

#Region "Acciones Comandos"
    ''' <summary>
    ''' Recalcula el coste real total y de cada fase de producción de las Ordenes de Fabricación terminadas en pantalla.
    ''' Actualizando el precio estándar la línea de la Orden con labase del cálculo realizado.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AccionActualizarCoste()
        Dim oOF As New Cyrinex.Expertis.Business.Produccion.OrdenFabricacion
        Dim oDTOF As DataTable
        Dim oRowOF As DataRow
        ' With no bound data or zero rows, only the "nothing to recalculate" message is shown.
        If Not (Me.Grid.DataSource Is Nothing) AndAlso Me.Grid.RowCount > 0 Then
            If ExpertisApp.GenerateMessage("Se procederá al recálculo del Coste Real de las Ordenes Terminadas en pantalla. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, ExpertisApp.Title) = DialogResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                ' Assumes the grid is bound to a DataTable.
                oDTOF = CType(Me.Grid.DataSource, DataTable)
                ' Re-selects finished rows even though the query already filters on Estado. Each
                ' order is sent on its own to ActualizarCostesOF with its IDOrden through
                ' ExecuteTask.
                For Each oRowOF In oDTOF.Select("Estado = " & CInt(enumofEstado.Terminado))
                    ExpertisApp.ExecuteTask(Of Integer, DataTable)(AddressOf Cyrinex.Expertis.Business.Produccion.OrdenFabricacion.ActualizarCostesOF, CInt(oRowOF("IDOrden")))
                Next
                Me.Cursor = Cursors.Default
                'Refrescar la pantalla
                Me.Execute()
                ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information, ExpertisApp.Title)
            End If
        Else
            ExpertisApp.GenerateMessage("No hay registros para recalcular.", MessageBoxButtons.OK, MessageBoxIcon.Information, ExpertisApp.Title)
        End If

    End Sub

    Private Sub AccionAbrirOrden()
        ' Nothing opens when the selected row has no IDOrden, for example when no row is selected.
        If Length(Me.Grid.GetValue("IDOrden")) > 0 Then
            ' An already open instance is closed first so the form reopens filtered on the newly
            ' selected order.
            If ExpertisApp.IsFormOpen("MORDFABR") Then ExpertisApp.CloseForm("MORDFABR")
            ExpertisApp.OpenForm("MORDFABR", New NumberFilterItem("IDOrden", Me.Grid.GetValue("IDOrden")))
        End If
    End Sub

    Private Sub AccionAbrirFicha()
        If Length(Me.Grid.GetValue("IDOrden")) > 0 Then
            If ExpertisApp.IsFormOpen("MOFCREAL") Then ExpertisApp.CloseForm("MOFCREAL")
            ExpertisApp.OpenForm("MOFCREAL", New NumberFilterItem("IDOrden", Me.Grid.GetValue("IDOrden")))
        End If
    End Sub

    Private Sub AccionAbrirArticulo()
        ' The article form is filtered with a string filter, because IDArticulo is a string,
        ' unlike the numeric IDOrden.
        If Length(Me.Grid.GetValue("IDArticulo")) > 0 Then
            If ExpertisApp.IsFormOpen("MARTICULO") Then ExpertisApp.CloseForm("MARTICULO")
            ExpertisApp.OpenForm("MARTICULO", New StringFilterItem("IDArticulo", Me.Grid.GetValue("IDArticulo")))
        End If
    End Sub
    Private Sub AccionAbrirControlOFOperacion()
        If Length(Me.Grid.GetValue("IDOrden")) > 0 Then
            If ExpertisApp.IsFormOpen("MNTOCTLPOR") Then ExpertisApp.CloseForm("MNTOCTLPOR")
            ExpertisApp.OpenForm("MNTOCTLPOR", New NumberFilterItem("IDOrden", Me.Grid.GetValue("IDOrden")))
        End If
    End Sub

    ''' <summary>
    ''' The order number goes to the target form in a Hashtable parameter, not as a filter item.
    ''' </summary>
    Private Sub AccionAbrirMvtosOF()
        Dim ht As Hashtable
        If Length(Me.Grid.GetValue("NOrden")) > 0 Then
            ht = New Hashtable
            ht("NOrden") = Me.Grid.GetValue("NOrden")
            If ExpertisApp.IsFormOpen("CIOFCTRLE") Then ExpertisApp.CloseForm("CIOFCTRLE")

            ExpertisApp.OpenForm("CIOFCTRLE", Nothing, ht)
        End If
    End Sub

#End Region


#Region "Sucesos del formulario"
    ''' <summary>
    ''' The DesignMode check keeps actions from being registered while the form is open in the
    ''' designer.
    ''' </summary>
    Private Sub CICosteRealOF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Me.DesignMode Then
            LoadFormActions()
            LoadGridActions()
        End If

    End Sub

    Private Sub CICosteRealOF_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        'estado de la ordenes a terminado
        AplicarFiltros(e)
    End Sub

    Private Sub CICosteRealOF_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterClearing
        LimpiarFiltros()
    End Sub
    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click

        CargarVentanas(Me.Grid)

    End Sub

    ''' <summary>
    ''' Copies the lower order bound into an empty upper bound. For example, choosing "OF100" as
    ''' Desde with Hasta empty sets Hasta to "OF100", so the range selects that single order. A
    ''' Hasta that is already filled is left as is.
    ''' </summary>
    Private Sub AdvOrdenDesde_SelectionChanged(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvOrdenDesde.SelectionChanged
        If Length(Me.AdvOrdenDesde.Value) > 0 Then ' n orden
            If Length(Me.AdvOrdenHasta.Value) = 0 Then
                Me.AdvOrdenHasta.Value = AdvOrdenDesde.Value
            End If
        End If
    End Sub
#End Region
End Class
