' Shows the inter-company invoices of one fiscal year that consolidation compares, pairing each
' sales invoice with its purchase invoice and their amounts. The year comes either from parameters
' passed when the form opens or from the search box. Running the query reloads the grid from the
' server and can narrow it to rows with or without error text. On load, parameters are bound
' first, then the company dropdowns, the error filter combo and the grid action are set up. Rows
' are coloured by format styles, and the error column button shows the error text read-only.
Option Compare Text

Imports Cyrinex.Expertis.Business.Consolidacion
Imports Cyrinex.Expertis.Business.FA
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DM
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class CIConsolidaFacturas

#Region "Constructor"

    Public Sub New()

        MyBase.New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

#Region "Métodos"

    ''' <summary>
    ''' Both company columns are bound to the same table of databases the user can access, so the
    ''' sales and purchase dropdowns offer the same choices.
    ''' </summary>
    Private Sub LoadEmpresas()

        ' Hacemos que cargue las empresas que puede ver en el desplegable
        ' de empresa, a través del process que nos devuelve las bases de datos
        ' donde el usuario tiene acceso
        Dim dt As DataTable

        dt = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Comunes.GetUserDataBases, Nothing)

        Me.Grid.Columns("IDEmpresaFV").DropDown.SetDataBinding(dt, Nothing)
        Me.Grid.Columns("IDEmpresaFC").DropDown.SetDataBinding(dt, Nothing)
    End Sub

    ''' <summary>
    ''' Only parameters of type DataConsolidaFact are used; anything else, or nothing, leaves the
    ''' grid empty until a query runs. The year is copied into the search box so that a later query
    ''' reloads that same year.
    ''' </summary>
    Private Sub LoadParams()

        If Not Me.Params Is Nothing Then

            If TypeOf Me.Params Is DataConsolidaFact Then

                Dim dtData As DataTable
                Dim ejercicio As String

                dtData = CType(Me.Params, DataConsolidaFact).DtData
                ejercicio = CType(Me.Params, DataConsolidaFact).IDEjercicio

                BindEditEvents(dtData)
                Grid.DataSource = dtData

                Me.AdvEjercicio.Value = ejercicio

                BindEditEvents(dtData)
            End If
        End If

    End Sub

    Private Sub LoadEnums()
        CmbError.DataSource = EnumData.EnumView("enumBoolean")
        CmbError.Value = enumBoolean.Todos

    End Sub

    Private Sub AccionCargarFacturas()
        Dim dtFacturas As DataTable
        Cursor = Cursors.WaitCursor
        Try
        dtFacturas = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf ConsolidaFactInterEmpresa.GetFactConsolidacion, Me.AdvEjercicio.Value)
        Grid.DataSource = dtFacturas

        BindEditEvents(dtFacturas)
        Dim dv As DataView
        If Me.CmbError.Value <> enumBoolean.Todos Then
            dv = New DataView(dtFacturas)
            Select Case CmbError.Value
                Case enumBoolean.True
                    dv.RowFilter = "NOT Error IS NULL"
                Case enumBoolean.False
                    dv.RowFilter = "Error IS NULL"
            End Select
            Grid.DataSource = dv
        End If

        Finally
        Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub LoadGridActions()

        Me.Grid.Actions.Add("Abrir Factura Venta", AddressOf Me.AccionAbrirFactura, ExpertisApp.GetIcon("xFacturaVenta.ico", Nothing))
    End Sub

    ''' <summary>
    ''' Reads IDFacturaVenta from the current grid row, so it opens the sales invoice of whichever
    ''' row is selected.
    ''' </summary>
    Private Sub AccionAbrirFactura()

        ExpertisApp.OpenForm("MFACTV", New FilterItem("IDFactura", FilterOperator.Equal, Me.Grid.GetValue("IDFacturaVenta")), Nothing, Nothing)
    End Sub

#End Region

#Region "Eventos"

    Private Sub CIConsolidaFacturas_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared

        Me.CmbError.Value = enumBoolean.Todos
    End Sub

    Private Sub CIConsolidaFacturas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        LoadParams()
        LoadEmpresas()
        LoadEnums()
        LoadGridActions()

    End Sub

    ''' <summary>
    ''' With no year selected, no load is run and only a warning is shown, because the year is the
    ''' only argument the load takes.
    ''' </summary>
    Private Sub CIConsolidaFacturas_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        If Length(Me.AdvEjercicio.Value) > 0 Then
            AccionCargarFacturas()
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar un Ejercicio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Restricts the year search to years whose Consolidacion flag is set.
    ''' </summary>
    Private Sub AdvEjercicio_SetPredefinedFilter(ByVal sender As System.Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvEjercicio.SetPredefinedFilter

        e.Filter.Add("Consolidacion", FilterOperator.Equal, True)
    End Sub

    Private Sub Grid_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.ColumnButtonClick

        Select Case e.Column.Key
            Case "Error"

                ' The dialog opens only when the current row has error text; empty or null errors
                ' do nothing. The form is disposed as soon as the modal dialog closes.
                If Length(Me.Grid.GetValue("Error")) > 0 Then
                    Dim frm As New FormularioTexto()
                    frm.Texto = CType(Me.Grid.GetValue("Error"), String)
                    frm.SoloLectura = True
                    frm.CrearObservaciones = False
                    frm.ShowDialog()
                    frm.Dispose()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Rows with no purchase invoice get the not-found style. Otherwise the amount style also needs
    ''' the Error check to pass and the purchase and sales amounts to differ, for example 100
    ''' against 95. Equal amounts keep the default style.
    ''' </summary>
    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow

        If Length(e.Row.Cells("IDFacturaCompra").Value) = 0 Then
            e.Row.RowStyle = Me.Grid.FormatStyles("FMTErrorNoExiste")
        Else
            If Length(e.Row.Cells("Error")) > 0 Then
                If e.Row.Cells("ImporteFC").Value <> e.Row.Cells("ImporteFV").Value Then
                    e.Row.RowStyle = Me.Grid.FormatStyles("FMTErrorImporte")
                End If
            End If
        End If
    End Sub

#End Region

End Class
End Namespace
