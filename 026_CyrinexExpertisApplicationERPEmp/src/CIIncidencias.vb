Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
''' <summary>
''' Ventana de consulta de incidencias 
''' </summary>
Partial Public Class CIIncidencias
    Inherits UI.CIMnto

#Region "Eventos del formulario"

    Protected Overridable Sub CIIncidencias_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The grid formats, enum sources and actions are set up only at runtime, not in the
        ' designer.
        If Not Me.DesignMode Then
            GridFormatStyle.CrearFormatos(Me.Grid, GridFormatStyle.TipoFormato.EmpresaIncidencia, True)
            LoadEnums()
            LoadGridActions()
        End If
    End Sub

    Protected Overridable Sub LoadEnums()
        Me.cbxConformidad.DataSource = New EnumData("enumBoolean")
        Me.cbxEstado.DataSource = New EnumData("enumEstadoIncidenciaCRM")
        ' The Estado column gets the same enum list as cbxEstado, so its numeric values are shown
        ' with their enum text.
        EnumData.PopulateValueList("enumEstadoIncidenciaCRM", Me.Grid.Columns("Estado"))
        Me.cbxConformidad.Value = CInt(enumBoolean.TODOS)
    End Sub

    Protected Overridable Sub LoadGridActions()
        ' Both actions act on the grid's current row, as AbrirEmpresa and AbrirIncidencia read
        ' their IDs from Grid.Value.
        Me.Grid.Actions.Add("Abrir Cuenta", New Engine.UI.ActionProcedure(AddressOf Me.AbrirEmpresa), Engine.UI.ExpertisApp.GetIcon("xEmpresas1.ico", Nothing))
        Me.Grid.Actions.Add("Abrir Incidencia", New Engine.UI.ActionProcedure(AddressOf Me.AbrirIncidencia), Engine.UI.ExpertisApp.GetIcon("xGestionSolicitudes.ico", Nothing))
    End Sub

    Protected Overridable Sub AbrirEmpresa()
        General.CargarMantenimiento("MNTEMPRESA", New StringFilterItem("IDEmpresa", Me.Grid.Value("IDEmpresa")), Nothing)
    End Sub

    Protected Overridable Sub AbrirIncidencia()
        ' The incidence key is matched as a number, while the account key above is matched as a
        ' string.
        General.CargarMantenimiento("EMPINCI", New NumberFilterItem("IDEmpresaIncidencia", Me.Grid.Value("IDEmpresaIncidencia")), Nothing)
    End Sub

    Protected Overridable Sub CIIncidencias_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Filter.Add("IDEmpresa", FilterOperator.Equal, AdvIDEmpresa.Text, Engine.FilterType.String)
        e.Filter.Add("IDOperario", FilterOperator.Equal, AdvIDOperario.Text, Engine.FilterType.String)
        e.Filter.Add("IDClasificacion", FilterOperator.Equal, AdvIDClasificacion.Text, Engine.FilterType.String)
        e.Filter.Add("Estado", FilterOperator.Equal, cbxEstado.Value, Engine.FilterType.Numeric)
        e.Filter.Add("IDCRMIncidencia", FilterOperator.Equal, advIDCRMIncidencia.Text, Engine.FilterType.String)

        ' Each date pair is inclusive at both ends: Desde adds a >= condition and Hasta adds a <=
        ' condition on the same column.
        e.Filter.Add("FechaRegistro", FilterOperator.GreaterThanOrEqual, cbxFechaRegistroDesde.Value, Engine.FilterType.DateTime)
        e.Filter.Add("FechaRegistro", FilterOperator.LessThanOrEqual, cbxFechaRegistroHasta.Value, Engine.FilterType.DateTime)
        e.Filter.Add("FechaRespuesta", FilterOperator.GreaterThanOrEqual, cbxFechaRespuestaDesde.Value, Engine.FilterType.DateTime)
        e.Filter.Add("FechaRespuesta", FilterOperator.LessThanOrEqual, cbxFechaRespuestaHasta.Value, Engine.FilterType.DateTime)
        If cbxConformidad.Value <> enumBoolean.TODOS Then e.Filter.Add("RespuestaValidada", FilterOperator.Equal, cbxConformidad.Value, Engine.FilterType.Numeric)

    End Sub

    Protected Overridable Sub CIIncidencias_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        Me.cbxFechaRegistroDesde.TextBox.Clear()
        Me.cbxFechaRegistroHasta.TextBox.Clear()
        Me.cbxFechaRespuestaDesde.TextBox.Clear()
        Me.cbxFechaRespuestaHasta.TextBox.Clear()
        Me.cbxConformidad.Value = CInt(enumBoolean.TODOS)
    End Sub

    Protected Overridable Sub Grid_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Grid.Click
        With Me.Grid
            Dim area As GridArea = .HitTest()
            ' Clicks on headers, group rows or empty grid space are ignored.
            If area = GridArea.Cell Or area = GridArea.RowHeader Then
                Dim column As GridEXColumn = .ColumnFromPoint()
                If Not IsNothing(column) Then
                    Select Case column.Key
                        Case "Texto"
                            ' Appending String.Empty turns a null cell into "", so Texto opens
                            ' even when it is empty.
                            General.AbrirFormObservaciones(.Value(column.Key) & String.Empty, True, column.Caption)
                        Case "TextoNoConformidad"
                            ' TextoNoConformidad opens only when it has content.
                            If Length(.Value(column.Key)) > 0 Then
                                General.AbrirFormObservaciones(.Value(column.Key), True, column.Caption)
                            End If
                    End Select
                End If
            End If
        End With
    End Sub

    Protected Overridable Sub Grid_ColumnButtonClick(ByVal sender As Object, ByVal e As ColumnActionEventArgs) Handles Grid.ColumnButtonClick
        Dim Value As String
        With Me.Grid
            Select Case e.Column.Key
                Case "DescIncidencia"
                    Value = General.AbrirFormObservaciones(.Value("DescIncidencia") & String.Empty, True, e.Column.Caption)
                    ' The edited text is written back only when it differs. Under Option Compare
                    ' Text, "abc" and "ABC" count as equal, so a change in letter case alone is
                    ' not saved.
                    If .Value("DescIncidencia") & String.Empty <> Value Then
                        Me.Grid.SetValue("DescIncidencia", Value)
                    End If
            End Select
        End With
    End Sub

    Protected Overridable Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As RowLoadEventArgs) Handles Grid.FormattingRow
        If Length(e.Row.Cells("IDClasificacion").Value) > 0 Then
            ' The style name is "FMT" followed by the row's classification, so rows of the same
            ' classification share a style.
            e.Row.Cells("IDCRMIncidencia").FormatStyle = Me.Grid.FormatStyles("FMT" & e.Row.Cells("IDClasificacion").Value)
            e.Row.Cells("DescCRMIncidencia").FormatStyle = Me.Grid.FormatStyles("FMT" & e.Row.Cells("IDClasificacion").Value)
        End If
        If Length(e.Row.Cells("TextoNoConformidad").Value) > 0 Then
            ' Image 1 marks rows that carry non-conformity text.
            e.Row.Cells("TextoNoConformidad").ImageIndex = 1
        End If

    End Sub

    Protected Overridable Sub AdvIDOperario_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvIDOperario.SetPredefinedFilter
        ' The operator search only offers operators whose Vendedor flag is True.
        e.Filter.Add(New BooleanFilterItem("Vendedor", True))
    End Sub

#End Region
End Class
