' Builds an interactive treasury-by-bank query screen: the user picks a date range and whether to
' include overdue items, a business task fills one row per own bank, and summary fields total
' those rows. Each query runs ConsultaInteractiva, which validates the dates, rebuilds and binds
' the grid, and then CalcularTotales, which reads the grid's column sums. mlngDecA is shared
' state: CalcularTotales loads it from the currency and the report handlers pass it on.
' Double-clicking a cell or a summary field opens a detail dialog, and an OK result reruns both
' steps. With Option Compare Text, string comparisons here ignore case, including the Select Case
' on column keys and report aliases.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Public Class CITesoreriaPorBanco
    Inherits CIMntoBase

    ''' <summary>
    ''' Number of decimals used to round every summary total. CalcularTotales sets it from the
    ''' currency's NDecimalesImp, or to 0 when no currency row is returned; the report subreports
    ''' receive the value from the last totals run.
    ''' </summary>
    Private mlngDecA As Long

    ''' <summary>
    ''' Report alias matched in both report handlers; only this alias receives the grid data and the
    ''' formulas.
    ''' </summary>
    Private cnDATABASEALIAS_TESORERIA_POR_BANCO As String = "TESB"

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' The inherited ExecuteActions control is hidden on this screen.
        ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

#End Region

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Establecemos el datasource del grid
        Grid.DataSource = CrearDtGrid()

        'configurar elementos del grid que no se han podido configurar en diseño
        ConfigurarGrid()

        'Configuramos las acciones del grid
        LoadGridActions()

        'Inicializamos los valores por defecto de los filtros de la pantalla
        LoadInitFilterCriteria()

    End Sub

    ''' <summary>
    ''' Returns an empty table with the grid's column layout. It is bound on load so the grid has
    ''' columns before any query, and each query passes a fresh copy into DatosCalcTesBanco.
    ''' </summary>
    Private Function CrearDtGrid() As DataTable
        Dim dt As New DataTable
        With dt.Columns
            .Add("DescBancoPropio", GetType(String))
            .Add("SaldoA", GetType(Double)) 'Saldo actual de la cuenta propia
            .Add("PagosAtrasados", GetType(Double)) 'Pagos pendientes de fecha anterior a la seleccionada
            .Add("CobrosAtrasados", GetType(Double)) 'Cobros pendientes de fecha anterior a la seleccionada
            .Add("PagosPeriodo", GetType(Double)) 'Pagos realizados en el periodo
            .Add("CobrosPeriodo", GetType(Double)) 'Cobros realizados en el periodo
            .Add("Remesas", GetType(Double)) 'Remesas en el periodo
            .Add("PagosTotales", GetType(Double)) 'Total pagos
            .Add("CobrosTotales", GetType(Double)) 'Total cobros
            .Add("Total", GetType(Double)) 'Total Tesoreria
            ' Holds the bank key for each row; AccionAbrirBanco and AbrirDetalle read it from the
            ' current grid row.
            .Add("IdBancoPropio", GetType(String))
        End With
        Return dt
    End Function

    ''' <summary>
    ''' This runs on load and after each query, so grid column visibility follows the checkbox
    ''' state used for the last query.
    ''' </summary>
    Private Sub ConfigurarGrid()
        With Grid
            If fwiAtrasos.Checked = True Then
                .Columns("PagosAtrasados").Visible = True
                .Columns("CobrosAtrasados").Visible = True
            Else
                .Columns("PagosAtrasados").Visible = False
                .Columns("CobrosAtrasados").Visible = False
            End If
        End With
    End Sub

    Private Sub LoadGridActions()
        ' Adds a grid action that opens the own-bank maintenance form for the selected row.
        Grid.Actions.Add("Abrir Banco", New ActionProcedure(AddressOf AccionAbrirBanco), ExpertisApp.GetIcon("XBancoPropio.ico", Nothing))
    End Sub

    Private Sub AccionAbrirBanco()
        'Si el banco está ya abierto, lo cerramos
        If ExpertisApp.IsFormOpen("MNTOBANCP") = True Then
            ' Closing an open instance first means the form is reopened with the filter for the
            ' row now selected.
            ExpertisApp.CloseForm("MNTOBANCP")
        End If

        ' Filters the maintenance form on the bank ID of the current grid row.
        ExpertisApp.OpenForm("MNTOBANCP", New FilterItem("IDBancoPropio", FilterOperator.Equal, Grid.GetValue("IDBancoPropio")), Nothing, Nothing)

    End Sub

    Private Sub LoadInitFilterCriteria()
        'Cargamos los valores por defecto en los filtros de la consulta
        fwiFechaDesde.Value = Date.Today()
        ' Both dates default to today, so the first query covers a single day and leaves out
        ' overdue items.
        fwiFechaHasta.Value = fwiFechaDesde.Value
        fwiAtrasos.Checked = False

    End Sub

    ''' <summary>
    ''' Order matters: CalcularTotales sums whatever the grid holds, so it has to follow the rebind.
    ''' If ConsultaInteractiva stops on a date error, the totals are still recomputed from the rows
    ''' already shown.
    ''' </summary>
    Private Sub CITesoreriaPorBanco_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        ConsultaInteractiva()
        CalcularTotales()

    End Sub

    ''' <summary>
    ''' Validates the filters, runs CalcularTesoreriaPorBanco as an application task with a
    ''' DatosCalcTesBanco built from a fresh grid table, and binds the returned table. Any exception
    ''' is shown as a message and the grid keeps its previous data.
    ''' </summary>
    Private Sub ConsultaInteractiva()

        Try

            Dim dt As DataTable
            Dim dtResultado As DataTable
            Dim mobjDatosCalc As Lornezo.Business.Negocio.BancoPropio.DatosCalcTesBanco
            Dim mobjDatosCalcFecha As Lornezo.Business.Negocio.BancoPropio.DatosCalcTesBanco

            ' The Finally block restores the cursor on every path, including the Exit Sub returns
            ' inside the Try.
            Me.Cursor = Cursors.WaitCursor

            'Comprobamos que los parámetros son correctos antes de hacer la consulta (Debe haber una Fecha Desde y si hay Fecha Hasta debe ser mayor)
            If (fwiFechaDesde.Value & String.Empty) = String.Empty Then
                ExpertisApp.GenerateMessage("Debe introducir una Fecha Desde.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' Concatenating with String.Empty turns a Nothing value into an empty string, so a
            ' cleared date counts as missing.
            If (fwiFechaHasta.Value & String.Empty) <> String.Empty Then
                ' Equal dates pass: Desde 10/03 with Hasta 10/03 is accepted, while Hasta 09/03 is
                ' rejected.
                If fwiFechaHasta.Value < fwiFechaDesde.Value Then
                    ExpertisApp.GenerateMessage("La Fecha Hasta debe ser mayor que la Fecha Desde.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End If

            'establecer el elemento primario de la ci
            If Me.CIPrimaryObject Is Nothing Then
                ' The grid becomes the primary object only once, on the first successful
                ' validation.
                Me.CIPrimaryObject = Me.Grid
            End If

            ' A new empty table on each query, so rows from the previous result are not reused.
            dt = CrearDtGrid()

            If (fwiFechaHasta.Value & String.Empty) = String.Empty Then

                'Si no hay Fecha Hasta hacer el cálculo con una sola fecha
                mobjDatosCalc = New Lornezo.Business.Negocio.BancoPropio.DatosCalcTesBanco(dt, fwiAtrasos.Checked, CDate(fwiFechaDesde.Value), Date.MinValue)

                ' With no end date, Date.MinValue is passed as the end of the range and the
                ' calculation receives only the start date.
                dtResultado = ExpertisApp.ExecuteTask(Of Lornezo.Business.Negocio.BancoPropio.DatosCalcTesBanco, DataTable)(AddressOf Lornezo.Business.Negocio.BancoPropio.CalcularTesoreriaPorBanco, mobjDatosCalc)

            ElseIf fwiFechaHasta.Value >= fwiFechaDesde.Value Then

                ' The earlier check has already rejected an end date before the start date, so
                ' this branch covers every remaining case.
                mobjDatosCalcFecha = New Lornezo.Business.Negocio.BancoPropio.DatosCalcTesBanco(dt, fwiAtrasos.Checked, CDate(fwiFechaDesde.Value), CDate(fwiFechaHasta.Value))

                dtResultado = ExpertisApp.ExecuteTask(Of Lornezo.Business.Negocio.BancoPropio.DatosCalcTesBanco, DataTable)(AddressOf Lornezo.Business.Negocio.BancoPropio.CalcularTesoreriaPorBanco, mobjDatosCalcFecha)
            End If

            ' Edit events are bound to the new table before it replaces the grid's data source.
            Me.BindEditEvents(dtResultado)

            'Cargamos el dt resultante
            Grid.DataSource = dtResultado
            ' Column visibility is reapplied because the grid was just given a new data source.
            ConfigurarGrid()

        Catch ex As Exception
            ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Sums grid columns, rounds each sum to mlngDecA decimals and fills the summary fields.
    ''' Example: saldo 1000, period payments 100, overdue payments 20, period collections 50,
    ''' overdue collections 10, remittances 30 give payments 120, collections 90 and total 1000 −
    ''' 120 + 90 = 970.
    ''' </summary>
    Private Sub CalcularTotales()
        Dim dblCobrosAtrasado As Double
        Dim dblPagosAtrasado As Double
        Dim dblCobrosPeriodo As Double
        Dim dblPagosPeriodo As Double
        Dim dblCobrosTotal As Double
        Dim dblPagosTotal As Double
        Dim dblRemesas As Double
        Dim dblSaldoTotal As Double

        Try

            'Nº de decimales
            Dim dtMoneda As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Lornezo.Business.General.Moneda.ObtenerMonedaA, New Object)
            ' Falls back to 0 decimals when the currency task returns no table or no rows.
            If dtMoneda IsNot Nothing AndAlso dtMoneda.Rows.Count > 0 Then
                mlngDecA = CLng(dtMoneda.Rows(0).Item("NDecimalesImp"))
            Else
                mlngDecA = 0
            End If

            'Totales incluido atrasos
            If fwiAtrasos.Checked = True Then

                lblfwiPaAtrasado.Visible = True
                fwiPaAtrasado.Visible = True
                fwiCoAtrasado.Visible = True
                ' With overdue fields shown, the balance label and field move to x = 120.
                lblfwiSaldoA.Left = 120
                fwiSaldoA.Left = 120

                ' Sum aggregates over the grid rows, so the results depend on the data the last
                ' query bound.
                dblCobrosAtrasado = Grid.GetTotal(Grid.Columns("CobrosAtrasados"), Janus.Windows.GridEX.AggregateFunction.Sum)
                dblPagosAtrasado = Grid.GetTotal(Grid.Columns("PagosAtrasados"), Janus.Windows.GridEX.AggregateFunction.Sum)

                'Para poder comprobar calculadora quitar mlngDecA
                fwiPaAtrasado.Value = xRound(dblPagosAtrasado, CInt(mlngDecA))
                fwiCoAtrasado.Value = xRound(dblCobrosAtrasado, CInt(mlngDecA))

            Else
                lblfwiPaAtrasado.Visible = False
                fwiPaAtrasado.Visible = False
                fwiCoAtrasado.Visible = False
                ' With overdue fields hidden, the balance takes the position of the hidden
                ' overdue-collections field.
                lblfwiSaldoA.Left = fwiCoAtrasado.Left
                fwiSaldoA.Left = fwiCoAtrasado.Left
                ' The overdue locals stay at 0 in this branch, so the payment and collection
                ' totals below leave overdue amounts out.
                fwiPaAtrasado.Value = 0
                fwiCoAtrasado.Value = 0

            End If

            dblPagosPeriodo = Grid.GetTotal(Grid.Columns("PagosPeriodo"), Janus.Windows.GridEX.AggregateFunction.Sum)
            dblCobrosPeriodo = Grid.GetTotal(Grid.Columns("CobrosPeriodo"), Janus.Windows.GridEX.AggregateFunction.Sum)

            fwiPaPeriodo.Value = xRound(dblPagosPeriodo, CInt(mlngDecA))
            fwiCoPeriodo.Value = xRound(dblCobrosPeriodo, CInt(mlngDecA))

            dblPagosTotal = Grid.GetTotal(Grid.Columns("PagosTotales"), Janus.Windows.GridEX.AggregateFunction.Sum)
            dblCobrosTotal = Grid.GetTotal(Grid.Columns("CobrosTotales"), Janus.Windows.GridEX.AggregateFunction.Sum)

            dblRemesas = Grid.GetTotal(Grid.Columns("Remesas"), Janus.Windows.GridEX.AggregateFunction.Sum)
            dblSaldoTotal = Grid.GetTotal(Grid.Columns("SaldoA"), Janus.Windows.GridEX.AggregateFunction.Sum)

            fwiRemesas.Value = xRound(dblRemesas, CInt(mlngDecA))
            fwiSaldoA.Value = xRound(dblSaldoTotal, CInt(mlngDecA))

            'Totales Periodo

            fwiPaTotal.Value = xRound(dblPagosPeriodo + dblPagosAtrasado, CInt(mlngDecA))

            ' Remittances count as collections in the collection total.
            fwiCoTotal.Value = xRound(dblCobrosPeriodo + dblCobrosAtrasado + dblRemesas, CInt(mlngDecA))
            ' Uses the already rounded payment and collection totals, so the final figure is built
            ' from the rounded parts shown on screen.
            fwiTotal.Value = xRound(dblSaldoTotal - fwiPaTotal.Value + fwiCoTotal.Value, CInt(mlngDecA))

        Catch ex As Exception
            ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Leaving the start date overwrites the end date with it, so the end date has to be set after
    ''' the start date.
    ''' </summary>
    Private Sub fwiFechaDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiFechaDesde.Validated
        fwiFechaHasta.Value = fwiFechaDesde.Value

    End Sub

    ''' <summary>
    ''' Maps the double-clicked column to a detail type. Overdue collections, period collections and
    ''' remittances open as collections, and the payment columns open as payments, all for the bank
    ''' of the clicked row.
    ''' </summary>
    Private Sub Grid_DoubleClick(sender As Object, e As EventArgs) Handles Grid.DoubleClick

        Dim enDetalle As Lornezo.Business.BusinessEnum.enumTipoDetalle
        Dim colHito As Janus.Windows.GridEX.GridEXColumn
        Dim strCaption As String

        With Me.Grid

            ' An empty cell opens nothing.
            If Length(.Value(.Col)) = 0 Then
                Exit Sub
            End If

            'Selecting the column we clicked
            If .HitTest = Janus.Windows.GridEX.GridArea.Cell Then

                ' Takes the column under the mouse pointer, not only the current column.
                colHito = .ColumnFromPoint()

                If Not colHito Is Nothing Then

                    Select Case colHito.Key
                        Case "CobrosAtrasados"
                            enDetalle = Lornezo.Business.BusinessEnum.enumTipoDetalle.CobrosAtrasado
                            strCaption = ExpertisApp.Traslate("Detalles de Tesorería - Cobros Atrasados")
                        Case "PagosAtrasados"
                            enDetalle = Lornezo.Business.BusinessEnum.enumTipoDetalle.PagosAtrasados
                            strCaption = ExpertisApp.Traslate("Detalles de Tesorería - Pagos Atrasados")
                        Case "CobrosPeriodo"
                            enDetalle = Lornezo.Business.BusinessEnum.enumTipoDetalle.CobrosPeriodo
                            strCaption = ExpertisApp.Traslate("Detalles de Tesorería - Cobros Periodo")
                        Case "PagosPeriodo"
                            enDetalle = Lornezo.Business.BusinessEnum.enumTipoDetalle.PagosPeriodo
                            strCaption = ExpertisApp.Traslate("Detalles de Tesorería - Pagos Periodo")
                        Case "Remesas"
                            enDetalle = Lornezo.Business.BusinessEnum.enumTipoDetalle.Remesas
                            strCaption = ExpertisApp.Traslate("Detalles de Tesorería - Remesas")

                        Case Else
                            ' Any other column, such as balance or totals, opens no detail.
                            enDetalle = Lornezo.Business.BusinessEnum.enumTipoDetalle.Ninguno

                    End Select

                End If

            End If
        End With

        If enDetalle <> Lornezo.Business.BusinessEnum.enumTipoDetalle.Ninguno Then
            If enDetalle = Lornezo.Business.BusinessEnum.enumTipoDetalle.CobrosAtrasado Or _
                enDetalle = Lornezo.Business.BusinessEnum.enumTipoDetalle.CobrosPeriodo Or _
                enDetalle = Lornezo.Business.BusinessEnum.enumTipoDetalle.Remesas Then
                AbrirDetalle(Lornezo.Business.BusinessEnum.enumOrigenDetalle.Cobro, enDetalle, strCaption)
            Else
                AbrirDetalle(Lornezo.Business.BusinessEnum.enumOrigenDetalle.Pago, enDetalle, strCaption)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The summary-field handlers open the same details across all banks: blnTotal is True, so no
    ''' bank ID is sent. They do nothing when the field shows 0.
    ''' </summary>
    Private Sub fwiRemesas_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiRemesas.DoubleClick

        Dim strCaption As String

        If fwiRemesas.Value <> 0 Then

            strCaption = ExpertisApp.Traslate("Detalles de Tesorería - Remesas")
            AbrirDetalle(Lornezo.Business.BusinessEnum.enumOrigenDetalle.Cobro, Lornezo.Business.BusinessEnum.enumTipoDetalle.Remesas, strCaption, True)

        End If

    End Sub

    Private Sub fwiPaPeriodo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiPaPeriodo.DoubleClick

        Dim strCaption As String

        If fwiPaPeriodo.Value <> 0 Then

            strCaption = ExpertisApp.Traslate("Detalles de Tesorería - Pagos Periodo")
            AbrirDetalle(Lornezo.Business.BusinessEnum.enumOrigenDetalle.Pago, Lornezo.Business.BusinessEnum.enumTipoDetalle.PagosPeriodo, strCaption, True)

        End If

    End Sub

    Private Sub fwiPaAtrasado_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiPaAtrasado.DoubleClick

        Dim strCaption As String

        If fwiPaAtrasado.Value <> 0 Then

            strCaption = ExpertisApp.Traslate("Detalles de Tesorería - Pagos Atrasados")
            AbrirDetalle(Lornezo.Business.BusinessEnum.enumOrigenDetalle.Pago, Lornezo.Business.BusinessEnum.enumTipoDetalle.PagosAtrasados, strCaption, True)

        End If

    End Sub

    Private Sub fwiCoPeriodo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiCoPeriodo.DoubleClick

        Dim strCaption As String

        If fwiCoPeriodo.Value <> 0 Then

            strCaption = ExpertisApp.Traslate("Detalles de Tesorería - Cobros Periodo")
            AbrirDetalle(Lornezo.Business.BusinessEnum.enumOrigenDetalle.Cobro, Lornezo.Business.BusinessEnum.enumTipoDetalle.CobrosPeriodo, strCaption, True)

        End If

    End Sub

    Private Sub fwiCoAtrasado_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiCoAtrasado.DoubleClick

        Dim strCaption As String

        If fwiCoAtrasado.Value <> 0 Then

            strCaption = ExpertisApp.Traslate("Detalles de Tesorería - Cobros Atrasados")
            AbrirDetalle(Lornezo.Business.BusinessEnum.enumOrigenDetalle.Cobro, Lornezo.Business.BusinessEnum.enumTipoDetalle.CobrosAtrasado, strCaption, True)

        End If

    End Sub

    ''' <summary>
    ''' Opens the modal frmDetalle for one bank or, with blnTotal, for all banks, and refreshes the
    ''' query and totals when the dialog returns OK.
    ''' </summary>
    Private Sub AbrirDetalle(ByVal enOrigenDetalle As Lornezo.Business.BusinessEnum.enumOrigenDetalle, ByVal enDetalle As Lornezo.Business.BusinessEnum.enumTipoDetalle, ByVal strCaption As String, Optional ByVal blnTotal As Boolean = False)

        Dim strIDBanco As String = String.Empty
        ' Stays at DateTime's default value (Date.MinValue) when no end date is set.
        Dim strDate As DateTime = Nothing
        Dim dlgRes As DialogResult
        Dim objDetalleNormal As frmDetalle

        Try

            ' For a grid double-click the bank comes from the current row; for summary-field
            ' totals the bank ID stays empty.
            If blnTotal = False Then
                'Cogemos el Banco que está activo en el Grid
                strIDBanco = CStr(Grid.Value(Grid.Columns("IdBancoPropio").Index))
            End If

            'Cogemos la fecha hasta del diálogo de selección por si hay que buscar hasta la fecha hasta
            If Length(fwiFechaHasta.Value) <> 0 Then
                strDate = CDate(fwiFechaHasta.Value)
            End If

            objDetalleNormal = New frmDetalle
            dlgRes = objDetalleNormal.AbrirDetalle(enOrigenDetalle, enDetalle, strIDBanco, CDate(fwiFechaDesde.Value), strDate, strCaption)

            ' An OK result reruns the query and totals, so the grid and summary show changes made
            ' in the detail dialog.
            If dlgRes = DialogResult.OK Then
                Me.ConsultaInteractiva()
                Me.CalcularTotales()
            End If

        Catch ex As Exception
            ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub CITesoreriaPorBanco_SetReportDataSource(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDataSourceEventArgs) Handles Me.SetReportDataSource
        ' For this alias the report prints exactly the table the grid currently shows.
        Select Case e.Alias

            Case cnDATABASEALIAS_TESORERIA_POR_BANCO
                e.DataSource = Grid.DataSource

        End Select
    End Sub

    Private Sub CITesoreriaPorBanco_SetReportDesignObjects(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDesignObjectsEventArgs) Handles Me.SetReportDesignObjects
        Select Case e.Alias

            Case cnDATABASEALIAS_TESORERIA_POR_BANCO

                'Manipular las Formulas
                e.Formulas("FechaDesde").Text = CStr(fwiFechaDesde.Value)
                ' Date values are passed to the report as text through CStr.
                e.Formulas("FechaHasta").Text = CStr(fwiFechaHasta.Value)

                'Si hay atrasos hay que sacar cuatro columnas (Pagos/Cobros At. - Pagos/Cobros) y cambiar el tamaño del Rectangulo de los Globales
                If fwiAtrasos.Checked = True Then

                    ' -1 is the numeric value of True in VB, so the report formula gets a true
                    ' flag when overdue items are included.
                    e.Formulas("Atrasados").Text = -1
                    'Asignamos el datasource al subreport rptSubTesoreriaLineas
                    e.Subreports("rptSubTesoreriaLineas").DataSource = Grid.DataSource

                    'Pasamos el nº de decimales
                    e.Subreports("rptSubTesoreriaLineas").Formulas("NDecimales").Text = mlngDecA
                Else

                    ' Without overdue items, the subreport with the " - 01" suffix receives the
                    ' data, and the plain one is left unassigned.
                    e.Formulas("Atrasados").Text = 0
                    'Asignamos el datasource al subreport rptSubTesoreriaLineas
                    e.Subreports("rptSubTesoreriaLineas - 01").DataSource = Grid.DataSource

                    'Pasamos el nº de decimales
                    e.Subreports("rptSubTesoreriaLineas - 01").Formulas("NDecimales").Text = mlngDecA
                End If

        End Select
    End Sub

End Class
