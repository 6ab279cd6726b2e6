' Maintains an article coding record through two detail grids, both filtered by the current
' record's IDCodigo: GrdDetalleCodigo holds rows with TipoCodigo 1 and GrdDetalleDescripcion holds
' rows with TipoCodigo 0. At load, the form binds dropdowns for entities, Articulo fields and
' CaracteristicaValor fields, and it hides the warehouse filter columns when that parameter is
' off. After each navigation or record update, it requeries both grids and then recomputes the
' default Orden for new rows. Edit handlers shared by both grids keep each row either field-based
' (IDCampo, TablaRelacionada, related fields) or characteristic-based, by blocking edits and
' clearing values on the other side.
Option Compare Text

#Region "Imports"

Option Explicit On

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

#End Region

Public Class MntoArticuloCodificacion

#Region "FieldOfCode"
    ''' <summary>
    ''' Only the code grid is affected. When GestionBodegas is False, FiltroPrincipal and
    ''' FiltroSecundario are both hidden and made read-only, so they cannot be reached or edited
    ''' there.
    ''' </summary>
    Private Sub LoadParams()
        Dim objParametro As New Parametro()
        If objParametro.GestionBodegas = False Then
            GrdDetalleCodigo.Columns("FiltroPrincipal").Visible = False
            GrdDetalleCodigo.Columns("FiltroPrincipal").EditType = Janus.Windows.GridEX.EditType.NoEdit
            GrdDetalleCodigo.Columns("FiltroSecundario").Visible = False
            GrdDetalleCodigo.Columns("FiltroSecundario").EditType = Janus.Windows.GridEX.EditType.NoEdit
        End If
    End Sub
    Private Sub LoadEntities()
        Dim tblEntitys As DataTable

        ' The entity table is fetched once, at load. The same table is bound to the
        ' TablaRelacionada dropdown in both grids.
        tblEntitys = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosSistema.GetEntitys, Nothing)

        GrdDetalleCodigo.Columns("TablaRelacionada").DropDown.SetDataBinding(tblEntitys, Nothing)
        GrdDetalleDescripcion.Columns("TablaRelacionada").DropDown.SetDataBinding(tblEntitys, Nothing)
    End Sub
    Private Sub LoadCamposArticulo()
        Dim tbl As DataTable

        tbl = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf Parametro.ObtenerCamposEntidad, "Articulo")

        GrdDetalleCodigo.Columns("IDCampo").DropDown.SetDataBinding(tbl, String.Empty)
        GrdDetalleDescripcion.Columns("IDCampo").DropDown.SetDataBinding(tbl, String.Empty)
    End Sub
    Private Sub LoadCamposCaracteristicas()
        Dim tbl As DataTable

        tbl = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf Parametro.ObtenerCamposEntidad, "CaracteristicaValor")

        GrdDetalleCodigo.Columns("IDCaracteristicaCodigo").DropDown.SetDataBinding(tbl, String.Empty)

        GrdDetalleDescripcion.Columns("IDCaracteristicaCodigo").DropDown.SetDataBinding(tbl, String.Empty)
        GrdDetalleDescripcion.Columns("IDCaracteristicaDescCodigo").DropDown.SetDataBinding(tbl, String.Empty)
    End Sub
    ''' <summary>
    ''' This runs from EditingCell each time a related-field cell is about to be edited. It rebinds
    ''' the column-wide dropdowns to the fields of that row's TablaRelacionada, so the lists always
    ''' reflect the row being edited.
    ''' </summary>
    Private Sub GetFields(ByVal IDEntidad As String)
        Dim tbl As DataTable

        tbl = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf Parametro.ObtenerCamposEntidad, IDEntidad)

        GrdDetalleCodigo.Columns("CampoCodigoRel").DropDown.SetDataBinding(tbl, String.Empty)

        GrdDetalleDescripcion.Columns("CampoCodigoRel").DropDown.SetDataBinding(tbl, String.Empty)
        GrdDetalleDescripcion.Columns("CampoDescRel").DropDown.SetDataBinding(tbl, String.Empty)
    End Sub
    ''' <summary>
    ''' This reads CurrentRow("IDCodigo"), so a current record must exist. It must also run before
    ''' GetOrden, which reads the DataTable that this requery loads.
    ''' </summary>
    Private Sub GetData()
        Dim fil As Filter

        fil = New Filter
        fil.Add("IDCodigo", FilterOperator.Equal, Me.CurrentRow("IDCodigo"))
        fil.Add("TipoCodigo", FilterOperator.Equal, 1)
        GrdDetalleCodigo.ReQuery(fil)
        ' DefaultValue True matches the filter value 1, and DefaultValue False below matches 0.
        ' This makes new rows carry the same TipoCodigo and IDCodigo that their grid filters on,
        ' so they still appear after the next requery.
        GrdDetalleCodigo.Columns("TipoCodigo").DefaultValue = True
        GrdDetalleCodigo.Columns("IDCodigo").DefaultValue = Me.CurrentRow("IDCodigo")

        fil = New Filter
        fil.Add("IDCodigo", FilterOperator.Equal, Me.CurrentRow("IDCodigo"))
        fil.Add("TipoCodigo", FilterOperator.Equal, 0)
        GrdDetalleDescripcion.ReQuery(fil)
        GrdDetalleDescripcion.Columns("TipoCodigo").DefaultValue = False
        GrdDetalleDescripcion.Columns("IDCodigo").DefaultValue = Me.CurrentRow("IDCodigo")

    End Sub
    ''' <summary>
    ''' The next Orden is the highest existing Orden plus 1. For example, rows with 1, 2 and 5 sort
    ''' to 5 first, giving 6. An empty code grid defaults to 1 and an empty description grid to 0.
    ''' As a side effect, each grid's DefaultView is left sorted by Orden descending.
    ''' </summary>
    Private Sub GetOrden()
        Dim orden As Integer
        Dim tbl As DataTable

        'Detalle de Códigos
        orden = 1
        tbl = CType(GrdDetalleCodigo.DataSource, DataTable)
        If tbl.DefaultView IsNot Nothing AndAlso tbl.DefaultView.Count > 0 Then
            tbl.DefaultView.Sort = "Orden DESC"
            orden = CInt(tbl.DefaultView.Item(0)("Orden") + 1)
        End If
        GrdDetalleCodigo.Columns("Orden").DefaultValue = orden

        'Detalle de Descripciones
        orden = 0
        tbl = CType(GrdDetalleDescripcion.DataSource, DataTable)
        If tbl.DefaultView IsNot Nothing AndAlso tbl.DefaultView.Count > 0 Then
            tbl.DefaultView.Sort = "ORDEN DESC"
            orden = CInt(tbl.DefaultView.Item(0)("Orden") + 1)
        End If
        GrdDetalleDescripcion.Columns("Orden").DefaultValue = orden

    End Sub
#End Region

#Region "FieldOfEvent"
    ''' <summary>
    ''' The dropdowns bound here stay fixed for the life of the form. Only the related-field
    ''' dropdowns change, through GetFields.
    ''' </summary>
    Private Sub MntoArticuloCodificacion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadParams()
        LoadEntities()
        LoadCamposArticulo()
        LoadCamposCaracteristicas()
    End Sub
    Private Sub MntoArticuloCodificacion_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        GetData()
        GetOrden()
    End Sub
    Private Sub MntoArticuloCodificacion_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated
        GetData()
        GetOrden()
    End Sub

    ''' <summary>
    ''' Both grids share this handler, and sender selects the grid. Clearing IDCampo also clears the
    ''' related table and its fields. Choosing a related table clears the characteristic, while
    ''' clearing the table clears the related fields. Changing Orden recomputes the default for the
    ''' next new row.
    ''' </summary>
    Private Sub GrdDetalleCodigo_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GrdDetalleDescripcion.CellUpdated, GrdDetalleCodigo.CellUpdated
        Dim grid As Grid

        grid = CType(sender, Grid)
        Select Case e.Column.Key
            Case "IDCampo"
                If Length(grid.GetValue("IDCampo")) = 0 Then
                    grid.SetValue("TablaRelacionada", DBNull.Value)
                    grid.SetValue("CampoCodigoRel", DBNull.Value)
                    grid.SetValue("CampoDescRel", DBNull.Value)
                End If
            Case "TablaRelacionada"
                If Length(grid.GetValue("TablaRelacionada")) > 0 Then
                    grid.SetValue("IDCaracteristica", DBNull.Value)
                    grid.SetValue("DescCaracteristica", DBNull.Value)
                Else
                    grid.SetValue("CampoCodigoRel", DBNull.Value)
                    grid.SetValue("CampoDescRel", DBNull.Value)
                End If
            Case "Orden"
                GetOrden()
        End Select
    End Sub
    ''' <summary>
    ''' Each row is limited to one source. Related fields can be edited only when a related table is
    ''' chosen and no characteristic is set. TablaRelacionada can be edited only when IDCampo is
    ''' set. IDCampo is locked once a characteristic exists.
    ''' </summary>
    Private Sub GrdDetalleCodigo_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GrdDetalleCodigo.EditingCell, GrdDetalleDescripcion.EditingCell
        Dim grid As Grid

        grid = CType(sender, Grid)
        Select Case e.Column.Key
            Case "CampoCodigoRel", "CampoDescRel"
                If Length(grid.GetValue("TablaRelacionada")) = 0 OrElse Length(grid.GetValue("IDCaracteristica")) > 0 Then
                    e.Cancel = True
                ElseIf Length(grid.GetValue("TablaRelacionada")) > 0 Then
                    GetFields(CType(grid.GetValue("TablaRelacionada"), String))
                End If
            Case "TablaRelacionada"
                If Length(grid.GetValue("IDCampo")) = 0 OrElse Length(grid.GetValue("IDCaracteristica")) > 0 Then
                    e.Cancel = True
                End If
            Case "IDCampo"
                If Length(grid.GetValue("IDCaracteristica")) > 0 Then
                    e.Cancel = True
                End If
            Case "IDCaracteristica", "IDCaracteristicaCodigo", "IDCaracteristicaDescCodigo"
                ' CampoDescRel is checked only when the grid has that column.
                If Length(grid.GetValue("IDCampo")) > 0 OrElse _
                    Length(grid.GetValue("TablaRelacionada")) > 0 OrElse _
                    Length(grid.GetValue("CampoCodigoRel")) > 0 OrElse _
                    (grid.Columns.Contains("CampoDescRel") AndAlso Length(grid.GetValue("CampoDescRel"))) > 0 Then
                    ' ButtonStyle is set on the column, not the cell, so it applies to every row
                    ' of this grid until the next characteristic edit changes it.
                    grid.Columns("IDCaracteristica").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    e.Cancel = True
                Else
                    grid.Columns("IDCaracteristica").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Adding or deleting rows recomputes the default Orden, so the next new row follows the
    ''' current maximum. After a deletion, the default can go back down.
    ''' </summary>
    Private Sub GrdDetalleCodigo_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdDetalleCodigo.RecordAdded, GrdDetalleDescripcion.RecordAdded
        GetOrden()
    End Sub
    Private Sub GrdDetalleCodigo_RecordsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdDetalleCodigo.RecordsDeleted, GrdDetalleDescripcion.RecordsDeleted
        GetOrden()
    End Sub
#End Region


End Class
