''' <summary>
''' A maintenance form whose grid edits operation-type rows. Loaded outside the designer, it adds a
''' grid action that opens the operation type of the current row. It then fills the grid's
''' TipoMovimiento column from an enum and binds seven dropdowns to code lists from one query. Four
''' of those dropdowns share the same movement-type list.
''' </summary>
Public Class BdgMntoSilicieTipoOperacion
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto
    Protected Overridable Sub BdgMntoSilicieTipoOperacion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            LoadGridActions()
            LoadEnums()
        End If
    End Sub

    Protected cnABRIR_TIPO_OPERACION As String = "Abrir Tipos de Operación"

    Protected Overridable Sub LoadGridActions()
        Grid.Actions.Add(cnABRIR_TIPO_OPERACION, New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionAbrirTipoOperacion), Expertis.Engine.UI.ExpertisApp.GetIcon("xTipoArticulos.ico", Nothing))
    End Sub

    Protected Overridable Sub LoadEnums()

        Dim bOk As Boolean

        ' The value list is filled only when the grid has a TipoMovimiento column, and otherwise
        ' the step is skipped.
        bOk = Grid.Columns.Contains("TipoMovimiento")
        If bOk Then Expertis.Engine.UI.EnumData.PopulateValueList("TipoMovimiento", Grid.Columns("TipoMovimiento"))

        'Rellenadas las combos
        Dim dtListaCodigos As DataTable = New Cyrinex.Expertis.Business.BodegaSilicie.BdgSilicieListaCodigosLinea().Filter(New Cyrinex.Expertis.Engine.Filter, Nothing, Nothing)
        ' bOk is reused here: the row count converts to Boolean, with any nonzero count giving
        ' True, so an empty code list leaves every dropdown unbound.
        bOk = dtListaCodigos.Rows.Count
        If bOk Then
            Dim dtLista As DataTable

            'Combo TipoOperacion
            dtLista = GeneralSilicie.LoadLista(dtListaCodigos, Cyrinex.Expertis.Business.BodegaSilicie.SilicieListaCodigos.TipoOperacion)
            CType(Grid.DropDowns("DropDownTipoOperacionSilicie"), Janus.Windows.GridEX.GridEX).SetDataBinding(dtLista, String.Empty)

            'Combo DifectoMenos
            dtLista = GeneralSilicie.LoadLista(dtListaCodigos, Cyrinex.Expertis.Business.BodegaSilicie.SilicieListaCodigos.DifectoMenos)
            CType(Grid.DropDowns("DropDownDifMenosSilicie"), Janus.Windows.GridEX.GridEX).SetDataBinding(dtLista, String.Empty)

            'Combo TipoJustificante
            dtLista = GeneralSilicie.LoadLista(dtListaCodigos, Cyrinex.Expertis.Business.BodegaSilicie.SilicieListaCodigos.TipoJustificante)
            CType(Grid.DropDowns("DropDownTipoJustificanteSilicie"), Janus.Windows.GridEX.GridEX).SetDataBinding(dtLista, String.Empty)

            'Combo TipoMovimientoOrigen
            dtLista = GeneralSilicie.LoadLista(dtListaCodigos, Cyrinex.Expertis.Business.BodegaSilicie.SilicieListaCodigos.TipoMovimiento)
            ' This movement-type table is also bound, unchanged, to the destino, merma and crez
            ' dropdowns below, so all four show the same choices from one DataTable instance.
            CType(Grid.DropDowns("DropDownTipoMovimientoOrigen"), Janus.Windows.GridEX.GridEX).SetDataBinding(dtLista, String.Empty)

            'Combo TipoMovimientoDestino
            CType(Grid.DropDowns("DropDownTipoMovimientoDestino"), Janus.Windows.GridEX.GridEX).SetDataBinding(dtLista, String.Empty)

            'Combo TipoMovimientoMerma
            CType(Grid.DropDowns("DropDownTipoMovimientoMerma"), Janus.Windows.GridEX.GridEX).SetDataBinding(dtLista, String.Empty)

            'Combo TipoMovimientoCrez
            CType(Grid.DropDowns("DropDownTipoMovimientoCrez"), Janus.Windows.GridEX.GridEX).SetDataBinding(dtLista, String.Empty)


        End If

    End Sub


    Protected Overridable Sub AccionAbrirTipoOperacion()
        ' Concatenating String.Empty turns a missing IDTipoOperacion into an empty string, so the
        ' opener always receives text.
        GeneralSilicie.AbrirTipoOperacion(Me.Grid.GetValue("IDTipoOperacion") & String.Empty)
    End Sub

    Protected Overridable Sub BdgMntoSilicieUdMedida_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' The advanced-search IDTipoOperacion value is matched for equality as a string on every
        ' query.
        e.Filter.Add("IDTipoOperacion", Cyrinex.Expertis.Engine.FilterOperator.Equal, Me.AdvIDTipoOperacion.Value, Cyrinex.Expertis.Engine.FilterType.String)
    End Sub

End Class
