' Searches grid records by operation number, inclusive date range, operation type, operator,
' category and hour type, and opens each record's source document. Loading fills the type combo
' and registers the grid action; each query then adds filters from the search controls. Because of
' Option Compare Text, the "Bodega" and "GMAO" checks ignore letter case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class BdgCIParteVinoOT

#Region "Load Form"

    Private Sub LoadForm()

        Me.CmbTipoOperacion.DataSource = Me.LoadTipoOperacion()

    End Sub

#End Region

#Region "Tipo Operacion"

    ''' <summary>
    ''' Builds an in-memory two-row list whose DescTipo texts must equal the grid's TipoOperacion
    ''' values, because the filter and the open action compare descriptions rather than IDTipo.
    ''' </summary>
    Private Function LoadTipoOperacion() As DataTable

        Dim dt As DataTable
        Dim dr As DataRow

        dt = New DataTable()

        dt.Columns.Add("IDTipo", GetType(Integer))
        dt.Columns.Add("DescTipo", GetType(String))

        dr = dt.NewRow
        dr("IDTipo") = 1
        dr("DescTipo") = "Bodega"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr("IDTipo") = 2
        dr("DescTipo") = "GMAO"
        dt.Rows.Add(dr)

        Return dt

    End Function

#End Region

#Region "Accion de grid"

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Documento", AddressOf AccionAbrirDocumento)
    End Sub

    Private Sub AccionAbrirDocumento()

        ' A row whose type matches neither text opens nothing.
        If Me.Grid.GetValue("TipoOperacion") = "Bodega" Then
            ExpertisApp.OpenForm("BDGOPERCN", New StringFilterItem("NOperacion", Me.Grid.GetValue("Operacion")), Nothing, Nothing)
        ElseIf Me.Grid.GetValue("TipoOperacion") = "GMAO" Then
            ExpertisApp.OpenForm("MNTOOT", New StringFilterItem("NROT", Me.Grid.GetValue("Operacion")), Nothing, Nothing)
        End If

    End Sub

#End Region

    Private Sub BdgCIParteVinoOT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.LoadForm()
        Me.LoadGridActions()
    End Sub

    Private Sub BdgCIParteVinoOT_QueryExecuting(ByVal sender As Object, ByRef e As Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        e.Filter.Add("Operacion", FilterOperator.Equal, Me.TxtNOperacion.Text)
        e.Filter.Add("Fecha", FilterOperator.GreaterThanOrEqual, Me.clbFechadesde.Value)
        e.Filter.Add("Fecha", FilterOperator.LessThanOrEqual, Me.clbFechaHasta.Value)

        ' Filters on the combo's displayed text, such as "GMAO", not on IDTipo 2.
        e.Filter.Add("TipoOperacion", FilterOperator.Equal, Me.CmbTipoOperacion.Text)
        e.Filter.Add("Operario", FilterOperator.Equal, Me.AdvOperario.Value)
        e.Filter.Add("Categoria", FilterOperator.Equal, Me.AdvCategoria.Value)
        e.Filter.Add("TipoHora", FilterOperator.Equal, Me.AdvHora.Value)

    End Sub

End Class
