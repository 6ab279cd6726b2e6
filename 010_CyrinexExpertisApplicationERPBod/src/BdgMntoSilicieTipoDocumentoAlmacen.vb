''' <summary>
''' A maintenance form whose grid edits warehouse document-type rows. Loaded outside the designer,
''' it adds a grid action that opens document types through GeneralSilicie, then binds two dropdowns
''' to code lists from one query. Every query it runs is limited to the AdvIDTipoDocumento value.
''' </summary>
Public Class BdgMntoSilicieTipoDocumentoAlmacen
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto
    Protected Overridable Sub BdgMntoSilicieTipoDocumento_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipped in the designer so no data call runs while the form is edited visually.
        If Not DesignMode Then
            LoadGridActions()
            LoadEnums()
        End If
    End Sub

    Protected cnABRIR_TIPO_DOCUMENTO As String = "Abrir Tipos de Documento"

    Protected Overridable Sub LoadGridActions()
        Grid.Actions.Add(cnABRIR_TIPO_DOCUMENTO, New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionAbrirTipoDocumento), Expertis.Engine.UI.ExpertisApp.GetIcon("xMovimientos.ico"))
    End Sub

    Protected Overridable Sub LoadEnums()

        'Rellenamos las combos
        Dim dtListaCodigos As DataTable = New Cyrinex.Expertis.Business.BodegaSilicie.BdgSilicieListaCodigosLinea().Filter(New Cyrinex.Expertis.Engine.Filter)
        ' Rows.Count converts to Boolean, so with zero rows the dropdowns stay unbound.
        If dtListaCodigos.Rows.Count Then
            Dim dtLista As DataTable

            'Combo TipoDocumento
            dtLista = GeneralSilicie.LoadLista(dtListaCodigos, Cyrinex.Expertis.Business.BodegaSilicie.SilicieListaCodigos.TipoDocumento)
            ' An empty data member binds the returned table itself.
            CType(Grid.DropDowns("DropDownTipoDocumentoSilicie"), Janus.Windows.GridEX.GridEX).SetDataBinding(dtLista, String.Empty)

            'Combo Tipo Direccion
            dtLista = GeneralSilicie.LoadLista(dtListaCodigos, Cyrinex.Expertis.Business.BodegaSilicie.SilicieListaCodigos.TipoDireccion)
            CType(Grid.DropDowns("DropDownTipoDireccionSilicie"), Janus.Windows.GridEX.GridEX).SetDataBinding(dtLista, String.Empty)

        End If

    End Sub


    Protected Overridable Sub AccionAbrirTipoDocumento()
        GeneralSilicie.AbrirTipoDocumento()
    End Sub

    Protected Overridable Sub BdgMntoSilicieUdMedida_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Filter.Add("IDTipoDocumento", Cyrinex.Expertis.Engine.FilterOperator.Equal, Me.AdvIDTipoDocumento.Value, Cyrinex.Expertis.Engine.FilterType.String)
    End Sub

End Class
