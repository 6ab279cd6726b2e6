' Lists intra-community VAT invoices, either purchases or sales, and lets the user filter them,
' total them, assign or renumber VAT declarations and print VAT reports. Load reads the form's
' Name as a Guid to set esCompra, and that flag then picks the entity, view, grid captions,
' lookups and reports used everywhere else. QueryExecuting validates the filter fields and turns
' them into query filters, saving grid checks on the server first; QueryExecuted sums the loaded
' rows. The declaration number and year drop-downs are built from the cached mrcsFactDecl table,
' which is reset after any action that can change declarations. Option Compare Text makes the
' string comparisons here, such as the column key test, case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.SII
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Partial Class CIIVACompraIntracom
    Inherits CIMnto

    Public mfwnMoneda As Moneda
    ''' <summary>
    ''' Number of decimals of the currency read at load; used to round the totals and passed to the
    ''' reports.
    ''' </summary>
    Public mlngDecA As Long
    Public mstrDescMonedaA As String

    ''' <summary>
    ''' Cache of declaration data that ActualizarListasDecl fills only when it is Nothing; setting
    ''' it to Nothing forces a reload on the next call.
    ''' </summary>
    Private mrcsFactDecl As DataTable
    Private Const cnIdRecCLIENTE As String = "4367"
    Private Const cnIdRecPROVEEDOR As String = "4358"
    ''' <summary>
    ''' Bold style applied by Grid_FormattingRow to rows whose Estado is not 0.
    ''' </summary>
    Private estiloContNegrita As GridEXFormatStyle
    ''' <summary>
    ''' True when the form works on purchases and false for sales; set in Load before anything that
    ''' depends on it.
    ''' </summary>
    Private esCompra As Boolean
    ''' <summary>
    ''' Id of the rows checked in the grid and saved on the server; reset to an empty Guid at each
    ''' query and used by the filters when "Seleccionado" is Siempre.
    ''' </summary>
    Private miGuid As Guid

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub


#End Region

#Region "Load y Update"
    Private Sub CIIVACompraIntracom_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim objCab As New FacturaCompraCabecera
            estiloContNegrita = New GridEXFormatStyle
            estiloContNegrita.FontBold = Janus.Windows.GridEX.TriState.[True]

            ' The form's Name must parse as a Guid, otherwise the exception ends the whole load
            ' and only its message is shown.
            Dim idFormulario As New Guid(Me.Name)

            esCompra = objCab.EsOrigenCompraCompraIntracom(idFormulario)

            If esCompra Then
                ' Renumbering is offered only in purchase mode; AccionRenumerarIVA is reachable
                ' only from this action.
                Me.FormActions.Add("Renumeración IVA", New Engine.UI.ActionProcedure(AddressOf AccionRenumerarIVA))
            End If

            Dim opPrint As Janus.Windows.UI.CommandBars.UICommand
            Dim opInfIVAC As Janus.Windows.UI.CommandBars.UICommand
            opPrint = Me.UiCommandManager1.Commands("Print")
            opInfIVAC = New Janus.Windows.UI.CommandBars.UICommand("Informe")

            If esCompra Then
                opInfIVAC.Text = "Listado IVA Compra Intracomunitario"
            Else
                opInfIVAC.Text = "Listado IVA Venta Intracomunitario"
            End If

            opPrint.Commands.Add(opInfIVAC)
            AddHandler opInfIVAC.Click, AddressOf ImprimirInforme

            ' Must run after esCompra is set, because the counters and declaration lists it loads
            ' depend on purchase or sale mode.
            CargarListas()

            ' Initial filter: only accounted invoices (Estado = 1) that have no declaration and
            ' are not marked as selected.
            fwiContabilizado.Value = enumBoolean.Siempre
            fwiDeclarado.Value = enumBoolean.Nunca
            fwiSeleccionado.Value = enumBoolean.Nunca

            If esCompra Then
                EntityName = "FacturaCompraCabecera"
                KeyField = "IDFactura"
                ViewName = "vCtlCIIvaCompra"

                Grid.EntityName = "FacturaCompraCabecera"
                Grid.KeyField = "IDFactura"
                Grid.ViewName = "vCtlCIIvaCompra"

                Grid.Columns("DescProveedor").Caption = "Proveedor"
                ' The column keeps the key DescProveedor in both modes; in sale mode only its
                ' caption and DataMember change to the customer.
                Grid.Columns("DescProveedor").DataMember = "DescProveedor"

                lblfwiIdProveedor.Text = "Proveedor"
                fwiIdProveedor.EntityName = "Proveedor"
                fwiIdProveedor.PrimaryDataFields = "IDProveedor"
                fwiIdProveedor.SecondaryDataFields = "IDProveedor"
                fwiIdProveedor.ViewName = "tbMaestroProveedor"
                fwiIdProveedor.ASSelectedFields = New ASSelectedFields(New ASSelectedField() {New ASSelectedField("DescProveedor", Me.lblcfwiIdProveedor)})

                fwiFactDesde.EntityName = "FacturaCompraCabecera"
                fwiFactDesde.PrimaryDataFields = "NFactura"
                fwiFactDesde.SecondaryDataFields = "NFactura"
                fwiFactDesde.ViewName = "tbFacturaCompraCabecera"

                fwiFactHasta.EntityName = "FacturaCompraCabecera"
                fwiFactHasta.PrimaryDataFields = "NFactura"
                fwiFactHasta.SecondaryDataFields = "NFactura"
                fwiFactHasta.ViewName = "tbFacturaCompraCabecera"

                ' Purchase grids freeze five columns; the sale branch removes NFacturaIVA first
                ' and therefore freezes four.
                Grid.FrozenColumns = 5

            Else
                EntityName = "FacturaVentaCabecera"
                KeyField = "IDFactura"
                ViewName = "vCtlCIIvaVenta"

                Grid.EntityName = "FacturaVentaCabecera"
                Grid.KeyField = "IDFactura"
                Grid.ViewName = "vCtlCIIvaVenta"

                Grid.Columns("DescProveedor").Caption = "Cliente"
                Grid.Columns("DescProveedor").DataMember = "DescCliente"

                lblfwiIdProveedor.Text = "Cliente"
                fwiIdProveedor.EntityName = "Cliente"
                fwiIdProveedor.PrimaryDataFields = "IDCliente"
                fwiIdProveedor.SecondaryDataFields = "IDCliente"
                fwiIdProveedor.ViewName = "tbMaestroCliente"
                fwiIdProveedor.ASSelectedFields = New ASSelectedFields(New ASSelectedField() {New ASSelectedField("DescCliente", Me.lblcfwiIdProveedor)})

                fwiFactDesde.EntityName = "FacturaVentaCabecera"
                fwiFactDesde.PrimaryDataFields = "NFactura"
                fwiFactDesde.SecondaryDataFields = "NFactura"
                fwiFactDesde.ViewName = "tbFacturaVentaCabecera"

                fwiFactHasta.EntityName = "FacturaVentaCabecera"
                fwiFactHasta.PrimaryDataFields = "NFactura"
                fwiFactHasta.SecondaryDataFields = "NFactura"
                fwiFactHasta.ViewName = "tbFacturaVentaCabecera"

                ' The sale view is not bound to NFacturaIVA, so the column is removed from the
                ' grid.
                Grid.Columns.RemoveAt(Grid.Columns("NFacturaIVA").Index)

                Grid.FrozenColumns = 4
            End If
            Me.SetCIPrimaryObject(Me.Grid, False)

            fwiTotalBImp.Value = 0
            fwiTotalIVA.Value = 0
            fwiTotal.Value = 0

            Dim rcsMon As DataTable
            ' Only the first row of the currency table is read; an empty table throws and the rest
            ' of the load is skipped via the catch.
            rcsMon = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Moneda.ObtenerMonedaA, New Object)

            mlngDecA = CLng(rcsMon.Rows(0)("NDecimalesImp"))
            mstrDescMonedaA = rcsMon.Rows(0)("DescMoneda")

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub CIIVACompraIntracom_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        Try

            ' Values typed into the declaration combos that are not in their lists cancel the
            ' query and return focus to that combo.
            If ((Me.fwiNDecl.NotInList = True)) Then
                e.Cancel = True
                Me.fwiNDecl.Focus()
                ExpertisApp.GenerateMessage("Sólo se permiten datos de la lista", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If

            If ((Me.fwiAñoDecl.NotInList = True)) Then
                e.Cancel = True
                Me.fwiAñoDecl.Focus()
                ExpertisApp.GenerateMessage("Sólo se permiten datos de la lista", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If

            ' fwiFechaMayor is the lower bound and fwiFechaMenor the upper bound, as the filters
            ' below show; the check runs only when both dates are filled.
            If Not fwiFechaMayor.IsNullDate And Not fwiFechaMenor.IsNullDate Then
                If Me.fwiFechaMayor.Value > Me.fwiFechaMenor.Value Then
                    ExpertisApp.GenerateMessage("La Fecha Hasta no puede ser más pequeña que la Fecha Desde.", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    e.Cancel = True
                    Return
                End If
            End If

            ' With checks in the grid they are saved on the server and miGuid takes their id; with
            ' none, server checks are deleted and miGuid stays empty. When the filter is Ambos
            ' nothing is saved.
            miGuid = New Guid
            If fwiSeleccionado.Value <> enumBoolean.Ambos Then
                If CType(Me.Grid, Grid).CheckedRecordsCount > 0 Then
                    miGuid = CType(Me.Grid, Grid).SaveServerChecks
                Else
                    CType(Me.Grid, Grid).DeleteServerChecks()
                End If
            End If

            e.Filter.Add("NFactura", FilterOperator.GreaterThanOrEqual, Me.fwiFactDesde.Text, FilterType.String)
            e.Filter.Add("NFactura", FilterOperator.LessThanOrEqual, Me.fwiFactHasta.Text, FilterType.String)

            ' The same lookup field holds a supplier id in purchase mode and a customer id in sale
            ' mode.
            If esCompra Then
                e.Filter.Add("IDProveedor", FilterOperator.Equal, Me.fwiIdProveedor.Text, FilterType.String)
            Else
                e.Filter.Add("IDCliente", FilterOperator.Equal, Me.fwiIdProveedor.Text, FilterType.String)
            End If

            e.Filter.Add("AñoDeclaracionIVA", FilterOperator.Equal, Me.fwiAñoDecl.Value, FilterType.Numeric)
            e.Filter.Add("NDeclaracionIVA", FilterOperator.Equal, Me.fwiNDecl.Value, FilterType.Numeric)
            e.Filter.Add("FechaFactura", FilterOperator.GreaterThanOrEqual, Me.fwiFechaMayor.Value, FilterType.Date)
            e.Filter.Add("FechaFactura", FilterOperator.LessThanOrEqual, Me.fwiFechaMenor.Value, FilterType.Date)
            e.Filter.Add("IdEjercicio", FilterOperator.Equal, Me.fwiEjerCont.Value, FilterType.String)
            e.Filter.Add("IdContador", FilterOperator.Equal, Me.fwiContador.Value, FilterType.String)

            ' Estado 0 means not accounted and 1 accounted; Ambos adds no Estado filter.
            If Me.fwiContabilizado.Value = enumBoolean.Nunca Then
                e.Filter.Add("Estado", FilterOperator.Equal, 0, FilterType.Numeric)
            ElseIf Me.fwiContabilizado.Value = enumBoolean.Siempre Then
                e.Filter.Add("Estado", FilterOperator.Equal, 1, FilterType.Numeric)
            End If

            ' An invoice counts as declared when NDeclaracionIVA is not null.
            If Me.fwiDeclarado.Value = enumBoolean.Nunca Then
                e.Filter.Add(New IsNullFilterItem("NDeclaracionIVA", True))
            ElseIf Me.fwiDeclarado.Value = enumBoolean.Siempre Then
                e.Filter.Add(New IsNullFilterItem("NDeclaracionIVA", False))
            End If

            ' Siempre limits the rows to those saved with miGuid above, so the result is the set
            ' of rows checked when the query ran.
            If Me.fwiSeleccionado.Value = enumBoolean.Nunca Then
                e.Filter.Add(New IsNullFilterItem("IdProcess", True))
            ElseIf Me.fwiSeleccionado.Value = enumBoolean.Siempre Then
                e.Filter.Add("IdProcess", FilterOperator.Equal, miGuid, FilterType.Guid)
            End If

        Catch ex As Exception
            ' Cancelling keeps the query from running with a half-built filter.
            e.Cancel = True
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub CIIVACompraIntracom_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles MyBase.QueryExecuted
        CalcularTotales()
        ' The rows returned under Siempre are the ones that were checked, so their checks are
        ' restored after the reload.
        If Me.fwiSeleccionado.Value = enumBoolean.Siempre Then
            Me.CheckAllRecords()
        End If
    End Sub

    Private Sub CIIVACompraIntracom_FilterCleared(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.FilterCleared
        ' Clearing sets the three combos to Ambos, so a cleared filter applies none of the Estado,
        ' declaration or selection conditions, unlike the defaults set at load.
        fwiContabilizado.Value = enumBoolean.Ambos
        fwiDeclarado.Value = enumBoolean.Ambos
        fwiSeleccionado.Value = enumBoolean.Ambos
    End Sub
#End Region

#Region " Funciones Privadas"

    ''' <summary>
    ''' Fills the three yes/no/both combos, the counters for the current entity and both declaration
    ''' lists with no restriction.
    ''' </summary>
    Private Sub CargarListas()
        Try
            Me.fwiContabilizado.DataSource = EnumData.EnumView("enumBoolean")
            Me.fwiDeclarado.DataSource = EnumData.EnumView("enumBoolean")
            Me.fwiSeleccionado.DataSource = EnumData.EnumView("enumBoolean")

            Dim dt As DataTable
            Dim objEnt As New EntidadContador
            If esCompra Then
                dt = objEnt.Filter(New StringFilterItem("Entidad", "FacturaCompraCabecera"), Nothing, Nothing)
            Else
                dt = objEnt.Filter(New StringFilterItem("Entidad", "FacturaVentaCabecera"), Nothing, Nothing)
            End If
            Me.fwiContador.DataSource = dt

            ActualizarListasDecl(-1, -1)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the declaration number and year drop-downs from the cached data; -1 means no
    ''' restriction. A number is listed only if its row has the given year, and a year only if its
    ''' row has the given number. Example with rows (Y1, 3), (Y2, 3), (Y1, 5) and year Y1: numbers 3
    ''' and 5, and years Y1 and Y2 because the number is -1.
    ''' </summary>
    Private Sub ActualizarListasDecl(ByVal añoDeclaracion As Integer, ByVal nDeclaracion As Integer)
        Try
            Dim objFact As New FacturaCompraCabecera

            If mrcsFactDecl Is Nothing Then
                ' The purchase class is used in both modes; esCompra tells it which declarations
                ' to return.
                mrcsFactDecl = objFact.ObtenerDatosDeclaracionCompraIntracom(esCompra)
            End If

            Dim dtNumDecl As New DataTable
            dtNumDecl.Columns.Add("Número", GetType(Integer))
            ' A single-column primary key lets Rows.Contains skip duplicates, so each number and
            ' year appears once.
            dtNumDecl.PrimaryKey = New DataColumn() {dtNumDecl.Columns(0)}

            Dim dtAñoDecl As New DataTable
            dtAñoDecl.Columns.Add("Año", GetType(Integer))
            dtAñoDecl.PrimaryKey = New DataColumn() {dtAñoDecl.Columns(0)}

            Dim drDecl As DataRow
            Dim drNDecl As DataRow
            For Each drNDecl In mrcsFactDecl.Rows
                If drNDecl("NDeclaracionIVA") IsNot DBNull.Value Then
                    If Not dtNumDecl.Rows.Contains(drNDecl("NDeclaracionIVA")) Then
                        ' Or evaluates both sides, but the AndAlso inside keeps a DBNull year from
                        ' being compared.
                        If añoDeclaracion = -1 Or (Not drNDecl("AñoDeclaracionIVA") Is DBNull.Value AndAlso drNDecl("AñoDeclaracionIVA") = añoDeclaracion) Then
                            drDecl = dtNumDecl.NewRow
                            drDecl(0) = drNDecl("NDeclaracionIVA")
                            dtNumDecl.Rows.Add(drDecl)
                        End If
                    End If
                End If

                If drNDecl("AñoDeclaracionIVA") IsNot DBNull.Value Then
                    If Not dtAñoDecl.Rows.Contains(drNDecl("AñoDeclaracionIVA")) Then
                        If nDeclaracion = -1 Or (Not drNDecl("NDeclaracionIVA") Is DBNull.Value AndAlso drNDecl("NDeclaracionIVA") = nDeclaracion) Then
                            drDecl = dtAñoDecl.NewRow
                            drDecl(0) = drNDecl("AñoDeclaracionIVA")
                            dtAñoDecl.Rows.Add(drDecl)
                        End If
                    End If
                End If
            Next

            dtNumDecl.DefaultView.Sort = "Número"
            Me.fwiNDecl.DataSource = dtNumDecl.DefaultView
            ' RetrieveStructure regenerates the drop-down columns for the new data source.
            Me.fwiNDecl.DropDownList.RetrieveStructure()

            dtAñoDecl.DefaultView.Sort = "Año"
            Me.fwiAñoDecl.DataSource = dtAñoDecl.DefaultView
            Me.fwiAñoDecl.DropDownList.RetrieveStructure()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sums base and VAT amounts in currency A over all loaded rows, skipping nulls; with no data
    ''' source or no rows the three totals become 0.
    ''' </summary>
    Private Sub CalcularTotales()

        Try
            Dim dt As DataTable = CType(Me.Grid.DataSource, DataTable)
            Dim dblTotBI As Double
            Dim dblTotIVA As Double

            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

                Dim dr As DataRow
                For Each dr In dt.Rows
                    If Not dr("BaseImponibleA") Is DBNull.Value Then dblTotBI += dr("BaseImponibleA")
                    If Not dr("ImpIvaA") Is DBNull.Value Then dblTotIVA += dr("ImpIvaA")

                Next

            End If

            Me.fwiTotalBImp.Value = [Global].xRound(dblTotBI, mlngDecA)
            Me.fwiTotalIVA.Value = [Global].xRound(dblTotIVA, mlngDecA)
            ' The total is rounded from the unrounded sums, not from the two rounded values, so it
            ' can differ from their sum in the last decimal; e.g. with 2 decimals, 100.004 and
            ' 21.004 are each rounded on their own while the total rounds 121.008.
            Me.fwiTotal.Value = [Global].xRound(dblTotBI + dblTotIVA, mlngDecA)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

#End Region

#Region "Menus"
    ''' <summary>
    ''' Sends the checked rows to the declaration dialog; with no rows checked it only shows a
    ''' warning.
    ''' </summary>
    Private Sub AccionSeleccionarNDecl()
        Try
            Dim objFact As New FacturaCompraCabecera
            If CType(Me.Grid, Grid).CheckedRecordsCount > 0 Then

                ' Saves the current checks so the dialog receives the rows behind this id.
                miGuid = Me.SaveServerChecks

                Dim dlg As New frmSeleccionNDecl
                Dim dt As DataTable = objFact.ObtenerRegistrosMarcadosIVASCompras(miGuid, esCompra)

                dlg.mrcsFact = dt

                Dim ret As DialogResult = dlg.ShowDialog()
                If ret = DialogResult.OK Then
                    ' Checks are cleared before Execute so QueryExecuting finds no checked rows
                    ' and deletes the server checks instead of saving them again.
                    Me.UncheckAll.InvokeOnClick()
                    Me.DeleteServerChecks()

                    Me.Execute()

                    ' Declarations may have changed, so the cache is dropped and both lists are
                    ' rebuilt.
                    mrcsFactDecl = Nothing
                    ActualizarListasDecl(-1, -1)

                End If

                dlg.Dispose()
                Return
            End If

            ExpertisApp.GenerateMessage("Debe seleccionar alguna fila.", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub AccionRenumerarIVA()
        Try
            Dim dlg As New frmRenumNIVA

            Dim ret As DialogResult = dlg.ShowDialog()

            If ret = DialogResult.OK Then
                ' After renumbering, the grid and the declaration lists are reloaded, the lists
                ' from fresh data.
                Me.Execute()

                mrcsFactDecl = Nothing
                ActualizarListasDecl(-1, -1)
            End If

            dlg.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub AccionImprimir()
    End Sub

    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        Try
            ' Estado 0 shows image 0; any other value shows image 1 and a bold row.
            If e.Row.Cells("Estado").Value = 0 Then
                e.Row.Cells("Estado").ImageIndex = 0
            Else
                e.Row.Cells("Estado").ImageIndex = 1

                e.Row.RowStyle = estiloContNegrita
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

#Region "   Métodos Evento generados automáticamente "
#Region "Boton - Ivas"
    Private Sub Grid_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.ColumnButtonClick
        Try
            ' Opens the VAT breakdown of the invoice in the current row, in the same purchase or
            ' sale mode.
            If e.Column.Key = "Ivas" Then
                Dim dlg As New frmIvas(esCompra)
                dlg.FilterCriteria = New NumberFilterItem("IDFactura", FilterOperator.Equal, Me.Grid.GetValue("IDFactura"))
                dlg.ShowDialog()

                dlg.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Entering the number combo limits it to declarations of the chosen year; with no numeric year
    ''' both lists are rebuilt in full.
    ''' </summary>
    Private Sub fwiNDecl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiNDecl.Enter
        Try
            If IsNumeric(Me.fwiAñoDecl.Value) Then
                ActualizarListasDecl(CInt(Me.fwiAñoDecl.Value), -1)
            Else
                ActualizarListasDecl(-1, -1)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Entering the year combo limits it to years that have the chosen declaration number; with no
    ''' numeric number both lists are rebuilt in full.
    ''' </summary>
    Private Sub fwiAñoDecl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiAñoDecl.Enter
        Try
            If IsNumeric(Me.fwiNDecl.Value) Then
                ActualizarListasDecl(-1, CInt(Me.fwiNDecl.Value))
            Else
                ActualizarListasDecl(-1, -1)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ConsultaInteractiva()
    End Sub

    Private Sub mobjEmbeddedControl_ProcessToolBarEvents(ByVal intCmdTag As Integer, ByVal intToolBarEvent As Integer, ByVal lngButtonIndex As Long)
        On Error GoTo PError
        Dim intCmdTagAux As Integer

        intCmdTagAux = intCmdTag

PSalir:
        On Error Resume Next
        Exit Sub

PError:
        Resume PSalir
    End Sub

    ''' <summary>
    ''' Asks for the report options and opens the list report or the book report for purchases or
    ''' sales, with the on-screen filter plus an optional VAT type.
    ''' </summary>
    Private Sub ImprimirInforme(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        Try
            Dim dlg As New frmInforme
            dlg.Lineas = False
            dlg.Intracom = True
            If esCompra Then
                dlg.FormOrigen = frmInforme.FormularioOrigen.IVACompraIntracom
            Else
                dlg.FormOrigen = frmInforme.FormularioOrigen.IVAVentaIntracom
            End If

            Dim ret As DialogResult = dlg.ShowDialog
            If ret = DialogResult.OK Then
                Dim rpt As Report

                If dlg.TipoInfIVA = frmInforme.TipoInformeIVA.Lista Then
                    If esCompra Then
                        rpt = New Report("IVACTI")
                    Else
                        rpt = New Report("IVAVT")
                    End If
                    ' Decimals and currency name come from the currency read at load; the date
                    ' range uses the same fields as the query.
                    rpt.Formulas("NDecimales").Text = mlngDecA
                    rpt.Formulas("DescMoneda").Text = mstrDescMonedaA
                    rpt.Formulas("Resumen").Text = CInt(dlg.Resumen)
                    rpt.Formulas("FechaDesde").Text = fwiFechaMayor.Text
                    rpt.Formulas("FechaHasta").Text = fwiFechaMenor.Text
                    ' ClienteProveedor is set only in purchase mode.
                    If esCompra Then
                        rpt.Formulas("ClienteProveedor").Text = "Proveedor"
                    End If

                    rpt.Formulas("Titulo").Text = dlg.CaptionInforme
                ElseIf dlg.TipoInfIVA = frmInforme.TipoInformeIVA.Libros Then
                    If esCompra Then
                        rpt = New Report("IVACL")
                    Else
                        rpt = New Report("IVAVL")
                    End If
                    rpt.Formulas("NDecimales").Text = mlngDecA
                    rpt.Formulas("DescMoneda").Text = mstrDescMonedaA
                    rpt.Formulas("FechaDesde").Text = fwiFechaMayor.Text
                    rpt.Formulas("FechaHasta").Text = fwiFechaMenor.Text
                    If esCompra Then
                        rpt.Formulas("ClienteProveedor").Text = "Proveedor"
                    End If
                    rpt.Formulas("Titulo").Text = dlg.CaptionInforme
                    ' TipoInforme is passed only to the purchase book report.
                    If esCompra Then
                        rpt.Formulas("TipoInforme").Text = dlg.TipoInforme
                    End If
                End If

                ' The report filter is rebuilt from the controls; miGuid still holds the id saved
                ' at the last query, not the current checks.
                Dim f As Engine.Filter = Filtro()
                If dlg.TipoIVA <> String.Empty Then
                    f.Add(New StringFilterItem("IdTipoIVA", FilterOperator.Equal, dlg.TipoIVA))
                End If

                rpt.Filter.Add(f)

                ExpertisApp.OpenReport(rpt)

            End If

            dlg.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the report filter from the same fields as QueryExecuting. Invoice, party, fiscal year
    ''' and counter are added only when their boxes have text, while the declaration and date items
    ''' are always added. If an exception occurs, the message is shown and the function returns
    ''' Nothing.
    ''' </summary>
    Private Function Filtro() As Filter
        Try
            Dim f As New Filter(FilterUnionOperator.And)

            If fwiFactDesde.TextLength > 0 Then f.Add(New StringFilterItem("NFactura", FilterOperator.GreaterThanOrEqual, Me.fwiFactDesde.Text))
            If fwiFactHasta.TextLength > 0 Then f.Add(New StringFilterItem("NFactura", FilterOperator.LessThanOrEqual, Me.fwiFactHasta.Text))

            If fwiIdProveedor.TextLength > 0 Then
                If esCompra Then
                    f.Add(New StringFilterItem("IDProveedor", FilterOperator.Equal, Me.fwiIdProveedor.Text))
                Else
                    f.Add(New StringFilterItem("IDCliente", FilterOperator.Equal, Me.fwiIdProveedor.Text))
                End If
            End If

            f.Add(New NumberFilterItem("AñoDeclaracionIVA", FilterOperator.Equal, Me.fwiAñoDecl.Value))
            f.Add(New NumberFilterItem("NDeclaracionIVA", FilterOperator.Equal, Me.fwiNDecl.Value))
            f.Add(New DateFilterItem("FechaFactura", FilterOperator.GreaterThanOrEqual, Me.fwiFechaMayor.Value))
            f.Add(New DateFilterItem("FechaFactura", FilterOperator.LessThanOrEqual, Me.fwiFechaMenor.Value))
            If fwiEjerCont.TextLength > 0 Then f.Add(New StringFilterItem("IdEjercicio", FilterOperator.Equal, Me.fwiEjerCont.Value))
            If fwiContador.TextLength > 0 Then f.Add(New StringFilterItem("IdContador", FilterOperator.Equal, Me.fwiContador.Value))

            If Me.fwiContabilizado.Value = enumBoolean.Nunca Then
                f.Add(New NumberFilterItem("Estado", FilterOperator.Equal, 0))
            ElseIf Me.fwiContabilizado.Value = enumBoolean.Siempre Then
                f.Add(New NumberFilterItem("Estado", FilterOperator.Equal, 1))
            End If

            If Me.fwiDeclarado.Value = enumBoolean.Nunca Then
                f.Add(New IsNullFilterItem("NDeclaracionIVA", True))
            ElseIf Me.fwiDeclarado.Value = enumBoolean.Siempre Then
                f.Add(New IsNullFilterItem("NDeclaracionIVA", False))
            End If

            If Me.fwiSeleccionado.Value = enumBoolean.Nunca Then
                f.Add(New IsNullFilterItem("IdProcess", True))
            ElseIf Me.fwiSeleccionado.Value = enumBoolean.Siempre Then
                f.Add(New GuidFilterItem("IdProcess", FilterOperator.Equal, miGuid))
            End If

            Return f

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

#End Region
End Class
