' Shows the consolidation journal on top of the shared diary base form. It sets the journal type
' to consolidation, registers a consolidation analytics object and shows the breakdown check
' column only when analytics is on. Clicking that column opens the analytic breakdown of an entry,
' but only if the current fiscal year is open. Before each query, filters on consolidation company
' and year are built; after it, debit, credit and imbalance totals are filled in. Filters can be
' preloaded on Load from a Hashtable passed as Params, and Option Compare Text makes comparisons
' such as key = "ExisteDesglose" and DH = "D" case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.UI.Bridge
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.Enumerations
Imports Cyrinex.Expertis.Engine.Printing
Imports Cyrinex.Expertis.Engine
Imports System.Data.Common
Imports DataDynamics.ActiveReports.Export.Pdf
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Export.Excel
Imports DataDynamics.ActiveReports.Export.Html
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Application.ERP.Common
Imports Cyrinex.Expertis.Application.ERP.Common.Repositorios
Imports Cyrinex.Expertis.Application.ERP.Common.Reporting
Imports Cyrinex.Expertis.Application.ERP.Common.Reporting.ReportsCtrl
Imports Cyrinex.Expertis.Application.ERP.Common.Reporting.PrintHelper

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class CIDiarioConsolidacion
    Inherits CIDiarioContBase

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    Protected Overrides Sub SettingNeededData()
        ' Keeps the consolidation analytics object in mndAnalitica before handing it to
        ' AddDataItem, so the base form loads it with its other data items.
        mndAnalitica = New AnaliticaND(enumtaTipoAnalitica.Consolidacion)
        AddDataItem(mndAnalitica)
    End Sub

    Protected Overrides Sub InicializarGrid()
        With Grid
            ' Column visibility follows the Analitica flag, the same flag Grid_Click checks, so
            ' the breakdown cell only reacts when it is shown.
            If Not Analitica Then
                .Columns("ExisteDesglose").Visible = False
            Else
                .Columns("ExisteDesglose").Visible = True
            End If
        End With
    End Sub

    Protected Overrides Sub EstablecerTipoDiario()
        TipoDiario = enumdTipoDiario.Consolidacion
    End Sub

    Protected Overrides Sub LoadFormSettings()
        ' Enums are loaded through the base class before InicializarGrid touches the
        ' ExisteDesglose column.
        MyBase.LoadEnums()
        InicializarGrid()
    End Sub

    ''' <summary>
    ''' Runs for every row. It forces the breakdown column to a fixed-size checkbox, and for record
    ''' rows only it shows image 1 when ExisteDesglose is true and image 0 otherwise; header and
    ''' group rows keep no image.
    ''' </summary>
    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        e.Row.Cells("ExisteDesglose").Column.AllowSize = False
        e.Row.Cells("ExisteDesglose").Column.ColumnType = Janus.Windows.GridEX.ColumnType.CheckBox
        e.Row.Cells("ExisteDesglose").Column.EditType = Janus.Windows.GridEX.EditType.CheckBox
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            If CBool(e.Row.Cells("ExisteDesglose").Value) Then
                e.Row.Cells("ExisteDesglose").ImageIndex = 1
            Else
                e.Row.Cells("ExisteDesglose").ImageIndex = 0
            End If
        End If
    End Sub

#Region " Analitica "

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Grid.Click
        Dim hti As Janus.Windows.GridEX.GridArea
        With Me.Grid

            ' HitTest and ColumnFromPoint both read the current mouse position, so the column
            ' found is the one under the click.
            hti = .HitTest()
            If hti = Janus.Windows.GridEX.GridArea.Cell Then
                Dim c As Janus.Windows.GridEX.GridEXColumn
                c = .ColumnFromPoint()


                If Not c Is Nothing Then
                    Dim key As String
                    Dim dt As DataTable
                    key = c.Key

                    If key = "ExisteDesglose" Then
                        ' The breakdown is only opened when analytics is on and EjercicioCerrado
                        ' reports the year in mstrEjercicioActual as not closed.
                        If Me.Analitica Then
                            'Si esta abierto
                            If Not ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf EjercicioContable.EjercicioCerrado, mstrEjercicioActual) Then
                                Dim objDBModuloContable As New Cyrinex.Expertis.Business.Financiero.DiarioContable
                                ' Re-reads the entry by its IDApunte primary key; if it no longer
                                ' exists, no rows come back and the click does nothing.
                                dt = objDBModuloContable.SelOnPrimaryKey(Grid.Value("IDApunte"))
                                If dt.Rows.Count > 0 Then
                                    Dim Importe As Double
                                    ' The amount follows the debit/credit side. For example, a row
                                    ' with DH "H" and ImpHaberA 150 passes Importe 150; only "D"
                                    ' (or "d") selects ImpDebeA.
                                    If .Value("DH") = "D" Then
                                        Importe = .Value("ImpDebeA")
                                    Else
                                        Importe = .Value("ImpHaberA")
                                    End If

                                    ' This local shadows the Analitica property inside the block;
                                    ' CInt turns a True flag into -1 and False into 0.
                                    Dim Analitica As Integer = CInt(.Value("ExisteDesglose"))
                                    ' Concatenating String.Empty turns a DBNull description into
                                    ' an empty string before it is passed on.
                                    TratarAnaliticaApunte(mstrEjercicioActual, .Value("IDApunte"), .Value("DescApunte") & String.Empty, .Value("IDCContable"), Importe, .Value("DH"), .Value("FechaApunte"), Analitica, False)
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End With
    End Sub

#End Region


    Private Sub CIDiarioConsolidacion_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles Me.QueryExecuted
        Dim TotalDebe As Double
        Dim TotalDescuadre As Double
        Dim TotalHaber As Double
        ' CalcularTotales fills the three ByRef totals, which are then written into the total
        ' fields by implicit conversion.
        CalcularTotales(TotalDebe, TotalHaber, TotalDescuadre)
        fwiTotalDebe.Text = TotalDebe
        fwiTotalHaber.Text = TotalHaber
        fwiTotalDescuadre.Text = TotalDescuadre
    End Sub

    Private Sub CIDiarioConsolidacion_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' In limited mode the query needs at least one criterion: ComprobarFiltros, a company text
        ' or a year text. Without one, a message is shown and the query is cancelled.
        If ChkLimitarResul.Checked Then
            If ComprobarFiltros() _
                OrElse [Global].Length(FwiEmpresaConsolidacion.Text) > 0 _
                OrElse [Global].Length(fwiEjercicioConsolidacion.Text) > 0 Then

                ' The OR group matches rows whose IDBBDDConsolidacion equals the selected Guid, or
                ' rows with a null IDBBDDConsolidacion whose IDEmpresaConsolidacion equals the
                ' company text shown.
                Dim fil1 As New Filter(FilterUnionOperator.Or)
                ' Assigning Nothing to a Guid gives Guid.Empty, so a Nothing or DBNull value skips
                ' the cast and leaves the group empty.
                Dim idEmpresa As Guid = Nothing
                If Not FwiEmpresaConsolidacion.Value Is Nothing AndAlso Not IsDBNull(FwiEmpresaConsolidacion.Value) Then
                    idEmpresa = CType(FwiEmpresaConsolidacion.Value, Guid)
                End If
                If Not idEmpresa.Equals(Guid.Empty) Then
                    fil1.Add(New GuidFilterItem("IDBBDDConsolidacion", FilterOperator.Equal, FwiEmpresaConsolidacion.Value))
                    ' This nested filter is added only when a company is selected.
                    Dim fNull As New Filter
                    fNull.Add(New IsNullFilterItem("IDBBDDConsolidacion"))
                    fNull.Add(New StringFilterItem("IDEmpresaConsolidacion", FilterOperator.Equal, FwiEmpresaConsolidacion.Text))
                    fil1.Add(fNull)
                End If

                ' fil1 is added to the query filter whether or not the company items were put into
                ' it.
                e.Filter.Add(fil1)
                ' The year condition is added in every limited query, using whatever text the year
                ' field holds.
                e.Filter.Add("IDEjercicioConsolidacion", FilterOperator.Equal, fwiEjercicioConsolidacion.Text, FilterType.String)

            Else
                ExpertisApp.GenerateMessage("Seleccione algun criterio de selección o cambie el valor de Limitar Resultado Selección.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                e.Cancel = True
            End If
        Else
            ' In unlimited mode no criterion is required. The company group is only built and
            ' added when a non-empty Guid is selected.
            Dim fil As New Filter(FilterUnionOperator.Or)
            ' DBNull is tested first here and Nothing second, so the cast only ever sees a real
            ' value.
            If Not IsDBNull(FwiEmpresaConsolidacion.Value) Then
                Dim idEmpresa As Guid = Nothing
                If Not FwiEmpresaConsolidacion.Value Is Nothing Then
                    idEmpresa = CType(FwiEmpresaConsolidacion.Value, Guid)
                End If

                If Not idEmpresa.Equals(Guid.Empty) Then
                    fil.Add(New GuidFilterItem("IDBBDDConsolidacion", FilterOperator.Equal, FwiEmpresaConsolidacion.Value))
                    Dim fNull As New Filter
                    fNull.Add(New IsNullFilterItem("IDBBDDConsolidacion"))
                    fNull.Add(New StringFilterItem("IDEmpresaConsolidacion", FilterOperator.Equal, FwiEmpresaConsolidacion.Text))
                    fil.Add(fNull)
                    e.Filter.Add(fil)
                End If
            End If

            ' As in limited mode, the year equality filter is always added.
            e.Filter.Add("IDEjercicioConsolidacion", FilterOperator.Equal, fwiEjercicioConsolidacion.Text, FilterType.String)
        End If
    End Sub


    ''' <summary>
    ''' Resetting both consolidation fields to DBNull means the next query adds no company group and
    ''' compares the year against empty text.
    ''' </summary>
    Private Sub CIDiarioConsolidacion_FilterClearing(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.FilterClearing
        Me.FwiEmpresaConsolidacion.Value = DBNull.Value
        Me.fwiEjercicioConsolidacion.Value = DBNull.Value
    End Sub

    Private Sub CIDiarioAnalitico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Params is expected to be a Hashtable; any other type fails the CType cast on Load.
        If Not Params Is Nothing Then
            Me.CargarFiltros(CType(Params, Hashtable))
        End If
    End Sub

    ''' <summary>
    ''' Each key is optional, and an absent key leaves its control unchanged. Keys map to controls
    ''' by position of meaning, for example "ImpDesde" to fwiImpApunteDesde and "Desc" to
    ''' fwiDescApunte. Asiento and Desc values are set through Text; the others go through Value.
    ''' </summary>
    Private Sub CargarFiltros(ByVal has As Hashtable)

        If has.Contains("Checked") Then
            ' Setting this first decides whether the later query runs in limited mode and so needs
            ' a criterion.
            ChkLimitarResul.Checked = CType(has("Checked"), Boolean)
        End If
        If has.Contains("CuentaDesde") Then
            fwiCuentaDesde.Value = CType(has("CuentaDesde"), Object)
        End If
        If has.Contains("CuentaHasta") Then
            fwiCuentaHasta.Value = CType(has("CuentaHasta"), Object)
        End If
        If has.Contains("FechaDesde") Then
            fwiFechaDesde.Value = CType(has("FechaDesde"), Object)
        End If
        If has.Contains("FechaHasta") Then
            fwiFechaHasta.Value = CType(has("FechaHasta"), Object)
        End If
        If has.Contains("AsientoDesde") Then
            fwiAsientoDesde.Text = CType(has("AsientoDesde"), String)
        End If
        If has.Contains("AsientoHasta") Then
            fwiAsientoHasta.Text = CType(has("AsientoHasta"), String)
        End If
        If has.Contains("ImpDesde") Then
            fwiImpApunteDesde.Value = CType(has("ImpDesde"), Object)
        End If
        If has.Contains("ImpHasta") Then
            fwiImpApunteHasta.Value = CType(has("ImpHasta"), Object)
        End If
        If has.Contains("Desc") Then
            fwiDescApunte.Text = CType(has("Desc"), String)
        End If
        If has.Contains("Tipo") Then
            fwiIDTipoApunte.Value = CType(has("Tipo"), Object)
        End If
        If has.Contains("Moneda") Then
            fwiMoneda.Value = CType(has("Moneda"), Object)
        End If
        If has.Contains("TipoGeneracion") Then
            fwiTipoGeneracion.Value = CType(has("TipoGeneracion"), Object)
        End If
    End Sub

End Class
End Namespace
