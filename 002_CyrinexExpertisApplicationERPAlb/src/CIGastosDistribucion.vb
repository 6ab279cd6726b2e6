' Lists distribution delivery notes together with any credit note and credit invoice tied to each,
' and creates the missing credit notes. On load it registers the form and grid actions, binds the
' yes/no combo and sets default filter values; QueryExecuting turns those controls into the query
' filter. The generate actions send delivery note IDs to the PrcAlbaranarEntregasDistrib process
' and, when a log comes back, re-run the query and pass the log to CommonMembers.TratarLog.
' Right-clicking the grid shows only the commands that fit the current row, and the report events
' restrict both reports to the credit invoices present in the grid. Option Compare Text makes
' string comparisons, including the Select Case on report aliases, case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Negocio.CentroGestion
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.UI.EnumData
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports System.ComponentModel

Public Class CIGastosDistribucion
    ''' <summary>
    ''' Report aliases matched against e.Alias in the two report events.
    ''' </summary>
    Private Const cnRPT_ALIAS_CARTA As String = "CARTADIS"
    Private Const cnRPT_ALIAS_LISTADO As String = "COMISDIS"
    ''' <summary>
    ''' These captions are also the keys Grid_MouseUp uses to find the commands in
    ''' UiCommandManager1, so renaming one means changing both places at once.
    ''' </summary>
    Private Const cnABRIR_CLIENTE As String = "Abrir Distribuidor"
    Private Const cnABRIR_ALBARAN_ENTREGA As String = "Abrir Albarán Entrega"
    Private Const cnABRIR_ALBARAN_ABONO As String = "Abrir Albarán Abono"
    Private Const cnABRIR_FACTURA_ABONO As String = "Abrir Factura Abono"
    Private Const cnGENERAR_ALBARAN_ABONO As String = "Generar Albarán Abono"

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Skipped in the designer. The enum source must be bound before InitFilterCriteria assigns a
    ''' value to the combo.
    ''' </summary>
    Private Sub CIGastosDistribucion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            LoadFormActions()
            LoadGridActions()

            LoadEnums()

            InitFilterCriteria()
        End If
    End Sub
    ''' <summary>
    ''' The form-level action works on every checked row, while the grid action of the same caption
    ''' works only on the current row.
    ''' </summary>
    Private Sub LoadFormActions()
        FormActions.Add(cnGENERAR_ALBARAN_ABONO, New ActionProcedure(AddressOf GenerarAbonoDistribucionMasivo), ExpertisApp.GetIcon("xAlbaranesVenta.ico"))
    End Sub
    Private Sub LoadGridActions()
        Grid.Actions.Add(cnABRIR_CLIENTE, New ActionProcedure(AddressOf AbrirCliente), ExpertisApp.GetIcon("xClientes.ico"))
        Grid.Actions.Add(cnABRIR_ALBARAN_ENTREGA, New ActionProcedure(AddressOf AbrirAlbaranEntrega), ExpertisApp.GetIcon("xAlbaranesVenta.ico"))
        Grid.Actions.Add(cnABRIR_ALBARAN_ABONO, New ActionProcedure(AddressOf AbrirAlbaranAbono), ExpertisApp.GetIcon("xAlbaranesVenta.ico"))
        Grid.Actions.Add(cnABRIR_FACTURA_ABONO, New ActionProcedure(AddressOf AbrirFacturaAbono), ExpertisApp.GetIcon("xFacturaVenta.ico"))
        Grid.Actions.Add(cnGENERAR_ALBARAN_ABONO, New ActionProcedure(AddressOf GenerarAbonoDistribucion), ExpertisApp.GetIcon("xAlbaranesVenta.ico"))
    End Sub
    Private Sub LoadEnums()
        CmbAbonoPdte.DataSource = EnumData.EnumView("enumBoolean")
    End Sub
    ''' <summary>
    ''' Also runs from FilterCleared, so clearing the filter restores today's date, "Sí" and the
    ''' default counter rather than leaving the controls empty.
    ''' </summary>
    Private Sub InitFilterCriteria()
        cbxFechaAlbaran.Value = Date.Today

        CmbAbonoPdte.Value = enumBoolean.Sí

        LoadContadorPorDefecto()
    End Sub
    Private Sub LoadContadorPorDefecto()
        ' Asks the business layer for the default counter of the delivery note entity for the
        ' user's management centre.
        AdvIDContador.Value = ExpertisApp.ExecuteTask(Of ContadorEntidad, String)(AddressOf GetContadorPredeterminadoCGestionUsuario, ContadorEntidad.Albaranes)
    End Sub

    Private Sub AdvIDContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvIDContador.SetPredefinedFilter
        ' Limits the counter search to counters of the sales delivery note header entity.
        e.Filter.Add(New StringFilterItem("Entidad", FilterOperator.Equal, "AlbaranVentaCabecera"))
    End Sub

    ''' <summary>
    ''' Each Abrir method does nothing when the row's ID is empty; otherwise it closes an open
    ''' instance of the target form and opens a new one filtered to that ID.
    ''' </summary>
    Private Sub AbrirCliente()
        If Length(Grid.Value("IDClienteDistribuidor")) > 0 Then
            Dim cForm As String = "MCLIENTE"

            If ExpertisApp.IsFormOpen(cForm) Then
                ExpertisApp.CloseForm(cForm)
            End If

            ExpertisApp.OpenForm(cForm, New StringFilterItem("IDCliente", Grid.Value("IDClienteDistribuidor")))
        End If
    End Sub
    Private Sub AbrirAlbaranEntrega()
        If Length(Grid.Value("IDAlbaranEntrega")) > 0 Then
            Dim cForm As String = "MALB"

            If ExpertisApp.IsFormOpen(cForm) Then
                ExpertisApp.CloseForm(cForm)
            End If

            ' The entrega and abono actions open the same form and differ only in the column that
            ' supplies the IDAlbaran value.
            ExpertisApp.OpenForm(cForm, New NumberFilterItem("IDAlbaran", Grid.Value("IDAlbaranEntrega")))
        End If
    End Sub
    Private Sub AbrirAlbaranAbono()
        If Length(Grid.Value("IDAlbaranAbono")) > 0 Then
            Dim cForm As String = "MALB"

            If ExpertisApp.IsFormOpen(cForm) Then
                ExpertisApp.CloseForm(cForm)
            End If

            ExpertisApp.OpenForm(cForm, New NumberFilterItem("IDAlbaran", Grid.Value("IDAlbaranAbono")))
        End If
    End Sub
    Private Sub AbrirFacturaAbono()
        If Length(Grid.Value("IDFacturaAbono")) > 0 Then
            Dim cForm As String = "MFACTV"

            If ExpertisApp.IsFormOpen(cForm) Then
                ExpertisApp.CloseForm(cForm)
            End If

            ExpertisApp.OpenForm(cForm, New NumberFilterItem("IDFactura", Grid.Value("IDFacturaAbono")))
        End If
    End Sub

    ''' <summary>
    ''' Collects the checked rows that have a delivery note but no credit note yet and credits all
    ''' of them in one process run.
    ''' </summary>
    Private Sub GenerarAbonoDistribucionMasivo()
        If CheckedRecordsCount > 0 Then
            Me.Cursor = Cursors.WaitCursor
            Dim IDsAlba() As Integer = {}
            For Each dr As DataRow In CheckedRecords.Rows
                ' Nz with Nothing makes a null ID compare as 0. For example, a row with
                ' IDAlbaranEntrega 15 and a null IDAlbaranAbono is taken, while a row whose
                ' IDAlbaranAbono is 22 is skipped.
                If Nz(dr("IDAlbaranEntrega"), Nothing) <> 0 AndAlso Nz(dr("IDAlbaranAbono"), Nothing) = 0 Then
                    ' Resizing to the current length adds one slot, and the new ID goes into that
                    ' last slot. For example, an array of 2 becomes 3, with the new ID at index 2.
                    ReDim Preserve IDsAlba(IDsAlba.Length)
                    IDsAlba(IDsAlba.Length - 1) = CInt(dr("IDAlbaranEntrega"))
                End If
            Next

            ' The cursor is reset before the message box, because the method returns early here.
            If IDsAlba.Length = 0 Then
                Me.Cursor = Cursors.Default
                ExpertisApp.GenerateMessage("Los registros seleccionados no pueden ser abonados o ya lo están.")
                Exit Sub
            End If

            Dim MyData As New DataPrcCrearAlbaranVentaAbono(IDsAlba)

            ' The counter and date are optional. Each is copied into the process data only when
            ' its control holds a value.
            If Length(AdvIDContador.Value) > 0 Then
                MyData.IDContador = CType(AdvIDContador.Value, String)
            End If

            ' An empty date box yields Date.MinValue through Nz, so FechaAlbaran is then left
            ' unset.
            If Nz(cbxFechaAlbaran.Value, Date.MinValue) <> Date.MinValue Then
                MyData.FechaAlbaran = cbxFechaAlbaran.Value
            End If

            Dim de As New DataEngine
            Dim aLog As AlbaranLogProcess = de.RunProcess(GetType(PrcAlbaranarEntregasDistrib), MyData)
            Me.Cursor = Cursors.Default

            ' Re-running the query refreshes the rows. Because QueryExecuting unchecks all
            ' records, the rows just credited no longer stay checked.
            If Not aLog Is Nothing Then
                Me.Execute()
                CommonMembers.TratarLog(aLog, enumTipoDocumentoCreado.AlbaranVentaAbono, True)
            End If

        Else
            ExpertisApp.GenerateMessage("Debe seleccionar los Albaranes a abonar.")
        End If

    End Sub

    ''' <summary>
    ''' Single-row version with the same eligibility test on the current row. If the row already has
    ''' a credit note or has no delivery note, nothing happens and no message is shown.
    ''' </summary>
    Private Sub GenerarAbonoDistribucion()
        If Nz(Grid.Value("IDAlbaranEntrega"), Nothing) <> 0 AndAlso Nz(Grid.Value("IDAlbaranAbono"), Nothing) = 0 Then
            Me.Cursor = Cursors.WaitCursor

            Dim MyData As New DataPrcCrearAlbaranVentaAbono(CInt(Grid.Value("IDAlbaranEntrega")))

            If Length(AdvIDContador.Value) > 0 Then
                MyData.IDContador = CType(AdvIDContador.Value, String)
            End If

            If Nz(cbxFechaAlbaran.Value, Date.MinValue) <> Date.MinValue Then
                MyData.FechaAlbaran = cbxFechaAlbaran.Value
            End If

            Dim de As New DataEngine
            Dim aLog As AlbaranLogProcess = de.RunProcess(GetType(PrcAlbaranarEntregasDistrib), MyData)
            Me.Cursor = Cursors.Default

            If Not aLog Is Nothing Then
                Me.Execute()
                CommonMembers.TratarLog(aLog, enumTipoDocumentoCreado.AlbaranVentaAbono, True)
            End If
        End If

    End Sub

    Private Sub CIGastosDistribucion_QueryExecuting(ByVal sender As Object, ByRef e As Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' The checked set belongs to the previous result, so it is cleared before each query.
        UnCheckAllRecords()
        e.Filter.Add("IDAlbaranEntrega", FilterOperator.GreaterThanOrEqual, advIdAlbaranDesde.Value, FilterType.Numeric)
        e.Filter.Add("IDAlbaranEntrega", FilterOperator.LessThanOrEqual, advIdAlbaranHasta.Value, FilterType.Numeric)
        e.Filter.Add("FechaAlbaran", FilterOperator.GreaterThanOrEqual, cbxFechaDesde.Value, FilterType.Date)
        e.Filter.Add("FechaAlbaran", FilterOperator.LessThanOrEqual, cbxFechaHasta.Value, FilterType.Date)
        e.Filter.Add("IDClienteDistribuidor", FilterOperator.Equal, advIdCliente.Value, FilterType.String)

        ' With Sí, only rows without a credit note are listed. With No, only credited rows.
        ' With Indiferente or an empty box, no condition is added, so both appear.
        If Nz(CmbAbonoPdte.Value, enumBoolean.NoInicializado) <> enumBoolean.NoInicializado Then
            e.Filter.Add(New IsNullFilterItem("IDAlbaranAbono", (CmbAbonoPdte.Value = enumBoolean.Sí)))
        End If

    End Sub

    Private Sub CIGastosDistribucion_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        ' Puts the default criteria back after the base form clears the filter controls.
        InitFilterCriteria()
    End Sub

    Private Sub Grid_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseUp
        ' Before the menu shows, the open and generate credit note commands are made mutually
        ' exclusive, based on whether the current row already has a credit note.
        If e.Button = MouseButtons.Right Then
            If Not IsNothing(Grid) AndAlso Grid.RowCount > 0 Then
                With Me.Grid
                    ' A null IDAlbaranAbono becomes Nothing, which compares as 0, so the row
                    ' counts as not credited.
                    If Nz(.Value("IDAlbaranAbono"), Nothing) > 0 Then
                        .UiCommandManager1.Commands(cnABRIR_ALBARAN_ABONO).Visible = Janus.Windows.UI.InheritableBoolean.True
                        .UiCommandManager1.Commands(cnGENERAR_ALBARAN_ABONO).Visible = Janus.Windows.UI.InheritableBoolean.False
                    Else
                        .UiCommandManager1.Commands(cnABRIR_ALBARAN_ABONO).Visible = Janus.Windows.UI.InheritableBoolean.False
                        .UiCommandManager1.Commands(cnGENERAR_ALBARAN_ABONO).Visible = Janus.Windows.UI.InheritableBoolean.True
                    End If
                    ' The invoice command is shown only when the row carries a credit invoice ID.
                    If Length(.Value("IDFacturaAbono")) > 0 Then
                        .UiCommandManager1.Commands(cnABRIR_FACTURA_ABONO).Visible = Janus.Windows.UI.InheritableBoolean.True
                    Else
                        .UiCommandManager1.Commands(cnABRIR_FACTURA_ABONO).Visible = Janus.Windows.UI.InheritableBoolean.False
                    End If
                End With
            End If
        End If
    End Sub

    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        ' Rows without a credit note, whether null or 0, get the fmtNoAbonado style. Credited rows
        ' keep the default style.
        If Nz(e.Row.Cells("IDAlbaranAbono").Value, 0) = 0 Then
            e.Row.RowStyle = Grid.FormatStyles("fmtNoAbonado")
        End If
    End Sub

    Private Sub CIGastosDistribucion_SetReportDesignObjects(ByVal sender As Object, ByVal e As Expertis.Engine.UI.ReportDesignObjectsEventArgs) Handles MyBase.SetReportDesignObjects
        Select Case e.Alias
            Case cnRPT_ALIAS_CARTA
                ' For the letter report the user picks a date range first. Closing the dialog with
                ' anything but OK cancels the report.
                Dim oManager As New frmDatosImpresion
                If oManager.ShowDialog() = DialogResult.OK Then
                    ' CDate(Nothing) is Date.MinValue, so a formula is filled only when the dialog
                    ' returned a real date.
                    If Not CDate(oManager.FechaDesde) = CDate(Nothing) Then
                        e.Formulas("FechaDesde").Text = oManager.FechaDesde
                    End If
                    If Not CDate(oManager.FechaHasta) = CDate(Nothing) Then
                        e.Formulas("FechaHasta").Text = oManager.FechaHasta
                    End If
                Else
                    e.Cancel = True
                End If
        End Select
    End Sub

    Private Sub CIGastosDistribucion_SetReportSelectionCriteria(ByVal sender As Object, ByVal e As Expertis.Engine.UI.ReportSelectionCriteriaEventArgs) Handles MyBase.SetReportSelectionCriteria
        Select Case e.Alias
            Case cnRPT_ALIAS_CARTA, cnRPT_ALIAS_LISTADO
                ' Reads all rows of the grid's data table, not just the checked ones, and keeps
                ' the non-null credit invoice IDs without repeats. For example, rows with 7, 7,
                ' null and 9 give {7, 9}.
                Dim IDs As List(Of Object) = CType(Me.Grid.DataSource, DataTable).AsEnumerable().Where(Function(p) Not p.IsNull("IDFacturaAbono")). _
                                                                Select(Function(p) p("IDFacturaAbono")).Distinct().ToList()
                ' The list filter is added for one or more distinct invoices. With none, the
                ' report criteria are left unchanged.
                If IDs.Count > 0 Then
                    e.Filter.Add(New InListFilterItem("IDFacturaAbono", IDs.ToArray(), FilterType.Numeric))
                End If
        End Select
    End Sub

End Class
