Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class CIArticuloSinMovimientos

    Dim trigger As Boolean

    Private Sub CINombreArticuloSinMovimientos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.LoadGridActions()
    End Sub

#Region " Centro Informacion de Artículos sin movimientos "

    Private Sub LoadGridActions()
        'Colocamos una acciona al CI que nos llevará al mantenimiento del artículo
        Grid.Actions.Add("Ir a Mantenimiento de Artículos", AddressOf CargarMantenimientoArticulos, ExpertisApp.GetIcon("xArticulos.ico", Nothing))
    End Sub

    Private Sub CargarMantenimientoArticulos()
        ' obtenemos el nombre del formulario a mostrar
        ' y recuperamos únicamente el registro seleccionado en el grid del CI
        Dim frmName As String = "MARTICULO"
        ' Opens the item maintenance screen limited to the grid's current row.
        ExpertisApp.OpenForm(frmName, New StringFilterItem("IDArticulo", Grid.GetValue("IDArticulo")), Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Runs before each grid query; a start date is required, so without one the message is shown
    ''' and the query is cancelled.
    ''' </summary>
    Private Sub CINombreArticuloSinMovimientos_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        ' Filtramos el resultado del anexo en función de los valores que hayamos 
        ' introducido en la fecha de movimiento.

        If Length(clbFechaMovimientoDesde.Value) > 0 Then

            ' The filter uses the calendar's Value, so dates are compared chronologically.
            e.Filter.Add("FechaUltimoMovimiento", FilterOperator.GreaterThanOrEqual, clbFechaMovimientoDesde.Value)

            ' Item and status filters are added only when a start date is present.
            e.Filter.Add("IDArticulo", FilterOperator.Equal, advArticulo.Value)
            e.Filter.Add("IDEstado", FilterOperator.Equal, advEstado.Value)
        Else
            ExpertisApp.GenerateMessage("La fecha movimiento desde es obligatoria.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            e.Cancel = True
        End If

    End Sub

#End Region


End Class
