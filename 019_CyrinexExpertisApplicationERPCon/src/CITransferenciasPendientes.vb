' Lists pending transfers with a filter panel. On load, the form adds a grid action that opens the
' selected row's transfer note, fills both stock-state combos and the grid's EstadoStock column
' from the enumavlEstadoStock enumeration, and presets the combos. Every query gets filters built
' from the panel, and clearing the filter presets the combos again.
Imports Cyrinex.Expertis.Engine

Public Class CITransferenciasPendientes
    Inherits Expertis.Engine.UI.CIMnto

    Protected Overridable Sub LoadGridActions()

        ' Defino una acción al grid, y especifico la imagen que 
        ' mostrará, el nombre que se le asigna y el procedimiento
        ' que será invocado cuando el usuario ejecute la acción

        Grid.Actions.Add("Mostrar Transferencia", New Expertis.Engine.UI.ActionProcedure(AddressOf GridActionMostrarTransferencia), Expertis.Engine.UI.ExpertisApp.GetIcon("document_out.ico", Nothing))

    End Sub

    Private Sub GridActionMostrarTransferencia()
        ' Procedimiento que será llamado cuando
        ' el usuario haga clic sobre la acción añadida

        If Expertis.Engine.Global.Length(Grid.GetValue("IDAlbaranTransferencia")) > 0 Then
            ' Opens the ALBTRANS form filtered on this row's transfer id.
            Expertis.Engine.UI.ExpertisApp.OpenForm("ALBTRANS", New Expertis.Engine.NumberFilterItem("IDAlbaranTransferencia", Grid.GetValue("IDAlbaranTransferencia")), Nothing, Nothing)
        End If

    End Sub

    Protected Overridable Sub LoadEnums()

        cbxEstadoStock1.DataSource = New Expertis.Engine.UI.EnumData("enumavlEstadoStock")
        cbxEstadoStock2.DataSource = New Expertis.Engine.UI.EnumData("enumavlEstadoStock")

        ' Makes the numeric EstadoStock column display enumeration text.
        Expertis.Engine.UI.EnumData.PopulateValueList("enumavlEstadoStock", Grid.Columns("EstadoStock"))

    End Sub

    Protected Overridable Sub InitFilterCriteria()

        ' Load calls this after LoadEnums, once the combos have their data source.
        cbxEstadoStock1.Value = Cyrinex.Expertis.Business.BusinessEnum.enumavlEstadoStock.esFirme
        cbxEstadoStock2.Value = Cyrinex.Expertis.Business.BusinessEnum.enumavlEstadoStock.esPrevision

    End Sub

    Protected Overridable Sub AplicarFiltros(ByVal e As Expertis.Engine.UI.QueryExecutingEventArgs)

        ' Each control's current text becomes an equality condition on the query.
        e.Filter.Add("NSolicitud", FilterOperator.Equal, advSolicitud.Text, FilterType.String)
        e.Filter.Add("IDAlmacenDestino", FilterOperator.Equal, advAlmacen.Text, FilterType.String)
        e.Filter.Add("IDCentroGestionDestino", FilterOperator.Equal, advCentroGestion.Text, FilterType.String)

        ' Both date bounds are inclusive, so FechaSolicitud dates equal to either bound match.
        e.Filter.Add("FechaSolicitud", FilterOperator.GreaterThanOrEqual, clbFechaDesde.Value, FilterType.DateTime)
        e.Filter.Add("FechaSolicitud", FilterOperator.LessThanOrEqual, clbFechaHasta.Value, FilterType.DateTime)

        ' The two combos name stock states to exclude, esFirme and esPrevision by default.
        e.Filter.Add("EstadoStock", FilterOperator.NotEqual, cbxEstadoStock1.Value, FilterType.Numeric)
        e.Filter.Add("EstadoStock", FilterOperator.NotEqual, cbxEstadoStock2.Value, FilterType.Numeric)

    End Sub

    Protected Overridable Sub CIMntoTransferenciasPendientes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        LoadGridActions()

        LoadEnums()

        InitFilterCriteria()

    End Sub

    Protected Overridable Sub CIMntoTransferenciasPendientes_QueryExecuting(ByVal sender As Object, ByRef e As Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        AplicarFiltros(e)

    End Sub

    ''' <summary>
    ''' Clearing would otherwise leave the exclusion combos empty.
    ''' </summary>
    Private Sub CITransferenciasPendientes_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared

        InitFilterCriteria()

    End Sub

End Class
