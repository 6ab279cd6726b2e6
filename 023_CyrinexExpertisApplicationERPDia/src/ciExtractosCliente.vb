' Shows the ledger statement of one customer for one fiscal year in a grid, and lets the user step
' through customers. On load the fiscal year for today's date goes into the year field, and a grid
' action is registered that opens the journal entry of the selected row. When a query runs and the
' date and amount fields pass validation, RefrescarGrid builds a filter from those fields and
' sends it, with the customer, year and dates, to the ExtractoCuentaFechasClteProv business task.
' The four navigation buttons pick another customer code from tbMaestroCliente and then call
' Execute. The report handler passes the customer and dates to the report only when the grid holds
' rows.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.GeneralFunc
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class CIExtractosCliente

    ''' <summary>
    ''' Fiscal year that the business layer returns for today's date; LoadDatos sets it once and
    ''' copies it into fwiIdEjercicio.
    ''' </summary>
    Private mstrIdEjercicioPredeterminado As String

#Region " Constructores "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region


#Region " Métodos privados "

    ''' <summary>
    ''' Uses the IDEjercicio and NAsiento columns of the current grid row, so the grid's data must
    ''' carry both columns.
    ''' </summary>
    Private Sub AccionGridVerDiarioContable()
        ExtractosGeneral.AbrirDiarioContable(Me.Grid.Value("IDEjercicio"), Me.Grid.Value("NAsiento"))
    End Sub

    Private Sub RefrescarGrid()

        ' A query needs both a customer and a fiscal year; without either, the grid is bound to an
        ' empty result from vNegExtracto instead.
        If Length(Me.advCliente.Text) > 0 And Length(Me.fwiIdEjercicio.Text) > 0 Then
            Dim objResultado As Business.Financiero.DiarioContable.DataExtractoCuenta
            Dim dtbConsulta As DataTable
            Dim objFiltroConsulta As CIMntoFilter
            Try
                objFiltroConsulta = New CIMntoFilter
                ' The filter holds only the amount and date conditions; customer, year and type
                ' travel as separate properties of the request object.
                ConstruirFiltroConsulta(objFiltroConsulta)

                objResultado = New Business.Financiero.DiarioContable.DataExtractoCuenta
                objResultado.IDEjercicio = Me.fwiIdEjercicio.Text
                objResultado.IDClteProv = Me.advCliente.Text
                objResultado.Tipo = Business.Financiero.DiarioContable.enumTipoUsuario.Cliente
                ' A date field that does not parse as a date leaves FechaDesde or FechaHasta at
                ' its default rather than throwing.
                If IsDate(Me.cFechaDesde.Value) Then _
                     objResultado.FechaDesde = CDate(Me.cFechaDesde.Value)
                If IsDate(Me.cFechaHasta.Value) Then _
                     objResultado.FechaHasta = CDate(Me.cFechaHasta.Value)
                objResultado.Filtro = objFiltroConsulta.InnerFilter
                ' Obtener los datos
                dtbConsulta = ExpertisApp.ExecuteTask(Of Business.Financiero.DiarioContable.DataExtractoCuenta, DataTable) _
                                                      (AddressOf Business.Financiero.DiarioContable.ExtractoCuentaFechasClteProv, objResultado)
                Me.Grid.DataSource = dtbConsulta
                BindEditEvents(dtbConsulta)

            Catch ex As Exception
                ' On any failure the grid is emptied and the exception text is shown as an
                ' information message, so no stale rows remain visible.
                Me.Grid.DataSource = Nothing
                ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try

        Else
            Me.Grid.DataSource = (New Engine.BE.DataEngine).Filter("vNegExtracto", New NoRowsFilterItem)
        End If

    End Sub

    ''' <summary>
    ''' Appends conditions to the filter object it receives and never replaces it; a Nothing filter
    ''' is ignored.
    ''' </summary>
    Private Sub ConstruirFiltroConsulta(ByRef objFilterResult As CIMntoFilter)
        If Not (objFilterResult Is Nothing) Then
            ' The amount bounds compare the absolute value of ImpApunteA, so a lower bound of 100
            ' keeps entries of 150 and -150 but drops 50 and -50. A bound that is empty or zero
            ' adds no condition.
            If (Nz(Me.txtImporteDesde.Value, 0) <> 0) Then
                objFilterResult.Add("iif(ImpApunteA>=0,ImpApunteA,ImpApunteA*(-1))", FilterOperator.GreaterThanOrEqual, Me.txtImporteDesde.Value, FilterType.Numeric)
            End If

            If (Nz(Me.txtImporteHasta.Value, 0) <> 0) Then
                objFilterResult.Add("iif(ImpApunteA>=0,ImpApunteA,ImpApunteA*(-1))", FilterOperator.LessThanOrEqual, Me.txtImporteHasta.Value, FilterType.Numeric)
            End If

            objFilterResult.Add("FechaApunte", FilterOperator.GreaterThanOrEqual, Me.cFechaDesde.Value, FilterType.DateTime)
            objFilterResult.Add("FechaApunte", FilterOperator.LessThanOrEqual, Me.cFechaHasta.Value, FilterType.DateTime)
        End If
    End Sub

    Private Sub LoadDatos()
        ' Fills the fiscal year for today through a business task.
        mstrIdEjercicioPredeterminado = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf Business.Financiero.EjercicioContable.Predeterminado, Today)
        Me.fwiIdEjercicio.Text = mstrIdEjercicioPredeterminado
    End Sub

    Private Sub ActivaDesactivaBotones(ByVal blnEnabled As Boolean)
        Me.cmbAnterior.Enabled = blnEnabled
        Me.cmbPrimero.Enabled = blnEnabled
        Me.cmbSiguiente.Enabled = blnEnabled
        Me.cmbUltimo.Enabled = blnEnabled
    End Sub

    ''' <summary>
    ''' Reads a single IDCliente from tbMaestroCliente, with the filter and sort order chosen by the
    ''' button. With codes A01, A05 and B10 and A05 shown, Anterior finds A01, Siguiente finds B10,
    ''' Primero finds A01 and Ultimo finds B10. Siguiente with no customer entered sorts descending
    ''' and lands on the last code.
    ''' </summary>
    Private Sub NavegarRegistros(ByVal intBotonNavegacion As ExtractosGeneral.enumBarraNavegacion)
        Me.Cursor = Cursors.WaitCursor
        Dim dtrConsulta As DataTable
        Dim objFiltroRegistros As New Engine.Filter
        Dim strOrden As String = String.Empty
        Select Case intBotonNavegacion
            Case ExtractosGeneral.enumBarraNavegacion.Primero
                strOrden = "IDCliente"
            Case ExtractosGeneral.enumBarraNavegacion.Anterior
                If Length(Me.advCliente.Text) > 0 Then
                    objFiltroRegistros.Add(New StringFilterItem("IDCliente", FilterOperator.SmallerThan, Me.advCliente.Text))
                    strOrden = "IDCliente DESC"
                End If
            Case ExtractosGeneral.enumBarraNavegacion.Siguiente
                If Length(Me.advCliente.Text) > 0 Then
                    objFiltroRegistros.Add(New StringFilterItem("IDCliente", FilterOperator.GreaterThan, Me.advCliente.Text))
                    strOrden = "IDCliente"
                Else
                    strOrden = "IDCliente DESC"
                End If
            Case ExtractosGeneral.enumBarraNavegacion.Ultimo
                strOrden = "IDCliente DESC"
        End Select
        dtrConsulta = New Engine.BE.DataEngine().Filter("tbMaestroCliente", objFiltroRegistros, "TOP 1 IDCliente", strOrden)
        ' When no row matches, for example Siguiente on the last code, the customer field keeps
        ' its value.
        If dtrConsulta.Rows.Count > 0 Then _
           Me.advCliente.Text = dtrConsulta.Rows(0)("IDCliente")
        ' The query runs again even when the customer did not change.
        Me.Execute()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Diario Contable", AddressOf AccionGridVerDiarioContable)
    End Sub

