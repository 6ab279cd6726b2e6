' Shows a risk map in a grid for a chosen company and section. On load, it creates point format
' styles on the grid and adds fifty hidden helper columns. Querying is taken over: the framework's
' own query is cancelled, and a business task returns a DataTable that is bound to the grid. As
' each record row is formatted, the value in each R01–R50 column's helper "N" cell picks the
' format style for that cell. The company and section searches only offer Prevencion records, and
' sections are limited to the chosen company.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class CIMapaDeRiesgos
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto
#Region "Constructor"
    Public Sub New()
        MyBase.New()
        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
        'Agregue cualquier inicialización después de llamar a InitializeComponent()
    End Sub
#End Region
    Private Sub CIMapaDeRiesgos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            ' The format styles must exist before Grid_FormattingRow looks them up by the name
            ' "FMT" plus a value.
            GridFormatStyle.CrearFormatos(CType(Me.Grid, Janus.Windows.GridEX.GridEX), GridFormatStyle.TipoFormato.Puntos, True)
            'Formateamos las columnas no se hace en el layout por el problema que tiene con Janus(donde se haria 1ª vez)
            ADDColumns()
        End If
    End Sub
    ''' <summary>
    ''' Adds hidden text columns R01N through R50N, one for each risk column that Grid_FormattingRow
    ''' checks, so the grid has a cell to read each colour value from.
    ''' </summary>
    Private Sub ADDColumns()
        Dim i As Integer = 1
        Dim strPrefix As String
        For i = 1 To 50 Step 1
            'El prefijo de los círculos en la pos. de columna
            If i < 10 Then
                strPrefix = "R0" & i
            Else
                strPrefix = "R" & i
            End If
            Me.Grid.Columns.Add(strPrefix & "N", Janus.Windows.GridEX.ColumnType.Text)
            Me.Grid.Columns(strPrefix & "N").Visible = False
        Next
    End Sub
    Private Sub CIMapaDeRiesgos_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' Setting NoQuery and cancelling the event stops the base class from running its own
        ' query, because the grid is filled by hand below.
        Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.NoQuery
        e.Cancel = True
        ' The request takes the raw text of both search boxes, so either one may be empty.
        Dim datinfo As New Cyrinex.Expertis.Business.RH.RHSeccionOficio.datainfoMapaDeRiesgo(advIdEmpresa.Text, advIdSeccion.Text)
        Dim dt As DataTable = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.RH.RHSeccionOficio.datainfoMapaDeRiesgo, DataTable)(AddressOf Cyrinex.Expertis.Business.RH.RHSeccionOficio.GetMapaDeRiesgo, datinfo)
        Me.Grid.DataSource = dt
    End Sub
    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        MyBase.OnFilterClearing(e)
    End Sub
    ''' <summary>
    ''' Runs for each row the grid formats after the DataTable is bound in QueryExecuting.
    ''' </summary>
    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            ' Assumes DataSource is still the DataTable assigned in QueryExecuting.
            Dim dt As DataTable = CType(Me.Grid.DataSource, DataTable)
            For Each col As DataColumn In dt.Columns
                'nos valemos de las columnas N creadas para darle color al circulo
                If col.ColumnName = "R01" Or col.ColumnName = "R02" Or col.ColumnName = "R03" Or col.ColumnName = "R04" Or _
                col.ColumnName = "R05" Or col.ColumnName = "R06" Or col.ColumnName = "R07" Or col.ColumnName = "R08" Or col.ColumnName = "R09" Or _
                col.ColumnName = "R10" Or col.ColumnName = "R11" Or col.ColumnName = "R12" Or col.ColumnName = "R13" Or col.ColumnName = "R14" Or _
                col.ColumnName = "R15" Or col.ColumnName = "R16" Or col.ColumnName = "R17" Or col.ColumnName = "R18" Or col.ColumnName = "R19" Or _
                col.ColumnName = "R20" Or col.ColumnName = "R21" Or col.ColumnName = "R22" Or col.ColumnName = "R23" Or col.ColumnName = "R24" Or _
                col.ColumnName = "R25" Or col.ColumnName = "R26" Or col.ColumnName = "R27" Or col.ColumnName = "R28" Or col.ColumnName = "R29" Or _
                col.ColumnName = "R30" Or col.ColumnName = "R31" Or col.ColumnName = "R32" Or col.ColumnName = "R33" Or col.ColumnName = "R34" Or _
                col.ColumnName = "R35" Or col.ColumnName = "R36" Or col.ColumnName = "R37" Or col.ColumnName = "R38" Or col.ColumnName = "R39" Or _
                col.ColumnName = "R40" Or col.ColumnName = "R41" Or col.ColumnName = "R42" Or col.ColumnName = "R43" Or col.ColumnName = "R44" Or _
                col.ColumnName = "R45" Or col.ColumnName = "R46" Or col.ColumnName = "R47" Or col.ColumnName = "R48" Or col.ColumnName = "R49" Or _
                col.ColumnName = "R50" Then
                    Dim name As String = col.ColumnName & "N"
                    ' A style is applied only when the helper cell has a value, so R03N = "2"
                    ' gives R03 the style "FMT2".
                    If Not e.Row.Cells(name).Value Is Nothing AndAlso [Global].Length(e.Row.Cells(name).Value) > 0 Then
                        e.Row.Cells(col.ColumnName).FormatStyle = CType(Me.Grid, Janus.Windows.GridEX.GridEX).FormatStyles("FMT" & e.Row.Cells(name).Value)
                    End If
                End If
            Next
        End If
    End Sub
    Private Sub advIdEmpresa_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIdEmpresa.SetPredefinedFilter
        ' Limits the company search to records with Prevencion set to true.
        e.Filter.Add(New Cyrinex.Expertis.Engine.BooleanFilterItem("Prevencion", True))
    End Sub
    Private Sub advIdSeccion_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIdSeccion.SetPredefinedFilter
        ' Uses the value chosen in the company search, so the company should be picked before the
        ' section.
        e.Filter.Add(New StringFilterItem("IDEmpresa", Me.advIdEmpresa.Value))
        e.Filter.Add(New BooleanFilterItem("Prevencion", True))
    End Sub
End Class
