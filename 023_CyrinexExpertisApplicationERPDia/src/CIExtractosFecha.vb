' Shows an account's ledger statement over a date range in an editable grid, filtered by account,
' dates and absolute entry amount, and lets the user step through the accounts of the default
' fiscal year. Load fills a one-year date range and caches the default year and auxiliary digit
' count, which the account search filter, code padding, validation and navigation all reuse.
' Queries and navigation buttons first pass ExtractosGeneral.ValidarDatos. RefrescarGrid then
' builds a CIMntoFilter and runs ExtractoCuentaFechas as a task, binding the returned DataTable.
' UpdateData saves edited rows, and mblnNavigating tells it a navigation is under way.
Option Compare Text
Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.UI

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class CIExtractosFecha

    Inherits Cyrinex.Expertis.Engine.UI.CIMnto
    ''' <summary>
    ''' Auxiliary-code digit count of the default year, filled in LoadDatos; used by the search
    ''' filter, by PuntoPorCero padding and by the existence check.
    ''' </summary>
    Private mintDigitosAuxiliar As Integer
    ''' <summary>
    ''' Default fiscal year for today, resolved once in LoadDatos; while it is empty,
    ''' advIdCuenta_Validated skips the existence check.
    ''' </summary>
    Private mstrIdEjercicioPredeterminado As String
    ''' <summary>
    ''' True only while NavegarRegistros is inside UpdateData, so UpdateData asks before saving and
    ''' leaves the reload to the navigation.
    ''' </summary>
    Protected mblnNavigating As Boolean

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#End Region

