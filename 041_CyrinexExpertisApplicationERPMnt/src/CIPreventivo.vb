' A query form for preventive maintenance plans. On load it fills the time-unit lists, and each
' query gets filters built from the search controls, including an inclusive date range on
' FechaUltima. Before a report is designed, a revision dialog collects the values for the report's
' formulas, or cancels the report.
Option Compare Text

Public Class CIPreventivo

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub AgregarEnumerados()
        ' The grid column and the combo both read the same enumeration, so a time unit chosen in
        ' the combo matches the values the grid shows.
        Engine.UI.EnumData.PopulateValueList("enumstdUdTiempo", Me.Grid.Columns("UDTiempo"))
        Me.CmbUdTiempo.DataSource = Cyrinex.Expertis.Engine.UI.EnumData.EnumView("enumstdUdTiempo")
    End Sub

    Private Sub AgregarFiltros(ByVal e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs)
        e.Filter.Add("IDPreventivo", Expertis.Engine.FilterOperator.Equal, Me.AdvPreventivo.Text, Expertis.Engine.FilterType.String)
        e.Filter.Add("IDActivo", Expertis.Engine.FilterOperator.Equal, Me.AdvActivo.Text, Expertis.Engine.FilterType.String)
        e.Filter.Add("IDCentroCoste", Expertis.Engine.FilterOperator.Equal, Me.AdvCentroCoste.Text, Expertis.Engine.FilterType.String)
        e.Filter.Add("IDClaseActivo", Expertis.Engine.FilterOperator.Equal, Me.AdvClaseActivo.Text, Expertis.Engine.FilterType.String)
        e.Filter.Add("IDZona", Expertis.Engine.FilterOperator.Equal, Me.AdvZona.Text, Expertis.Engine.FilterType.String)
        ' Time-unit values are compared as strings, the same way as the text boxes above.
        e.Filter.Add("UDTiempo", Expertis.Engine.FilterOperator.Equal, Me.CmbUdTiempo.Value, Expertis.Engine.FilterType.String)
        ' Both date bounds are inclusive, so a plan whose FechaUltima equals the Desde or Hasta value
        ' is kept in the list.
        e.Filter.Add("FechaUltima", Expertis.Engine.FilterOperator.GreaterThanOrEqual, Me.ClbFechaUltimaDesde.Value, Expertis.Engine.FilterType.DateTime)
        e.Filter.Add("FechaUltima", Expertis.Engine.FilterOperator.LessThanOrEqual, Me.ClbFechaUltimaHasta.Value, Expertis.Engine.FilterType.DateTime)
    End Sub

    Private Sub CIPreventivo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The enumeration lookup runs only at runtime, not while the form is open in the designer.
        If Me.DesignMode = False Then
            Me.AgregarEnumerados()
        End If
    End Sub

    Private Sub CIPreventivo_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' Filters are added to the same event arguments the query receives, so they apply to this
        ' execution.
        Me.AgregarFiltros(e)
    End Sub

    Private Sub CIPreventivo_SetReportDesignObjects(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDesignObjectsEventArgs) Handles MyBase.SetReportDesignObjects
        Dim objFrmRevision As New FrmRevision

        If objFrmRevision.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            e.Formulas("FechaRevision").Text = CStr(objFrmRevision.FechaRevision)
            e.Formulas("RealizadoPor").Text = objFrmRevision.Operario
            e.Formulas("Revision").Text = objFrmRevision.Revision
        Else
            ' If the dialog is closed without OK, the report is cancelled, so it never runs with
            ' blank formulas.
            e.Cancel = True
        End If
        ' The dialog is disposed only after its values have been copied into the formulas.
        objFrmRevision.Dispose()

    End Sub

End Class
