''' <summary>
''' A maintenance form whose grid edits warehouse movement-type rows. Loaded outside the designer,
''' it first adds a grid action that opens movement types through GeneralSilicie. It then binds
''' three dropdowns, for TipoMovimiento, DifectoMenos and TipoJustificante, to code lists taken from
''' a single query.
''' </summary>
Public Class BdgMntoSilicieTipoMovimientoAlmacen
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto
    Protected Overridable Sub BdgMntoSilicieTipoMovimientoAlmacen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            LoadGridActions()
            LoadEnums()
        End If
    End Sub

    ''' <summary>
    ''' Used as the action's caption when LoadGridActions runs.
    ''' </summary>
    Protected cnABRIR_TIPO_MOVIMIENTO As String = "Abrir Tipos de Movimiento"

    Protected Overridable Sub LoadGridActions()
        Grid.Actions.Add(cnABRIR_TIPO_MOVIMIENTO, New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionAbrirTipoMovimiento), Expertis.Engine.UI.ExpertisApp.GetIcon("xMovimientos.ico", Nothing))
    End Sub

    Protected Overridable Sub LoadEnums()

        'Rellenamos las combos
        Dim dtListaCodigos As DataTable = New Cyrinex.Expertis.Business.BodegaSilicie.BdgSilicieListaCodigosLinea().Filter(New Cyrinex.Expertis.Engine.Filter, Nothing, Nothing)
        ' Zero rows convert to False and leave all three dropdowns unbound.
        If dtListaCodigos.Rows.Count Then
            Dim dtLista As DataTable

            'Combo TipoMovimiento
            dtLista = GeneralSilicie.LoadLista(dtListaCodigos, Cyrinex.Expertis.Business.BodegaSilicie.SilicieListaCodigos.TipoMovimiento)
            CType(Grid.DropDowns("DropDownTipoMovimientoSilicie"), Janus.Windows.GridEX.GridEX).SetDataBinding(dtLista, String.Empty)

            'Combo DifectoMenos
            dtLista = GeneralSilicie.LoadLista(dtListaCodigos, Cyrinex.Expertis.Business.BodegaSilicie.SilicieListaCodigos.DifectoMenos)
            CType(Grid.DropDowns("DropDownDifMenosSilicie"), Janus.Windows.GridEX.GridEX).SetDataBinding(dtLista, String.Empty)

            'Combo TipoJustificante
            dtLista = GeneralSilicie.LoadLista(dtListaCodigos, Cyrinex.Expertis.Business.BodegaSilicie.SilicieListaCodigos.TipoJustificante)
            CType(Grid.DropDowns("DropDownTipoJustificanteSilicie"), Janus.Windows.GridEX.GridEX).SetDataBinding(dtLista, String.Empty)
        End If

    End Sub

    Protected Overridable Sub AccionAbrirTipoMovimiento()
        GeneralSilicie.AbrirTipoMovimiento()
    End Sub

    Protected Overridable Sub BdgMntoSilicieUdMedida_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' Every query this form runs is narrowed to rows whose IDTipoMovimiento equals the
        ' advanced-search value, compared as a string.
        e.Filter.Add("IDTipoMovimiento", Cyrinex.Expertis.Engine.FilterOperator.Equal, Me.AdvIDTipoMovimiento.Value, Cyrinex.Expertis.Engine.FilterType.String)
    End Sub

End Class
