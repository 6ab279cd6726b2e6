' Lists customer risk rows and lets the user recompute risk, or block and unblock checked
' customers in bulk. On load, LoadERPData reads the AplicacionGestionAlquiler parameter into
' mblnGestAlq. That flag picks the view the grid queries, which toolbar actions are registered and
' whether the date frame shows, so it must be set before the toolbar set-up. Each bulk action
' reads Grid.CheckedRecords, builds a data object and passes it to a business method through
' ExpertisApp.ExecuteTask, then unchecks the rows and re-runs the query so the grid shows the
' result. QueryExecuting turns the filter controls into filter items, and grid events style
' exceeded rows and edit the block text; Option Compare Text makes string comparisons here
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Application.ERP.CommonClasses


<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1904")> Public Class CIBloqueoCltes
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    ''' <summary>
    ''' View queried when mblnGestAlq is True; LoadERPData assigns it to ViewName, and the other
    ''' constant is used otherwise.
    ''' </summary>
    Private Const mViewConAlquiler As String = "vCIClientesRiesgoBloqueoCltesConAlquiler"
    Private Const mViewSinAlquiler As String = "vCIClientesRiesgoBloqueoCltes"

    ''' <summary>
    ''' Set by LoadERPData from the business parameter; read at load and again in QueryExecuting to
    ''' decide whether to stamp the current date and time.
    ''' </summary>
    Private mblnGestAlq As Boolean

    ''' <summary>
    ''' The four risk range boxes start as DBNull so Length in QueryExecuting sees them as empty and
    ''' adds no range filter until the user types a bound.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Añadir cualquier inicialización después de la llamada a InitializeComponent()
        FwRiesgoAceptadoD.Value = DBNull.Value
        FwRiesgoAceptadoH.Value = DBNull.Value
        FwRiesgoAplicarD.Value = DBNull.Value
        FwRiesgoAplicarH.Value = DBNull.Value
    End Sub

#Region " Eventos de Formulario "

    ''' <summary>
    ''' Order matters: LoadERPData sets mblnGestAlq and ViewName before the branch below reads the
    ''' flag. With the flag set, the last run date is shown and the risk calculation actions are
    ''' added besides the block actions; without it only the block actions exist and the date frame
    ''' stays hidden.
    ''' </summary>
    Private Sub CIBloqueoCltes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GridActions()
        LoadERPData()
        LoadEnums()

        If mblnGestAlq Then
            PonerUltimaFechaLanzamiento()
            ToolbarActions()
            ToolbarActionsBloqueo()
        Else
            ToolbarActionsBloqueo()
        End If

        Me.fraFechas.Visible = mblnGestAlq

    End Sub

    ''' <summary>
    ''' Reads the parameter and selects the view; ViewName must be set before the form first
    ''' queries.
    ''' </summary>
    Private Sub LoadERPData()
        Dim objParametro As New Business.General.Parametro
        mblnGestAlq = objParametro.AplicacionGestionAlquiler

        If mblnGestAlq Then
            Me.ViewName = mViewConAlquiler
        Else
            Me.ViewName = mViewSinAlquiler
        End If
    End Sub

    ''' <summary>
    ''' Each tri-state filter combo is bound to the enumboolean list and starts at None, which
    ''' QueryExecuting treats as no filter; FilterCleared resets them to the same value.
    ''' </summary>
    Private Sub LoadEnums()
        Me.FwIExcedidos.DataSource = New EnumData("enumboolean")
        Me.FwIExcedidos.Value = BusinessEnum.enumBoolean.None

        Me.fwiRiesgo.DataSource = New EnumData("enumboolean")
        Me.fwiRiesgo.Value = BusinessEnum.enumBoolean.None

        Me.fwiBloqueado.DataSource = New EnumData("enumboolean")
        Me.fwiBloqueado.Value = BusinessEnum.enumBoolean.None
    End Sub

    ''' <summary>
    ''' Registered only when mblnGestAlq is True.
    ''' </summary>
    Private Sub ToolbarActions()
        Me.FormActions.Add("Lanzar Cálculo del Riesgo", AddressOf Me.LanzarProcesoCalculoRiesgo)
        Me.FormActions.Add("Lanzar Cálculo del Riesgo Masivo", AddressOf Me.LanzarProcesoCalculoRiesgoAccMasivo)
    End Sub

    ''' <summary>
    ''' Registered in both branches of Load, so block and unblock are always on the toolbar.
    ''' </summary>
    Private Sub ToolbarActionsBloqueo()
        Me.FormActions.Add("Bloqueo Masivo de Clientes", AddressOf Me.BloqueoClientes)
        Me.FormActions.Add("Desbloqueo Masivo de Clientes", AddressOf Me.DesbloqueoClientes)
    End Sub

    ''' <summary>
    ''' The row action opens the customer form for the grid's current row through AbrirCliente.
    ''' </summary>
    Private Sub GridActions()
        Me.Grid.Actions.Add("Abrir cliente", AddressOf Me.AbrirCliente)

    End Sub

    ''' <summary>
    ''' Asks the business layer for the last process timestamp and shows it as short date and short
    ''' time. A result with zero ticks, such as a default DateTime, means no date came back, so the
    ''' labels keep their previous text.
    ''' </summary>
    Private Sub PonerUltimaFechaLanzamiento()
        Dim objdata As New Business.Negocio.ClienteAnalisisRiesgo
        Dim dtFecha As DateTime

        ' ExecuteTask takes an argument even for a method with no real input, so an empty Object
        ' is passed.
        dtFecha = ExpertisApp.ExecuteTask(Of Object, DateTime)(AddressOf Business.Negocio.ClienteAnalisisRiesgo.ObtenerFechaUltimaActualizacionProceso, New Object)
        If dtFecha.Ticks <= 0 Then
            Exit Sub
        End If
        Me.fwiFechaUltimoLanzamiento.Text = dtFecha.ToString("d")
        Me.fwiHoraUltimoLanzamiento.Text = dtFecha.ToString("t")

    End Sub

    ''' <summary>
    ''' Recomputes risk one customer at a time: for each checked row it asks CalculoFacturacion for
    ''' that customer's billing lines, copies every column of each line into a new row of the empty
    ''' ClienteAnalisisRiesgo table and stamps today's date, then sends the checked rows and the new
    ''' risk rows to CambioRegistros in one call.
    ''' </summary>
    Public Sub LanzarProcesoCalculoRiesgo()
        Dim clser As Business.Negocio.ClienteAnalisisRiesgo
        Dim dtBloqueoCltes As DataTable
        Dim dtRiesgoCltes As DataTable
        Dim fecha As DateTime
        Dim FilaRegistros As DataRow

        Dim strIdcliente As String
        Dim boolerror As Boolean

        If ExpertisApp.GenerateMessage("El proceso de Cálculo de Riesgo de clientes puede tardar varios minutos. ¿Desea continuar con el proceso.?", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then

            boolerror = False

            Me.Cursor = Cursors.WaitCursor

            ' Only checked rows are processed; with none checked the loop is skipped and
            ' CambioRegistros still runs with an empty risk table.
            dtBloqueoCltes = Me.Grid.CheckedRecords
            clser = New Business.Negocio.ClienteAnalisisRiesgo
            ' AddNew supplies an empty table with the target schema; the copy below needs it to
            ' hold every column name of the billing lines table, or the assignment fails.
            dtRiesgoCltes = clser.AddNew
            ' Date.Today has no time part, so the stamp is midnight of the current day; the bulk
            ' variant uses Now instead.
            fecha = Date.Today

            If (Not dtBloqueoCltes Is Nothing AndAlso dtBloqueoCltes.Rows.Count > 0) Then
                For Each FilaRegistros In dtBloqueoCltes.Rows
                    strIdcliente = FilaRegistros("IDCliente")

                    ' The filter and the last constructor argument both restrict the calculation
                    ' to this customer, so each iteration makes one server call.
                    Dim filtro As New Filter
                    filtro.Add("IDCliente", FilterOperator.Equal, strIdcliente)

                    Dim calculoFact As New Business.Obra.CalculoFacturacion
                    Dim configuracion As New Business.Obra.dataConfigCalculoFacturacion(Date.Now, filtro, 0, False, False, BusinessEnum.enumomACalculoRiesgoCliente.TodosClientes, strIdcliente)
                    Dim dtLineasFactAlquiler As DataTable

                    dtLineasFactAlquiler = ExpertisApp.ExecuteTask(Of Business.Obra.dataConfigCalculoFacturacion, DataTable)(AddressOf Business.Obra.CalculoFacturacion.GetLineasFacturacionAlquiler, configuracion)

                    If Not IsNothing(dtLineasFactAlquiler) AndAlso dtLineasFactAlquiler.Rows.Count > 0 Then
                        Dim rwAlquiler As DataRow
                        Dim rwRiesgo As DataRow
                        Dim col As DataColumn
                        For Each rwAlquiler In dtLineasFactAlquiler.Rows

                            rwRiesgo = dtRiesgoCltes.NewRow
                            For Each col In dtLineasFactAlquiler.Columns
                                ' Columns are matched by name, so a customer with 3 billing lines
                                ' adds 3 risk rows.
                                rwRiesgo(col.ColumnName) = rwAlquiler(col.ColumnName)
                            Next

                            ' Set after the copy so it wins over any same-named value from the
                            ' billing line.
                            rwRiesgo("FechaUltimaActualizacionProceso") = fecha

                            dtRiesgoCltes.Rows.Add(rwRiesgo)
                        Next
                    End If

                Next
            End If


            Dim datacambio As New Business.Negocio.ClienteAnalisisRiesgo.DataCambioRegistro

            datacambio.DtRegistro = dtBloqueoCltes
            datacambio.DtRiesgo = dtRiesgoCltes

            ' CambioRegistros receives the checked rows and the computed rows together in one
            ' task.
            ExpertisApp.ExecuteTask(Of Business.Negocio.ClienteAnalisisRiesgo.DataCambioRegistro)(AddressOf Business.Negocio.ClienteAnalisisRiesgo.CambioRegistros, datacambio)

            Me.Cursor = Cursors.Default

            ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The grid is refreshed and the last run labels re-read after the process.
            Me.Grid.UnCheckAllRecords()
            Me.Execute()
            PonerUltimaFechaLanzamiento()
        Else
            ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Same result as LanzarProcesoCalculoRiesgo but with one server call: billing lines are
    ''' fetched for all customers with no filter and an empty customer id, then split per checked
    ''' customer with DataTable.Select. Errors are shown in a message box.
    ''' </summary>
    Private Sub LanzarProcesoCalculoRiesgoAccMasivo()
        Try
            If ExpertisApp.GenerateMessage("El proceso de Cálculo de Riesgo de clientes puede tardar varios minutos. ¿Desea continuar con el proceso?", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                Dim dtBloqueoCltes As DataTable
                Dim fecha As DateTime
                Dim clser As Business.Negocio.ClienteAnalisisRiesgo
                Dim dtRiesgoCltes As DataTable
                Dim datacambio As Business.Negocio.ClienteAnalisisRiesgo.DataCambioRegistro

                Me.Cursor = Cursors.WaitCursor

                dtBloqueoCltes = Me.Grid.CheckedRecords
                clser = New Business.Negocio.ClienteAnalisisRiesgo
                dtRiesgoCltes = clser.AddNew
                ' Now keeps the time of day, so this stamp differs from the midnight stamp of the
                ' per-customer variant.
                fecha = Now
                'Recuperar las líneas para calcular el riesgo de cada cliente
                If (Not dtBloqueoCltes Is Nothing AndAlso dtBloqueoCltes.Rows.Count > 0) Then

                    ' Nothing as filter and String.Empty as customer make this a single call
                    ' covering every customer.
                    Dim configuracion As New Business.Obra.dataConfigCalculoFacturacion(Date.Now, Nothing, 0, False, False, BusinessEnum.enumomACalculoRiesgoCliente.TodosClientes, String.Empty)
                    Dim dtLineasFactAlquiler As DataTable
                    Dim index As Integer
                    Dim filtro As Filter

                    dtLineasFactAlquiler = ExpertisApp.ExecuteTask(Of Business.Obra.dataConfigCalculoFacturacion, DataTable)(AddressOf Business.Obra.CalculoFacturacion.GetLineasFacturacionAlquiler, configuracion)

                    ' If no lines come back the copy loop is skipped and CambioRegistros runs with
                    ' no risk rows.
                    If Not IsNothing(dtLineasFactAlquiler) AndAlso dtLineasFactAlquiler.Rows.Count > 0 Then
                        Dim FilaRegistros As DataRow
                        Dim FilaRiesgo As DataRow
                        Dim intCont As Integer
                        Dim strIdcliente As String
                        Dim strFiltro As String
                        Dim NewFila As DataRow
                        For Each FilaRegistros In dtBloqueoCltes.Rows
                            intCont += 1

                            strIdcliente = FilaRegistros("IDCliente")


                            filtro = New Filter
                            filtro.Add("IDCliente", FilterOperator.Equal, strIdcliente)

                            ' Compose with AdoFilterComposer turns the filter into a
                            ' DataTable.Select expression, so only lines whose IDCliente equals
                            ' the checked customer are copied; a customer with no lines adds
                            ' nothing.
                            For Each FilaRiesgo In dtLineasFactAlquiler.Select(filtro.Compose(New AdoFilterComposer))

                                NewFila = dtRiesgoCltes.NewRow

                                For index = 0 To dtLineasFactAlquiler.Columns.Count - 1
                                    ' Columns are addressed by Caption, which equals the column
                                    ' name unless a caption was set on it.
                                    NewFila(dtLineasFactAlquiler.Columns.Item(index).Caption) = FilaRiesgo(dtLineasFactAlquiler.Columns.Item(index).Caption)
                                Next

                                NewFila("FechaUltimaActualizacionProceso") = fecha


                                dtRiesgoCltes.Rows.Add(NewFila)
                            Next

                        Next
                    End If
                End If

                datacambio.DtRiesgo = dtRiesgoCltes
                datacambio.DtRegistro = dtBloqueoCltes

                ExpertisApp.ExecuteTask(Of Business.Negocio.ClienteAnalisisRiesgo.DataCambioRegistro)(AddressOf Business.Negocio.ClienteAnalisisRiesgo.CambioRegistros, datacambio)

                Me.Cursor = Cursors.Default

                ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Grid.UnCheckAllRecords()
                ' Re-runs the query through the query button instead of calling Execute.
                Me.ExecuteQuery.InvokeOnClick()
                PonerUltimaFechaLanzamiento()
            Else
                ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Me.Cursor = Cursors.Default
        Finally
            ' Restores the cursor whether the process finished, was cancelled or failed.
            Me.Cursor = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' Blocks only checked customers whose Bloqueado is False, after the user confirms and picks a
    ''' responsible operator in frmResponsableBloqueo; the operator id and description must both be
    ''' non-empty or nothing is sent.
    ''' </summary>
    Private Sub BloqueoClientes()
        ' Nothing checked means nothing to do, so the user is warned before any confirmation.
        If Me.Grid.CheckedRecordsCount <= 0 Then
            ExpertisApp.GenerateMessage("Debe seleccionar alguna línea.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If ExpertisApp.GenerateMessage("Sólo se tendrán en cuenta los Clientes que no estén bloqueados.", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) <> DialogResult.OK Then
            ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim dtBloqueoCltes As DataTable = Me.Grid.CheckedRecords
        Dim FilaRegistros As DataRow
        ' Starts empty and grows by one per match with ReDim Preserve: two unblocked customers
        ' among five checked give a two-element array.
        Dim IdCltes() As String = {}

        For Each FilaRegistros In dtBloqueoCltes.Rows
            ' Rows already blocked are skipped, as the confirmation message tells the user.
            If Not FilaRegistros("Bloqueado") Then
                ReDim Preserve IdCltes(UBound(IdCltes) + 1)
                IdCltes(UBound(IdCltes)) = FilaRegistros("IDCliente")
            End If
        Next

        ' If every checked customer was already blocked the operator dialog is never shown.
        If IdCltes.Length <= 0 Then
            ExpertisApp.GenerateMessage("No hay Clientes a bloquear.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim frmResponsable As New frmResponsableBloqueo()
        If frmResponsable.ShowDialog() = DialogResult.OK Then
            If Length(frmResponsable.IDOperarioBloqueo) > 0 And Length(frmResponsable.DescOperarioBloqueo) > 0 Then
                ' True requests a block; the operator id and description travel with the ids to
                ' BloqueoCliente.
                Dim datacambio As New Business.Negocio.Cliente.dataBloqueoCliente(IdCltes, True, frmResponsable.IDOperarioBloqueo, frmResponsable.DescOperarioBloqueo)

                ExpertisApp.ExecuteTask(Of Business.Negocio.Cliente.dataBloqueoCliente)(AddressOf Business.Negocio.Cliente.BloqueoCliente, datacambio)
                Me.UnCheckAllRecords()
                Me.Execute()
            Else
                ExpertisApp.GenerateMessage("No ha seleccionado un Responsable del bloqueo de los Clientes.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Mirror of BloqueoClientes: keeps checked customers whose Bloqueado is True and calls the
    ''' same BloqueoCliente method with False and no operator, so no operator dialog is needed.
    ''' </summary>
    Private Sub DesbloqueoClientes()
        If Me.Grid.CheckedRecordsCount <= 0 Then
            ExpertisApp.GenerateMessage("Debe seleccionar alguna línea.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If ExpertisApp.GenerateMessage("Se van a desbloquear y eliminar los datos relacionados con el bloqueo de los clientes seleccionados. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
            ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If


        Dim dtBloqueoCltes As DataTable = Me.Grid.CheckedRecords
        Dim FilaRegistros As DataRow
        Dim IdCltes() As String = {}

        For Each FilaRegistros In dtBloqueoCltes.Rows
            If CBool(FilaRegistros("Bloqueado")) Then
                ReDim Preserve IdCltes(UBound(IdCltes) + 1)
                IdCltes(UBound(IdCltes)) = FilaRegistros("IDCliente")
            End If
        Next

        If IdCltes.Length <= 0 Then
            ExpertisApp.GenerateMessage("No hay Clientes a desbloquear.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim datacambio As New Business.Negocio.Cliente.dataBloqueoCliente(IdCltes, False)

        ExpertisApp.ExecuteTask(Of Business.Negocio.Cliente.dataBloqueoCliente)(AddressOf Business.Negocio.Cliente.BloqueoCliente, datacambio)
        Me.UnCheckAllRecords()
        Me.Execute()

    End Sub

    ''' <summary>
    ''' Opens the MCLIENTE form filtered to the IDCliente of the grid's current row.
    ''' </summary>
    Private Sub AbrirCliente()
        ExpertisApp.OpenForm("MCLIENTE", New StringFilterItem("IDCliente", FilterOperator.Equal, Me.Grid.GetValue("IDCliente")), Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Clears the customer box and returns the three tri-state combos to None so the next query
    ''' adds no filter for them; the risk range boxes are not touched here.
    ''' </summary>
    Private Sub CIBloqueoCltes_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared

        Me.FwIIdCliente.Text = String.Empty

        Me.FwIExcedidos.Value = BusinessEnum.enumBoolean.None

        Me.fwiRiesgo.Value = BusinessEnum.enumBoolean.None

        Me.fwiBloqueado.Value = BusinessEnum.enumBoolean.None
    End Sub

#End Region

    ''' <summary>
    ''' Each filled control adds one item to the same filter; for example 1000 in FwRiesgoAceptadoD
    ''' and 5000 in FwRiesgoAceptadoH keep rows whose RiesgoConcedido lies between 1000 and 5000,
    ''' both ends included.
    ''' </summary>
    Private Sub CIBloqueoClientes_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles Me.QueryExecuting
        If Length(FwIIdCliente.Text) > 0 Then
            e.Filter.Add(New StringFilterItem("IdCliente", FilterOperator.Equal, FwIIdCliente.Text))
        End If

        If Length(FwRiesgoAceptadoD.Value) > 0 Then
            e.Filter.Add(New NumberFilterItem("RiesgoConcedido", FilterOperator.GreaterThanOrEqual, FwRiesgoAceptadoD.Value))
        End If

        If Length(FwRiesgoAceptadoH.Value) > 0 Then
            e.Filter.Add(New NumberFilterItem("RiesgoConcedido", FilterOperator.LessThanOrEqual, FwRiesgoAceptadoH.Value))
        End If

        If Length(FwRiesgoAplicarD.Value) > 0 Then
            e.Filter.Add(New NumberFilterItem("PorAplicar", FilterOperator.GreaterThanOrEqual, FwRiesgoAplicarD.Value))
        End If

        If Length(FwRiesgoAplicarH.Value) > 0 Then
            e.Filter.Add(New NumberFilterItem("PorAplicar", FilterOperator.LessThanOrEqual, FwRiesgoAplicarH.Value))
        End If

        ' None means the combo was left blank; any other value filters on Excedido.
        If FwIExcedidos.Value <> BusinessEnum.enumBoolean.None Then
            e.Filter.Add(New BooleanFilterItem("Excedido", FilterOperator.Equal, FwIExcedidos.Value))
        End If

        If FwIExcedidos.Value <> BusinessEnum.enumBoolean.None Then
            e.Filter.Add(New BooleanFilterItem("Excedido", FilterOperator.Equal, FwIExcedidos.Value))
        End If

        If fwiRiesgo.Value <> BusinessEnum.enumBoolean.None Then
            e.Filter.Add(New BooleanFilterItem("Riesgo", FilterOperator.Equal, fwiRiesgo.Value))
        End If

        If fwiBloqueado.Value <> BusinessEnum.enumBoolean.None Then
            e.Filter.Add(New BooleanFilterItem("Bloqueado", FilterOperator.Equal, fwiBloqueado.Value))
        End If

        ' Without mblnGestAlq, PonerUltimaFechaLanzamiento is never called at load, so the labels
        ' show the moment of this query instead.
        If Not mblnGestAlq Then
            Me.fwiFechaUltimoLanzamiento.Text = Date.Now.ToString("d")
            Me.fwiHoraUltimoLanzamiento.Text = Date.Now.ToString("t")
        End If

    End Sub

    ''' <summary>
    ''' Rows whose Excedido equals 1 get the Excedido format style; the Length check skips empty
    ''' cells before the comparison.
    ''' </summary>
    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        Try
            If Length(e.Row.Cells("Excedido").Value) > 0 AndAlso e.Row.Cells("Excedido").Value = 1 Then
                e.Row.RowStyle = Me.Grid.FormatStyles("Excedido")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the editor for the column about to be edited: Bloqueado as a checkbox, TextoBloqueo
    ''' with an ellipsis button that Grid_ColumnButtonClick handles, and the operator columns as
    ''' text boxes. On an error the edit is cancelled.
    ''' </summary>
    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Try
            With Me.Grid
                Select Case e.Column.Index
                    Case .Columns("Bloqueado").Index
                        .Columns("Bloqueado").EditType = Janus.Windows.GridEX.EditType.CheckBox
                    Case .Columns("TextoBloqueo").Index
                        .Columns("TextoBloqueo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                    Case .Columns("IDOperarioBloqueo").Index
                        .Columns("IDOperarioBloqueo").EditType = Janus.Windows.GridEX.EditType.TextBox
                        .Columns("IDOperarioBloqueo").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Image
                    Case .Columns("DescOperarioBloqueo").Index
                        .Columns("DescOperarioBloqueo").EditType = Janus.Windows.GridEX.EditType.TextBox

                End Select

            End With
        Catch ex As Exception

            e.Cancel = True
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows FormularioTexto with strLabel as title and strTexto as initial text; strMotivoBloqueo
    ''' changes only when the user presses OK, so cancelling leaves the caller's value as it was.
    ''' </summary>
    Private Sub CargarFormulario(ByVal strTexto As String, ByVal strLabel As String, ByRef strMotivoBloqueo As String)
        Dim objFormTexto As New FormularioTexto

        objFormTexto.Text = strLabel
        objFormTexto.Texto = strTexto

        objFormTexto.ShowDialog()

        If objFormTexto.DialogResult = DialogResult.OK Then
            strMotivoBloqueo = objFormTexto.Texto
        End If
    End Sub

    ''' <summary>
    ''' The ellipsis on TextoBloqueo opens the text editor with the cell's current text; appending
    ''' String.Empty turns a null value into an empty string. The cell is written back only when
    ''' non-empty text returns, so cancelling or clearing the text leaves it unchanged.
    ''' </summary>
    Private Sub Grid_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.ColumnButtonClick
        Dim strMotivoBloqueo As String
        With Me.Grid
            Select Case e.Column.Index
                Case .Columns("TextoBloqueo").Index
                    CargarFormulario(.Value(e.Column.Index) & String.Empty, .Columns(e.Column.Index).Caption, strMotivoBloqueo)
                    If Len(strMotivoBloqueo) > 0 Then .Value(.Columns("TextoBloqueo").Index) = strMotivoBloqueo
            End Select
        End With

    End Sub
End Class
