Imports Cyrinex.Expertis.Business.BodegaSilicie
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Janus.Data
Imports Janus.Windows.GridEX

''' <summary>
''' Mantenimiento que muestra y permite editar los datos de Silicie de los tipos de IVA.
''' </summary>
''' <remarks>
''' Herencia: <br/>
''' - <see cref="Cyrinex.Expertis.Engine.UI.CIMnto"/>
''' </remarks>
Public Class BdgMntoSilicieTipoIVA

    Protected Overridable Sub BdgMntoSilicieTipoIVA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipped in the designer, so the actions and the regime list load only in the running
        ' application.
        If Not Me.DesignMode Then
            LoadGridActions()
            LoadEnums()
        End If
    End Sub

    ''' <summary>
    ''' Carga las acciones del grid.
    ''' </summary>
    ''' <remarks>
    ''' Agrega <see cref="cnABRIR_TIPOIVA"/>.
    ''' </remarks>
    Protected Overridable Sub LoadGridActions()
        Me.Grid.Actions.Add(cnABRIR_TIPOIVA, _
                            New ActionProcedure(AddressOf AccionAbrirTipoIva), _
                            ExpertisApp.GetIcon("xTipoIVA.ico", Nothing))
    End Sub

    Protected Overridable Sub LoadEnums()
        Dim biz As New BdgSilicieListaCodigosLinea
        ' An empty filter reads all code-list lines, and the RegimenSilicie list is taken from
        ' them.
        Dim dtListaCodigo As DataTable = biz.Filter(New Engine.Filter, Nothing, Nothing)

        ' With no lines, the dropdown binding is left untouched rather than set to an empty list.
        If dtListaCodigo.Rows.Count() <> 0 Then
            Dim dtRegimenSilicie As DataTable = GeneralSilicie.LoadLista(dtListaCodigo, Cyrinex.Expertis.Business.BodegaSilicie.SilicieListaCodigos.RegimenSilicie)
            ' The key must match the dropdown name defined in the grid's design-time layout.
            CType(Me.Grid.DropDowns("DropDownRegimenSilicie"), Janus.Windows.GridEX.GridEX).SetDataBinding(dtRegimenSilicie, String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Texto de la accion.
    ''' </summary>
    Protected cnABRIR_TIPOIVA As String = "Abrir Tipos de IVA"

    ''' <summary>
    ''' Carga el formulario de Tipos de IVA.
    ''' </summary>
    ''' <remarks>
    ''' Utiliza <see cref="GeneralSilicie.AbrirTipoIva"/>.
    ''' </remarks>
    Protected Overridable Sub AccionAbrirTipoIva()
        GeneralSilicie.AbrirTipoIva()
    End Sub

    Protected Overridable Sub BdgMntoSilicieTipoIVA_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' Every query keeps only rows whose IDTipoIva, the grid key, equals the search box value
        ' compared as a string.
        e.Filter.Add("IDTipoIva" _
                    , FilterOperator.Equal _
                    , Me.AdvIDTipoIva.Value _
                    , FilterType.String)
    End Sub
End Class