#End Region

#Region " Métodos sobreescritos "

    ''' <summary>
    ''' The grid refreshes only when ValidarDatos accepts the dates, passed as text, and the two
    ''' amounts.
    ''' </summary>
    Private Sub CIExtractosCliente_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' Concatenating String.Empty turns a DBNull date into an empty string before validation.
        If ExtractosGeneral.ValidarDatos(Me.cFechaDesde.Value & String.Empty, Me.cFechaHasta.Value & String.Empty, Me.txtImporteDesde.Value, Me.txtImporteHasta.Value) Then
            Me.RefrescarGrid()
        End If
    End Sub

    Private Sub CIExtractosCliente_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skips the business calls while the form is open in the designer.
        If Not Me.DesignMode Then
            LoadDatos()
            LoadGridActions()
            ActivaDesactivaBotones(True)
        End If
    End Sub

    Private Sub cFechaDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cFechaDesde.Validated
    End Sub

    Private Sub cFechaHasta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cFechaHasta.Validated
    End Sub

#End Region
#Region "Posicionamiento de registros"

    ''' <summary>
    ''' Every navigation button runs the same ValidarDatos check before it moves to another
    ''' customer.
    ''' </summary>
    Private Sub cmbPrimero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPrimero.Click
        If ExtractosGeneral.ValidarDatos(Me.cFechaDesde.Value & String.Empty, Me.cFechaHasta.Value & String.Empty, Me.txtImporteDesde.Value, Me.txtImporteHasta.Value) Then
            NavegarRegistros(ExtractosGeneral.enumBarraNavegacion.Primero)
        End If
    End Sub

    Private Sub cmbAnterior_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAnterior.Click
        If ExtractosGeneral.ValidarDatos(Me.cFechaDesde.Value & String.Empty, Me.cFechaHasta.Value & String.Empty, Me.txtImporteDesde.Value, Me.txtImporteHasta.Value) Then
            NavegarRegistros(ExtractosGeneral.enumBarraNavegacion.Anterior)
        End If
    End Sub

    Private Sub cmbSiguiente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSiguiente.Click
        If ExtractosGeneral.ValidarDatos(Me.cFechaDesde.Value & String.Empty, Me.cFechaHasta.Value & String.Empty, Me.txtImporteDesde.Value, Me.txtImporteHasta.Value) Then
            NavegarRegistros(ExtractosGeneral.enumBarraNavegacion.Siguiente)
        End If
    End Sub

    Private Sub cmbUltimo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUltimo.Click
        If ExtractosGeneral.ValidarDatos(Me.cFechaDesde.Value & String.Empty, Me.cFechaHasta.Value & String.Empty, Me.txtImporteDesde.Value, Me.txtImporteHasta.Value) Then
            NavegarRegistros(ExtractosGeneral.enumBarraNavegacion.Ultimo)
        End If
    End Sub
#End Region

    Private Sub CIExtractosCliente_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterClearing
        ' Clearing the filter also clears both date limits, so the next query has no date range
        ' unless the user enters one.
        Me.cFechaDesde.Value = DBNull.Value
        Me.cFechaHasta.Value = DBNull.Value
    End Sub

    Private Sub CIExtractos_SetReportDesignObjects(ByVal sender As Object, ByVal e As ReportDesignObjectsEventArgs) Handles MyBase.SetReportDesignObjects
        ' Cancels the report when there is no data source or it has no rows, and tells the user to
        ' check the customer.
        If Me.Grid.DataSource Is Nothing OrElse CType(Me.Grid.DataSource, DataTable).Rows.Count = 0 Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("Asegúrese que el Cliente existe y que hay datos para ese Cliente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            e.Formulas("IDCliente").Text = Me.advCliente.Text
            e.Formulas("DescCliente").Text = Me.ulbDescCliente.Text
            ' Dates are sent as text; an empty date becomes an empty string.
            e.Formulas("FechaDesde").Text = Me.cFechaDesde.Value & String.Empty
            e.Formulas("FechaHasta").Text = Me.cFechaHasta.Value & String.Empty
        End If
    End Sub

End Class
End Namespace
