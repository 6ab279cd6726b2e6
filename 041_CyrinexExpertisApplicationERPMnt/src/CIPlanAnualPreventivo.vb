' Queries an annual preventive-maintenance plan and shows it in a grid, then prepares its report.
' On load, one enumeration fills both the grid's period-type column and the period-type filter.
' When a query runs, a year is required; the search controls become filters, and these go with the
' year to a business task whose returned DataTable becomes the grid source. Before the report is
' designed, a revision dialog supplies values for the report formulas, or the report is cancelled.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class CIPlanAnualPreventivo

#Region "Declaraciones"
#Region "Declaraciones de eventos"
    Public Sub New()
        MyBase.New()


        ' Llamada requerida por el diseñador.
        InitializeComponent()

    End Sub
#End Region

   
#End Region
#Region "Metodos privados"
    ''' <summary>
    ''' Each search control becomes one condition: numeric equality for cost centre, asset and
    ''' preventive, and string equality for period type and period text.
    ''' </summary>
    Private Sub AgregarFiltros(ByRef e As QueryExecutingEventArgs)
        Dim oTable As DataTable
        e.Filter.Add("IDCentroCoste", FilterOperator.Equal, Me.advCentroCoste.Value, FilterType.Numeric)
        e.Filter.Add("IDActivo", FilterOperator.Equal, Me.advActivo.Value, FilterType.Numeric)
        e.Filter.Add("IDPreventivo", FilterOperator.Equal, Me.advPreventivo.Value, FilterType.Numeric)

        ' Two conditions per date field give an inclusive from–to range on FechaInicio and on
        ' FechaUltima.
        e.Filter.Add("FechaInicio", FilterOperator.GreaterThanOrEqual, Me.ClbFechaInicioDesde.Value, FilterType.Date)
        e.Filter.Add("FechaInicio", FilterOperator.LessThanOrEqual, Me.ClbFechaInicioHasta.Value, FilterType.Date)
        e.Filter.Add("FechaUltima", FilterOperator.GreaterThanOrEqual, Me.ClbFechaUltimaDesde.Value, FilterType.Date)
        e.Filter.Add("FechaUltima", FilterOperator.LessThanOrEqual, Me.ClbFechaUltimaHasta.Value, FilterType.Date)
        e.Filter.Add("TipoPeriodo", FilterOperator.Equal, Me.CmbTipoPeriodo.Value, FilterType.String)
        e.Filter.Add("Periodo", FilterOperator.Equal, Me.txtPeriodo.Text, FilterType.String)

        'Lanzamos la consulta 
        Dim bfParameter As New Cyrinex.Expertis.Business.Mnto.PreventivoActivo.DataPlanAnualPreventivo
        ' Reached only when the year text is non-empty; text that is not a whole number is
        ' refused with a message, as an empty year is.
        Dim iAño As Integer
        If Not Integer.TryParse(Me.txtAño.Text, iAño) Then
            ExpertisApp.GenerateMessage("El Campo Año no es válido.", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        bfParameter.Año = iAño
        ' Fil carries the filter built above, so the task applies the screen criteria along with
        ' the parsed year.
        bfParameter.Fil = e.Filter.InnerFilter

        oTable = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Mnto.PreventivoActivo.DataPlanAnualPreventivo, DataTable)(AddressOf Cyrinex.Expertis.Business.Mnto.PreventivoActivo.PlanAnualPreventivo, bfParameter)
        ' The table goes through BindEditEvents before it is assigned to the grid.
        BindEditEvents(oTable)

        Me.Grid.DataSource = oTable

    End Sub
    ''' <summary>
    ''' Sharing "enumcpPeriodo" keeps the grid column's value list and the filter combo's choices
    ''' the same.
    ''' </summary>
    Private Sub LoadEnumerados()
        Cyrinex.Expertis.Engine.UI.EnumData.PopulateValueList("enumcpPeriodo", Grid.Columns.Item("TipoPeriodo"))

        Me.CmbTipoPeriodo.DataSource = Cyrinex.Expertis.Engine.UI.EnumData.EnumView("enumcpPeriodo")
    End Sub
#End Region

#Region "Manejadores de eventos"
    Private Sub CIPlanAnualPreventivo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadEnumerados()
    End Sub
    Private Sub CIPlanAnualPreventivo_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' Only non-empty year text reaches AgregarFiltros, where it is also checked for being a
        ' whole number.
        If Length(Me.txtAño.Text) > 0 Then
            AgregarFiltros(e)
        Else
            ExpertisApp.GenerateMessage("El Campo Año es obligatorio.", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub CIPreventivo_SetReportDesignObjects(ByVal sender As Object, ByVal e As ReportDesignObjectsEventArgs) Handles Me.SetReportDesignObjects
        ' Using disposes the dialog once its values have been read into the formulas.
        Using FrmRevision As New FrmRevision
        If FrmRevision.ShowDialog = DialogResult.OK Then
            e.Formulas("Año").Text = Me.txtAño.Text
            ' FechaRevision is turned into text with CStr, so its format follows the current
            ' culture.
            e.Formulas("FechaRevision").Text = CStr(FrmRevision.FechaRevision)
            e.Formulas("RealizadoPor").Text = FrmRevision.Operario
            e.Formulas("Revision").Text = FrmRevision.Revision
        Else
            e.Cancel = True
        End If
        End Using
    End Sub

#End Region
End Class
