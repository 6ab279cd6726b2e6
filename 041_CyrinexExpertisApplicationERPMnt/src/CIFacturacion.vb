' Lists work orders with their invoicing status and drives the search from a set of filter
' controls; Option Compare Text makes string comparisons in this file case-insensitive. Outside
' the designer, Load fills the counter, year and enum combos, then registers the grid actions, and
' last applies any incoming parameters, which can run the query at once. QueryExecuting turns each
' control into filter conditions, and QueryExecuted sums the ImporteA column into the total.
' Clearing empties the free-text fields, and the cleared event then restores the billable and
' invoiced defaults. Grid actions open the selected row's sales invoice or work order.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.UI.ExpertisApp
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class CIFacturacion

    Inherits CIMnto

#Region " Metodos "

#Region " Carga de Datos "

    Private Sub LoadERPData()
        ' The default counter comes from the current user's management centre, resolved in
        ' LoadContadorPorDefecto.
        Me.AdvContador.Text = Me.LoadContadorPorDefecto

        Application.ERP.CommonClasses.CommonMembers.RellenarComboAños(Me.cbxAño)
        Me.cbxAño.Value = Today.Year
    End Sub

    Public Function LoadContadorPorDefecto() As String
        Dim IDCentro As New CentroEntidad
        Dim usuarioCentro As New UsuarioCentroGestion.UsuarioCentroGestionInfo

        ' A fresh, empty info object is passed in, and the task's result replaces it, so only the
        ' returned IDCentroGestion is used.
        usuarioCentro = ExecuteTask(Of UsuarioCentroGestion.UsuarioCentroGestionInfo, UsuarioCentroGestion.UsuarioCentroGestionInfo)(AddressOf UsuarioCentroGestion.ObtenerUsuarioCentroGestion, usuarioCentro)


        IDCentro.CentroGestion = usuarioCentro.IDCentroGestion


        ' Asks the centre for its predetermined counter of the Contratos entity, and returns that
        ' counter as text.
        IDCentro.ContadorEntidad = CentroGestion.ContadorEntidad.Contratos
        Return ExecuteTask(Of CentroEntidad, String)(AddressOf CentroGestion.GetContadorPredeterminado, IDCentro)
    End Function

    Private Sub LoadEnums()
        Me.cbxTipoOT.DataSource = New EnumData("enumOTTipoLineasPrev")
        Me.cbxEstadoOT.DataSource = New EnumData("enumavlEstadoFactura")
        Me.cbxFacturado.DataSource = New EnumData("enumBoolean")
        Me.cbxFacturable.DataSource = New EnumData("enumBoolean")

        ' The grid's EstadoFactura column gets a value list from enumotEstadoFactura, so stored
        ' codes display as names.
        EnumData.PopulateValueList("enumotEstadoFactura", Me.Grid.Columns("EstadoFactura"))

        ' These defaults (billable Yes, invoiced No) are the same ones FilterCleared restores, so
        ' a cleared search starts from the state a fresh load gives.
        Me.cbxFacturable.Value = enumBoolean.Yes
        Me.cbxFacturado.Value = enumBoolean.No
    End Sub

    Private Sub LoadToolBarActions()
    End Sub

    Private Sub LoadGridActions()
        ' The action captions are also the command keys that Grid_MouseUp looks up, so renaming
        ' one means changing both places.
        Me.Grid.Actions.Add("Abrir Factura Venta", AddressOf Me.VerFacturasVenta, ExpertisApp.GetIcon("xFacturaVenta.ico"))
        Me.Grid.Actions.Add("Abrir O.T.", AddressOf Me.AbrirOT, ExpertisApp.GetIcon("xOrdenesFabricacion.ico"))
    End Sub

    Private Sub LoadParams()
        If Not IsNothing(Me.Params) Then
            Dim hshParam As Hashtable = CType(Me.Params, Hashtable)

            ' The caller passes a Hashtable keyed IDOT and NROT. Value takes the id used by the
            ' filter and Text the number shown. Setting both bounds to the same OT narrows the
            ' range to that single order.
            Me.AdvOTDesde.Value = hshParam("IDOT")
            Me.AdvOTDesde.Text = hshParam("NROT")
            Me.AdvOTHasta.Value = hshParam("IDOT")
            Me.AdvOTHasta.Text = hshParam("NROT")

            ' Runs after LoadEnums, so the automatic query also applies the billable Yes and
            ' invoiced No defaults.
            Me.Execute()
        End If
    End Sub

#End Region

#Region " Acciones                 "

#Region " Facturas                 "

    Private Sub VerFacturasVenta()

        ' Nothing opens when the current row has no invoice id.
        If Length(Me.Grid.Value("IDFactura")) > 0 Then
            OpenForm("MFACTV", New FilterItem("IDFactura", FilterOperator.Equal, Me.Grid.GetValue("IDFactura")), Nothing, Nothing)
        End If

    End Sub