#Region "Grid"

    ''' <summary>
    ''' Saves pending edits before the account changes, because Execute afterwards rebinds the grid
    ''' and unsaved changes would be lost.
    ''' </summary>
    Private Sub NavegarRegistros(ByVal intBotonNavegacion As ExtractosGeneral.enumBarraNavegacion)
        'Navega por los codigos de planes contable de la misma empresa y ejercicio(el predeterminado)
        Me.Cursor = Cursors.WaitCursor
        ' The flag is set around UpdateData so it asks the user and skips its own Execute;
        ' NavegarRegistros calls Execute once the new account code is in place.
        If RecordsState = Engine.UI.RecordsState.Modified Then
            mblnNavigating = True
            UpdateData()
            mblnNavigating = False
        End If
        ' Appending String.Empty turns a Nothing text into an empty string before it is passed as
        ' the current account.
        advIdCuenta.Text = ExtractosGeneral.NavegarPlanContable(intBotonNavegacion, mstrIdEjercicioPredeterminado, advIdCuenta.Text & String.Empty)
        Execute()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The four navigation buttons are always switched together.
    ''' </summary>
    Private Sub ActivaDesactivaBotones(ByVal blnEnabled As Boolean)
        cmbAnterior.Enabled = blnEnabled
        cmbPrimero.Enabled = blnEnabled
        cmbSiguiente.Enabled = blnEnabled
        cmbUltimo.Enabled = blnEnabled
    End Sub

    Private Sub cFechaDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cFechaDesde.Validated
        'Comprobacion de fechas 
        'Cuando el usuario pone una fecha desde anula el navegador
        Dim intAux As Integer
        ' Navigation is enabled only when both dates are non-empty; clearing either one disables
        ' all four buttons.
        If Engine.Global.Length(Me.cFechaDesde.Value) > 0 AndAlso Engine.Global.Length(Me.cFechaHasta.Value) > 0 Then
            intAux = 1
        Else
            intAux = 0
        End If
        If intAux Then
            'active barra de botones si estan mal los campos de las fechas
            ActivaDesactivaBotones(True)
        Else
            'Desactiva el navegador si estan mal los campos de las fechas
            ActivaDesactivaBotones(False)
        End If
    End Sub

    ''' <summary>
    ''' Same rule as cFechaDesde_Validated, so the button state does not depend on which date field
    ''' was left last.
    ''' </summary>
    Private Sub cFechaHasta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cFechaHasta.Validated
        'Comprobacion de fechas 
        'Cuando el usuario pone una fecha desde anula el navegador
        Dim intAux As Integer
        If Engine.Global.Length(Me.cFechaDesde.Value) > 0 AndAlso Engine.Global.Length(Me.cFechaHasta.Value) > 0 Then
            intAux = 1
        Else
            intAux = 0
        End If
        If intAux Then
            'active barra de botones si estan mal los campos de las fechas
            ActivaDesactivaBotones(True)
        Else
            'Desactiva el navegador si estan mal los campos de las fechas
            ActivaDesactivaBotones(False)
        End If
    End Sub


    Private Sub LoadGridActions()
        ' Adds a grid action that opens the journal entry of the current row.
        Me.Grid.Actions.Add("Abrir Diario Contable", AddressOf AccionGridVerDiarioContable)
    End Sub

    Private Sub AccionGridVerDiarioContable()
        ' Reads the bound table's IDEjercicio and NAsiento columns of the current row.
        ExtractosGeneral.AbrirDiarioContable(Me.Grid.Value("IDEjercicio"), Me.Grid.Value("NAsiento"))
    End Sub

#End Region

    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        ' Only data rows are styled; a negative amount such as -150 in any of the six amount
        ' columns gets FormatStyle1, while 0 or positive values keep the default style.
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            If e.Row.Cells("ImpDebeA").Value < 0 Then e.Row.Cells("ImpDebeA").FormatStyle = Grid.FormatStyles("FormatStyle1")
            If e.Row.Cells("ImpHaberA").Value < 0 Then e.Row.Cells("ImpHaberA").FormatStyle = Grid.FormatStyles("FormatStyle1")
            If e.Row.Cells("SaldoA").Value < 0 Then e.Row.Cells("SaldoA").FormatStyle = Grid.FormatStyles("FormatStyle1")
            If e.Row.Cells("ImpDebeB").Value < 0 Then e.Row.Cells("ImpDebeB").FormatStyle = Grid.FormatStyles("FormatStyle1")
            If e.Row.Cells("ImpHaberB").Value < 0 Then e.Row.Cells("ImpHaberB").FormatStyle = Grid.FormatStyles("FormatStyle1")
            If e.Row.Cells("SaldoB").Value < 0 Then e.Row.Cells("SaldoB").FormatStyle = Grid.FormatStyles("FormatStyle1")
        End If
    End Sub

    Private Sub CIExtractosFecha_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' The grid is refreshed only when ValidarDatos accepts the dates and amount bounds;
        ' otherwise the previous contents stay.
        If ExtractosGeneral.ValidarDatos(cFechaDesde.Value & String.Empty, cFechaHasta.Value & String.Empty, txtImporteDesde.Value, txtImporteHasta.Value) Then RefrescarGrid()
    End Sub

    Private Sub CIExtractosFecha_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipped at design time because LoadDatos runs business tasks and LoadGridActions needs
        ' the live grid.
        If Not Me.DesignMode() Then
            LoadDatos()
            LoadGridActions()
        End If
    End Sub

    Private Sub CIExtractosFecha_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterClearing
        ' Setting DBNull empties both dates, so the RefrescarGrid that follows in FilterCleared
        ' takes its empty-result branch.
        cFechaDesde.Value = DBNull.Value
        cFechaHasta.Value = DBNull.Value
    End Sub

    Private Sub CIExtractosFecha_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        RefrescarGrid()
    End Sub

    Private Sub advIdCuenta_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles advIdCuenta.SetPredefinedFilter
        ' Limits the account search to the default year, then adds an OR group that accepts either
        ' an auxiliary account or a code whose length equals the auxiliary digit count.
        e.Filter.Add("IDEjercicio", FilterOperator.Equal, mstrIdEjercicioPredeterminado, FilterType.String)
        'Filtro por si se dan de alta cuentas de 2 digitos
        '************************************************************
        'En versiones posteriores, cambia la propiedad Auxiliar ya que los codigos no tienen que empezar todos por cero
        Dim LogicalFilter As New Engine.Filter(FilterUnionOperator.Or)
        LogicalFilter.Add(New Engine.BooleanFilterItem("Auxiliar", FilterOperator.Equal, True))
        ' With 8 auxiliary digits, an 8-character code is offered even if its Auxiliar flag is
        ' False.
        LogicalFilter.Add(New Engine.NumberFilterItem("LEN(IDCContable)", FilterOperator.Equal, mintDigitosAuxiliar))
        e.Filter.Add(LogicalFilter)
    End Sub

    Private Sub advIdCuenta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles advIdCuenta.Validated
        If Length(mstrIdEjercicioPredeterminado) > 0 Then
            If Length(advIdCuenta.Text) > 0 Then ExtractosGeneral.ExisteCuentaEnEjercicio(mstrIdEjercicioPredeterminado, advIdCuenta.Text, mintDigitosAuxiliar)
        End If
    End Sub

    Private Sub advIdCuenta_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles advIdCuenta.Validating
        ' Validating runs before Validated, so the existence check in advIdCuenta_Validated sees
        ' the code already expanded by PuntoPorCero.
        If Length(advIdCuenta.Text) > 0 Then advIdCuenta.Text = CommonClasses.CommonMembers.PuntoPorCero(advIdCuenta.Text, mintDigitosAuxiliar, mstrIdEjercicioPredeterminado)
    End Sub

    Private Sub cmbPrimero_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPrimero.Click
        If ExtractosGeneral.ValidarDatos(cFechaDesde.Value & String.Empty, cFechaHasta.Value & String.Empty, txtImporteDesde.Value, txtImporteHasta.Value) Then NavegarRegistros(ExtractosGeneral.enumBarraNavegacion.Primero)
    End Sub

    Private Sub cmbAnterior_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAnterior.Click
        If ExtractosGeneral.ValidarDatos(cFechaDesde.Value & String.Empty, cFechaHasta.Value & String.Empty, txtImporteDesde.Value, txtImporteHasta.Value) Then NavegarRegistros(ExtractosGeneral.enumBarraNavegacion.Anterior)
    End Sub

    Private Sub cmbSiguiente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSiguiente.Click
        If ExtractosGeneral.ValidarDatos(cFechaDesde.Value & String.Empty, cFechaHasta.Value & String.Empty, txtImporteDesde.Value, txtImporteHasta.Value) Then NavegarRegistros(ExtractosGeneral.enumBarraNavegacion.Siguiente)
    End Sub

    Private Sub cmbUltimo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUltimo.Click
        If ExtractosGeneral.ValidarDatos(cFechaDesde.Value & String.Empty, cFechaHasta.Value & String.Empty, txtImporteDesde.Value, txtImporteHasta.Value) Then NavegarRegistros(ExtractosGeneral.enumBarraNavegacion.Ultimo)
    End Sub

    Private Sub RefrescarGrid()
        ' A query needs the account label and both dates to be non-empty; And evaluates all three
        ' checks.
        If Length(lblIdCuenta.Text) > 0 And _
            Length(cFechaDesde.Value) > 0 And _
            Length(cFechaHasta.Value) > 0 Then
            Dim objFilter As New Engine.UI.CIMntoFilter
            ConstruirFiltroConsulta(objFilter)
            Dim DataExtractoCuenta As New Business.Financiero.DiarioContable.DataExtractoCuenta(cFechaDesde.Value, cFechaHasta.Value, advIdCuenta.Text)
            ' The business task receives the date range and account in its constructor and the
            ' amount and date conditions through Filtro.
            DataExtractoCuenta.Filtro = objFilter.InnerFilter
            Dim dt As DataTable
            dt = Engine.UI.ExpertisApp.ExecuteTask(Of Business.Financiero.DiarioContable.DataExtractoCuenta, DataTable)(AddressOf Business.Financiero.DiarioContable.ExtractoCuentaFechas, DataExtractoCuenta)
            Grid.DataSource = dt
            BindEditEvents(dt)
        Else
            ' Without the required inputs, the grid is bound to an empty vNegExtracto result from
            ' NoRowsFilterItem, so it clears.
            Grid.DataSource = New Engine.BE.DataEngine().Filter("vNegExtracto", New Engine.NoRowsFilterItem(), Nothing, Nothing, False, False)
        End If
    End Sub

    Private Sub ConstruirFiltroConsulta(ByRef objFilterResult As Engine.UI.CIMntoFilter)
        If Not objFilterResult Is Nothing Then
            ' Amount bounds compare the absolute value of ImpApunteA: an entry of -250 is tested
            ' as 250 and passes a range of 100 to 300. A bound that Nz maps to 0 adds no
            ' condition.
            If Nz(txtImporteDesde.Value, 0) <> 0 Then objFilterResult.Add("iif(ImpApunteA>=0,ImpApunteA,ImpApunteA*(-1))", FilterOperator.GreaterThanOrEqual, txtImporteDesde.Value, FilterType.Numeric)
            If Nz(txtImporteHasta.Value, 0) <> 0 Then objFilterResult.Add("iif(ImpApunteA>=0,ImpApunteA,ImpApunteA*(-1))", FilterOperator.LessThanOrEqual, txtImporteHasta.Value, FilterType.Numeric)
            ' Both date bounds are inclusive.
            objFilterResult.Add("FechaApunte", FilterOperator.GreaterThanOrEqual, cFechaDesde.Value, FilterType.DateTime)
            objFilterResult.Add("FechaApunte", FilterOperator.LessThanOrEqual, cFechaHasta.Value, FilterType.DateTime)
        End If
    End Sub

    Private Sub LoadDatos()
        cFechaDesde.Value = DateAdd(DateInterval.Year, -1, Today.Date)
        cFechaHasta.Value = Today.Date
        ' The year is resolved before the digit count because GetNDigitosAuxiliar takes that year
        ' as its input.
        mstrIdEjercicioPredeterminado = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf Business.Financiero.EjercicioContable.Predeterminado, Today)
        mintDigitosAuxiliar = ExpertisApp.ExecuteTask(Of String, Integer)(AddressOf Business.Financiero.EjercicioContable.GetNDigitosAuxiliar, mstrIdEjercicioPredeterminado)
    End Sub

    Private Sub CIExtractos_SetReportDesignObjects(ByVal sender As Object, ByVal e As Engine.UI.ReportDesignObjectsEventArgs) Handles Me.SetReportDesignObjects
        ' Printing is cancelled with a message when nothing is bound or the bound table has no
        ' rows.
        If Me.Grid.DataSource Is Nothing OrElse CType(Me.Grid.DataSource, DataTable).Rows.Count = 0 Then
            CType(e, CancelEventArgs).Cancel = True
            ExpertisApp.GenerateMessage("Asegúrese que la Cuenta existe y que hay datos para esa Cuenta.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            e.Formulas("DescCuenta").Text = lblDescCuenta.Text
            e.Formulas("FechaDesde").Text = CStr(cFechaDesde.Value)
            e.Formulas("FechaHasta").Text = CStr(cFechaHasta.Value)
        End If
    End Sub

    Private Sub CIExtractosFecha_SetReportDataSource(ByVal sender As Object, ByVal e As Engine.UI.ReportDataSourceEventArgs) Handles Me.SetReportDataSource
        ' The report prints the DefaultView of the grid's bound DataTable, so it shows the same
        ' rows as the grid.
        e.DataSource = Me.Grid.DataSource.DefaultView
    End Sub

    Public Overrides Sub UpdateData(Optional ByVal EndCurrentEdit As Boolean = True)

        ' Ojo el DataTable se crea con los datos del origen
        Dim dt As DataTable = CType(Me.Grid.DataSource, DataTable)
        ' Only modified rows are copied into dtChanged; added or deleted rows are not part of what
        ' gets sent.
        Dim dtChanged As DataTable = dt.GetChanges(DataRowState.Modified)

        If dtChanged IsNot Nothing AndAlso dtChanged.Rows.Count > 0 Then
            If mblnNavigating AndAlso _
                        ExpertisApp.GenerateMessage("¿Desea guardar los cambios antes de cambiar de cuenta?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Call dtChanged.RejectChanges()
            End If
            ' The changed rows are passed to UpdateEntityDataTable under the table name
            ' DiarioContable.
            dtChanged.TableName = "DiarioContable"
            ExpertisApp.ExecuteTask(Of DataTable)(AddressOf Business.General.Comunes.UpdateEntityDataTable, dtChanged)
        End If
        ' Outside navigation the grid is reloaded here; during navigation NavegarRegistros calls
        ' Execute after changing the account.
        If Not mblnNavigating Then Call Execute()

    End Sub

End Class
End Namespace
