' Searches sales records and acts on them. Load binds the state combos, registers the toolbar and
' grid actions, and sets the default "Vendido" choice. Each query turns the filter controls into
' conditions, then totals the sale amounts. The contract and IRPF actions work on the checked grid
' rows, open the files they produce, uncheck the rows and run the query again. Option Compare Text
' makes the string comparisons of column keys and report aliases case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Public Class CIFichaVenta
    Inherits CIMnto

#Region " Windows Form Designer generated code "

    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region


    ''' <summary>
    ''' Order matters: the combos get their data sources before LoadDefaultQueryExecuting assigns a
    ''' value to cbxVendido.
    ''' </summary>
    Private Sub CIFichaVenta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadEnum()

        LoadToolbarActions()
        LoadGridActions()
        LoadDefaultQueryExecuting()


    End Sub
    Private Sub LoadEnum()


        Me.cbxEstadoObra.DataSource = New EnumData("enumocEstado")
        Me.cbxVendido.DataSource = New EnumData("enumboolean")

    End Sub
    Private Sub LoadToolbarActions()

        Me.FormActions.Add("Generar Contrato", New ActionProcedure(AddressOf AccionGenerarContrato), ExpertisApp.GetIcon("document_edit.ico", Nothing))
        Me.FormActions.Add("Generar IRPF", New ActionProcedure(AddressOf AccionGenerarIRPF), ExpertisApp.GetIcon("document.ico", Nothing))

    End Sub
    Private Sub LoadGridActions()
        Me.Grid.AddSeparator()
        Me.Grid.Actions.Add("Abrir Obra", New ActionProcedure(AddressOf AccionAbrirObra), ExpertisApp.GetIcon("xProyectos.ico", Nothing))

    End Sub
    Private Sub LoadDefaultQueryExecuting()

        Me.cbxVendido.Value = CInt(enumBoolean.Todos)

    End Sub
    ''' <summary>
    ''' Needs at least one checked row. A dialog asks for the year and the signature text, and both
    ''' go with the checked rows to the document generator. Cancelling the dialog only shows a
    ''' message and leaves the checks in place.
    ''' </summary>
    Private Sub AccionGenerarIRPF()
        If Me.Grid.CheckedRecordsCount > 0 Then
            Using frm As New frmAnoIRPF

            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim dt As DataTable = Me.Grid.CheckedRecords
                ' The year combo value is converted to Integer; the signature is passed as typed.
                Dim arr As String() = ObraPromoGeneral.GenerarDocumentoIRPF(dt, CType(frm.cbxAño.Value, Integer), frm.txtFirma.Text)
                CommonMembers.AbrirFicheroDoc(arr)
                ' Unchecking and re-executing refreshes the grid after generation, so the same
                ' rows are not processed twice by accident.
                Me.Grid.UnCheckAllRecords()
                Me.Execute()
            Else
                Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            End Using
        Else
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
    ''' <summary>
    ''' Same flow as the IRPF action, but with no dialog: every checked row goes straight to
    ''' contract generation.
    ''' </summary>
    Private Sub AccionGenerarContrato()
        If Me.Grid.CheckedRecordsCount > 0 Then
            Dim dt As DataTable = Me.Grid.CheckedRecords
            Dim arr As String() = ObraPromoGeneral.GenerarContratos(dt)
            CommonMembers.AbrirFicheroDoc(arr)
            Me.Grid.UnCheckAllRecords()
            Me.Execute()
        Else
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
    Private Sub VerFichaVenta()

        ' Opens the sale record of the grid's current row, found by its IDLocal.
        ObraPromoGeneral.AbrirFichaVenta(CInt(Me.Grid.Value("IDLocal")))

    End Sub
    Private Sub AccionAbrirObra()
        ' Uses the IDObra of the current row, not the checked rows.
        ObraPromoGeneral.AbrirObra(CInt(Me.Grid.Value("IDObra")))


    End Sub
    ''' <summary>
    ''' Opens the sale record only when the click lands on a cell or record preview in the
    ''' "AbrirFicha" column. Clicks on headers, empty space or other columns do nothing.
    ''' </summary>
    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        Dim col As Janus.Windows.GridEX.GridEXColumn = Grid.ColumnFromPoint
        If Not IsNothing(col) Then
            Dim area As Janus.Windows.GridEX.GridArea

            area = Grid.HitTest

            If area = Janus.Windows.GridEX.GridArea.Cell Or area = Janus.Windows.GridEX.GridArea.RecordPreview Then
                Select Case col.Key
                    Case "AbrirFicha"
                        VerFichaVenta()
                End Select
            End If

        End If
    End Sub

    Private Sub CIFichaVenta_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles Me.QueryExecuted
        ' Sums ImpVentaA over the rows the grid returns, after every query.
        Me.nxtTotal.Value = Me.Grid.GetTotal(Me.Grid.Columns("ImpVentaA"), Janus.Windows.GridEX.AggregateFunction.Sum)
    End Sub
    Private Sub CIFichaVenta_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        e.Filter.Add("IDObra", FilterOperator.Equal, Me.advIDObra.Value, FilterType.Numeric)
        e.Filter.Add("IDCliente", FilterOperator.Equal, Me.advIDCliente.Text, FilterType.String)
        e.Filter.Add("IDClaseLocal", FilterOperator.Equal, Me.advIDTipoLocal.Text, FilterType.String)
        e.Filter.Add("Piso", FilterOperator.Equal, Me.txtPiso.Text, FilterType.String)
        e.Filter.Add("Letra", FilterOperator.Equal, Me.txtLetra.Text, FilterType.String)
        ' These two FechaVenta conditions form an inclusive date range, from cbxFechaDesde to
        ' cbxFechaHasta.
        e.Filter.Add("FechaVenta", FilterOperator.GreaterThanOrEqual, Me.cbxFechaDesde.Value, FilterType.Date)
        e.Filter.Add("FechaVenta", FilterOperator.LessThanOrEqual, Me.cbxFechaHasta.Value, FilterType.Date)

        e.Filter.Add("Estado", FilterOperator.Equal, Me.cbxEstadoObra.Value, FilterType.Numeric)
        If Me.cbxVendido.Value <> enumBoolean.Todos Then
            e.Filter.Add("Vendido", FilterOperator.Equal, Me.cbxVendido.Value, FilterType.Boolean)
        End If

    End Sub
    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        MyBase.OnFilterClearing(e)
        LoadDefaultQueryExecuting()
    End Sub
    Private Sub MntoFichaVenta_SetReportSelectionCriteria(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportSelectionCriteriaEventArgs) Handles Me.SetReportSelectionCriteria
        ' Only the LSTITVENTA report receives an obra condition, and only when an obra has been
        ' entered.
        If e.Alias = "LSTITVENTA" Then
            If Cyrinex.Expertis.Engine.Global.Length(Me.advIDObra.Value) > 0 Then
                e.Filter.Add(New Cyrinex.Expertis.Engine.NumberFilterItem("IDObra", Me.advIDObra.Value))
            End If
        End If

    End Sub


End Class