#End Region

    Private Sub AbrirOT()
        If Length(Me.Grid.Value("IDOT")) > 0 Then
            OpenForm("MNTOOT", New FilterItem("IDOT", FilterOperator.Equal, Me.Grid.GetValue("IDOT")), Nothing, Nothing)
        End If
    End Sub
#End Region

#End Region

#Region " Eventos "

    Private Sub CIFacturacion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            Me.LoadERPData()
            Me.LoadEnums()

            Me.LoadToolBarActions()
            Me.LoadGridActions()

            Me.LoadParams()

        End If
    End Sub
#Region " Grid                     "

    Private Sub CIFacturacion_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        ' Each bound is its own condition, so a range is the AND of the lower and upper limits,
        ' with the OT range compared numerically and the client range as strings.
        e.Filter.Add("IDCliente", FilterOperator.GreaterThanOrEqual, Me.AdvClienteDesde.Value, FilterType.String)
        e.Filter.Add("IDCliente", FilterOperator.LessThanOrEqual, Me.AdvClienteHasta.Value, FilterType.String)

        e.Filter.Add("IDOT", FilterOperator.GreaterThanOrEqual, Me.AdvOTDesde.Value, FilterType.Numeric)
        e.Filter.Add("IDOT", FilterOperator.LessThanOrEqual, Me.AdvOTHasta.Value, FilterType.Numeric)

        e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.AdvIDArticulo.Value, FilterType.String)

        e.Filter.Add("EstadoFactura", FilterOperator.Equal, Me.cbxEstadoOT.Value, FilterType.Numeric)

        e.Filter.Add("Tipo", FilterOperator.Equal, Me.cbxTipoOT.Value, FilterType.Numeric)

        e.Filter.Add("FechaCierre", FilterOperator.GreaterThanOrEqual, Me.cbxFechaDesde.Value, FilterType.DateTime)
        e.Filter.Add("FechaCierre", FilterOperator.LessThanOrEqual, Me.cbxFechaHasta.Value, FilterType.DateTime)

        ' Gestiona los facturables
        If cbxFacturable.Value <> enumBoolean.Both Then
            ' Both adds no condition, so billable and non-billable rows both show. Yes or No is
            ' compared as a boolean.
            e.Filter.Add("Facturable", FilterOperator.Equal, cbxFacturable.Value, FilterType.Boolean)
        End If

        'gestiona los facturados
        If cbxFacturado.Value <> enumBoolean.Both Then
            e.Filter.Add("Facturado", FilterOperator.Equal, cbxFacturado.Value, FilterType.Boolean)
        End If
    End Sub
    Private Sub CIFacturacion_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterClearing
        ' Text is cleared along with Value because LoadParams sets both on the OT boxes.
        Me.AdvOTDesde.Value = String.Empty
        Me.AdvOTHasta.Value = String.Empty
        Me.AdvOTDesde.Text = String.Empty
        Me.AdvOTHasta.Text = String.Empty
        Me.AdvClienteDesde.Value = String.Empty
        Me.AdvClienteHasta.Value = String.Empty
        Me.AdvIDArticulo.Value = String.Empty
        Me.cbxFechaDesde.Value = String.Empty
        Me.cbxFechaHasta.Value = String.Empty
    End Sub

    Private Sub CIFacturacion_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        ' Runs after FilterClearing and puts back the Load defaults rather than leaving the
        ' previous choices.
        Me.cbxFacturable.Value = enumBoolean.Yes
        Me.cbxFacturado.Value = enumBoolean.No
    End Sub

    Private Sub CIFacturacion_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles Me.QueryExecuted
        ' Recomputed after every query, so the total always reflects the rows currently shown.
        Me.txtTotal.Value = Me.Grid.GetTotal(Me.Grid.Columns("ImporteA"), Janus.Windows.GridEX.AggregateFunction.Sum)
    End Sub

#End Region

    Private Sub AdvContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvContador.SetPredefinedFilter
        ' Restricts the counter lookup to counters whose Entidad is FacturaVentaCabecera.
        e.Filter.Add("Entidad", "FacturaVentaCabecera")
    End Sub

#Region " Desplegables  "
    Private Sub Grid_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseUp
        ' Only a right-click on a grid that has rows changes the context menu.
        If e.Button = MouseButtons.Right Then
            If Not IsNothing(Grid) Then
                If Grid.RowCount > 0 Then

                    With Me.Grid

                        ' Shows the invoice action only when the current row has an IDFactura. The
                        ' work-order action is left as it is.
                        If Length(.Value("IDFactura")) > 0 Then
                            .UiCommandManager1.Commands("Abrir Factura Venta").Visible = Janus.Windows.UI.InheritableBoolean.True
                        Else
                            .UiCommandManager1.Commands("Abrir Factura Venta").Visible = Janus.Windows.UI.InheritableBoolean.False
                        End If
                    End With
                End If
            End If

        End If
    End Sub
#End Region

#End Region

End Class
