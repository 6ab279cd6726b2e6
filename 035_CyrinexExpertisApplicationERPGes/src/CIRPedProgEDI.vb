' Loads EDI order files from the folder of a chosen format into a grid, and then integrates the
' checked grid rows through a background process. The load handler registers the toolbar actions
' and fills the format combo. Both read actions go through BorrarLeer, which picks a handler by
' format type, runs it, requeries the grid and shows or hides the Errores column by the outcome.
' Grid formatting and clicks surface per-row errors and details. Option Compare Text makes string
' comparisons such as the column keys in Grid_Click case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class CIRPedProgEDI
    Inherits CIMnto

    ''' <summary>
    ''' Read by Grid_FormattingRow, where a True value suppresses the per-row error highlighting.
    ''' </summary>
    Private mformatting As Boolean

    Private Sub CIRPedProgEDI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadToolbarActions()
        LoadCombos()
    End Sub

    Private Sub LoadToolbarActions()
        ' The first two actions differ only in the enumAcciones value they pass to BorrarLeer.
        Me.FormActions.Add("Borrar y Crear", AddressOf Me.AccionBorrarCrear, ExpertisApp.GetIcon("disk_blue_error.ico", Nothing))
        Me.FormActions.Add("Leer y Anexar", AddressOf Me.AccionAnexar, ExpertisApp.GetIcon("disk_blue_ok.ico", Nothing))
        Me.AddSeparator()
        Me.FormActions.Add("Integrar en eXpertis", AddressOf Me.IntegrarExpertis, ExpertisApp.GetIcon("data_into.ico", Nothing))

    End Sub

    Private Sub LoadCombos()
        Dim de1 As New Business.EDI.EDIFormatoLineas

        ' Only format lines whose Entidad equals 1 are offered; the selected row later supplies
        ' the type and folders used by BorrarLeer.
        Me.cbxEDIFormato.DataSource = de1.Filter(New NumberFilterItem("Entidad", 1), Nothing, Nothing)
    End Sub

    Private Enum enumAcciones
        BorrarCrear
        Anexar
    End Enum

    Private Sub AccionBorrarCrear()
        BorrarLeer(enumAcciones.BorrarCrear)
    End Sub

    Private Sub AccionAnexar()
        BorrarLeer(enumAcciones.Anexar)
    End Sub

    ''' <summary>
    ''' Requires a selected format and a non-empty source folder, otherwise it only shows a warning.
    ''' </summary>
    Private Sub BorrarLeer(ByVal o As enumAcciones)
        If Engine.Global.Length(Me.cbxEDIFormato.Value) > 0 Then
            Dim DirectorioCopia As String
            Dim DirectorioFichero As String
            Dim Entidad As String
            Dim TipoFormato As BusinessEnum.enumFormatosEDI
            Dim GEDI As GestionEDI
            Dim resultado As Boolean
            Dim obj As Object

            obj = Me.cbxEDIFormato.SelectedItem
            ' The selected combo row is read once per column. TipoFormato is cast to the format
            ' enum that drives the handler choice below.
            TipoFormato = CType(obj("TipoFormato"), BusinessEnum.enumFormatosEDI)
            obj = Me.cbxEDIFormato.SelectedItem
            Entidad = CStr(obj("Entidad"))
            obj = Me.cbxEDIFormato.SelectedItem
            DirectorioFichero = CStr(obj("DirectorioFichero"))
            obj = Me.cbxEDIFormato.SelectedItem
            DirectorioCopia = CStr(obj("DirectorioCopia"))

            If Engine.Global.Length(DirectorioFichero) > 0 Then
                GEDI = Nothing
                ' Only the Expertis and Otro types create a handler. For any other type GEDI stays
                ' Nothing, and the method ends with no read, requery or message.
                Select Case TipoFormato
                    Case BusinessEnum.enumFormatosEDI.Expertis
                        GEDI = New GestionEDIExpertis(TipoFormato, Entidad, DirectorioFichero, DirectorioCopia)
                    Case BusinessEnum.enumFormatosEDI.Otro
                        GEDI = New GestionEDIExterno(TipoFormato, Entidad, DirectorioFichero, DirectorioCopia)
                End Select
                If Not GEDI Is Nothing Then
                    resultado = False
                    If o = enumAcciones.BorrarCrear Then
                        ' A False result means the files were read but some data had errors. That
                        ' result decides whether the Errores column stays visible after the
                        ' requery.
                        resultado = GEDI.BorrarLeer
                    Else
                        resultado = GEDI.Leer
                    End If
                    ' Checks are cleared before Execute reloads the grid, so no stale selection
                    ' carries over to the newly read rows.
                    Me.Grid.UnCheckAllRecords()
                    Me.Execute()
                    If Not resultado Then
                        Me.Grid.Columns("Errores").Visible = True
                        ExpertisApp.GenerateMessage("La lectura de los ficheros ha finalizado, pero existen errores en los datos introducidos.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Else
                        Me.Grid.Columns("Errores").Visible = False
                        ExpertisApp.GenerateMessage("El proceso ha finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            Else
                ExpertisApp.GenerateMessage("No hay una carpeta donde leer los ficheros.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            ExpertisApp.GenerateMessage("Seleccione el formato de archivo que desea leer.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub IntegrarExpertis()
        Dim dt As DataTable
        Dim dw As DataRow
        Dim lstID As List(Of Integer)

        dt = Me.Grid.CheckedRecords
        ' A missing or empty checked set stops the integration with an informational message.
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            lstID = New List(Of Integer)
            For Each dw In dt.Select()
                lstID.Add(CInt(dw("IDPedidoEDI")))
            Next
            Dim de As New DataEngine
            ' The process gets the IDPedidoEDI of every checked row and returns a log. A Nothing
            ' log skips all messages, but the grid is still unchecked and requeried.
            Dim dmicro As Business.EDI.LogProcessEDI = de.RunProcess(GetType(Business.EDI.prcIntegrarEDI), lstID)
            If Not dmicro Is Nothing Then
                If dmicro.LogProcessItems.Count > 0 Then
                    ' Log entries go to General.TratarLog. An empty log gives the "no result"
                    ' notice instead.
                    General.TratarLog(dmicro)
                Else
                    ExpertisApp.GenerateMessage("El proceso no ha dado ningún resultado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
            Me.Grid.UnCheckAllRecords()
            Me.Execute()
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar al menos una línea para ejecutar esta acción.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub CIRPedProgEDI_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' Each search control adds an equality filter. IDPedido is typed numeric and the other
        ' three are strings.
        e.Filter.Add("IDCliente", FilterOperator.Equal, Me.advIDCliente.Text, FilterType.String)
        e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.advIDArticulo.Text, FilterType.String)
        e.Filter.Add("PedidoCliente", FilterOperator.Equal, Me.txtPedidoCliente.Text, FilterType.String)
        e.Filter.Add("IDPedido", FilterOperator.Equal, Me.txtIDPedido.Text, FilterType.Numeric)
    End Sub

    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        ' Only data rows are examined. Any loaded row with error text makes the whole Errores
        ' column visible again, even after BorrarLeer hid it, and shows image 1 in that cell.
        If (e.Row.RowType = Janus.Windows.GridEX.RowType.Record) And Not mformatting Then
            If Not (e.Row.Cells("Errores") Is Nothing) Then
                If Engine.Global.Length(e.Row.Cells("Errores").Value) > 0 Then
                    Me.Grid.Columns("Errores").Visible = True
                    e.Row.Cells("Errores").ImageIndex = 1
                End If
            End If
        End If
    End Sub

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Grid.Click
        Dim HitTest As Janus.Windows.GridEX.GridArea
        Dim column As Janus.Windows.GridEX.GridEXColumn
        Dim frm As frmErrores
        Dim mgrid As Cyrinex.Expertis.Engine.UI.Grid

        ' Clicks are acted on only in the EditRecord state and only when they land on a cell.
        If Me.RecordsState = RecordsState.EditRecord Then
            mgrid = Me.Grid
            HitTest = mgrid.HitTest()
            If HitTest = Janus.Windows.GridEX.GridArea.Cell Then
                column = mgrid.ColumnFromPoint()
                If Not IsNothing(column) Then
                    Select Case column.Key
                        Case "BtnDetalles"
                            ' Opens the detail form filtered to the clicked row's IDPedidoEDI.
                            ExpertisApp.OpenForm("CIDETRPEDI", New NumberFilterItem("IDPedidoEDI", mgrid.Value("IDPedidoEDI")), Nothing, Nothing)
                        Case "Errores"
                            If Engine.Global.Length(Me.Grid.Value("Errores")) > 0 Then
                                ' The error text is shown in a modal dialog, which is disposed
                                ' once it closes.
                                frm = New frmErrores
                                frm.Texto = CStr(mgrid.Value("Errores"))
                                frm.ShowDialog()
                                frm.Dispose()
                            End If
                    End Select
                End If
            End If
            mgrid = Nothing
        End If
    End Sub

    Private Sub CIRPedProgEDI_RecordStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.RecordStateChanged
        ' In EditNew state every execute command is disabled, including integration. Any other
        ' state re-enables them all.
        If Me.RecordsState = RecordsState.EditNew Then
            For Each oCommand As Janus.Windows.UI.CommandBars.UICommand In Me.ExecuteActions.Commands
                oCommand.Enabled = Janus.Windows.UI.InheritableBoolean.False
            Next
        Else
            For Each oCommand As Janus.Windows.UI.CommandBars.UICommand In Me.ExecuteActions.Commands
                oCommand.Enabled = Janus.Windows.UI.InheritableBoolean.True
            Next
        End If
    End Sub

End Class
