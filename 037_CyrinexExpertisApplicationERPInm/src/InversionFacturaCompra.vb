' Lists purchase invoices and turns the checked ones into amortizable elements, or attaches them
' to an element that already exists; Option Compare Text makes string comparisons in the file
' case-insensitive. Load registers the actions, reads the auto-numbering parameter, fills in the
' default counter and resets the filters. Generation runs the frmElementos dialog and passes the
' elements it returns to AccionBajaInmaterial. That method either opens an accounting simulation
' over marked origin elements or deletes generated elements whose origin is still active.
' MDtElementos and MBlnLimpiarMarcas carry the generated elements from generation to the Activated
' handler. Invoices whose EstadoInmovilizado is True cannot be checked or marked again.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.UI.ExpertisApp
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.CommonMembers
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.GlobalActions.frmSeleccionValorAdv


Partial Public Class InversionFacturaCompra

#Region " Atributos "
    ''' <summary>
    ''' Set once on Load, True only when the ObtenerInmovAuto parameter equals 1. When False,
    ''' generation is refused, the counter lookup button is hidden, no default counter is filled in
    ''' and the counter lookup is not filtered by entity.
    ''' </summary>
    Protected MBlnNumeracionAutomatica As Boolean
    ''' <summary>
    ''' Raised after the accounting simulation form is opened. The next Activated event clears the
    ''' server checks, deletes generated elements whose origin is still active, then sets it back to
    ''' False.
    ''' </summary>
    Protected MBlnLimpiarMarcas As Boolean
    ''' <summary>
    ''' Holds the elements table last returned by frmElementos, so that Activated can still delete
    ''' those elements after the simulation form has been shown.
    ''' </summary>
    Protected MDtElementos As DataTable
#End Region

#Region " Métodos auxiliares para la carga de controles "

    ''' <summary>
    ''' Adds two toolbar actions that both work on checked invoices, and a grid action that opens
    ''' the invoice of the current row.
    ''' </summary>
    Protected Overridable Sub LoadActions()

        Me.FormActions.Add("Generar elemento amortizable", New ActionProcedure(AddressOf AccionGenerarElementoAmortizable), GetIcon("xElementosAmort.ico"))
        Me.FormActions.Add("Asignar factura a un elemento existente", New ActionProcedure(AddressOf AccionAnadirFactura), GetIcon("xElementosAmort.ico"))
        Me.Grid.Actions.Add("Abrir Factura", New ActionProcedure(AddressOf AccionAbrirFactura), GetIcon("xFacturaCompra.ico"))

    End Sub

    ' Obtiene si la numeración automática de elementos amortizables está habilitada.
    Protected Overridable Sub LoadEnumeracionAutomatica()
        ' Any parameter value other than 1 leaves automatic numbering disabled.
        MBlnNumeracionAutomatica = (New Parametro).ObtenerInmovAuto = 1
    End Sub

    ' Carga el adv del Contador
    Protected Overridable Sub LoadContador()
        Dim dtContador As DataTable
        Dim drContador As DataRow
        Dim intIndice As Integer
        Dim drFiltro As DataRow() = Nothing
        ' The counter query still runs when numbering is manual, but then no counter text is
        ' filled in.
        If Not MBlnNumeracionAutomatica Then
            AdvIDContador.ButtonStyle = Janus.Windows.GridEX.EditControls.EditButtonStyle.NoButton
        End If
        ' Only counters defined for the ElementoAmortizable entity are considered.
        dtContador = (New EntidadContador).Filter(New FilterItem("Entidad", FilterOperator.Equal, "ElementoAmortizable"))
        If dtContador Is Nothing OrElse dtContador.Rows.Count = 0 Then
            GenerateMessage("No hay contadores definidos para esta entidad", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            If MBlnNumeracionAutomatica Then
                ' Select with no criteria returns every row. The first row with Predeterminado
                ' True sets the counter text. If no row is the default, the text stays empty and
                ' generation later stops at the missing-counter check.
                drFiltro = dtContador.Select
                For intIndice = 0 To drFiltro.Length - 1
                    drContador = drFiltro(intIndice)
                    If drContador("Predeterminado") = True Then
                        AdvIDContador.Text = drContador("IDContador")
                        Exit For
                    End If
                Next
            End If
        End If
    End Sub

    ' Carga el combo de inmovilizado
    Protected Overridable Sub LoadInmovilizado()
        ' The combo starts at No, so the first query shows only invoices not yet turned into fixed
        ' assets; both amount bounds are cleared.
        CmbInmovilizado.DataSource = EnumData.EnumView("enumBoolean")
        CmbInmovilizado.Value = enumBoolean.No
        NtbImporteMayor.Value = Nothing
        NtbImporteMayor.Text = String.Empty
        NtbImporteMenor.Value = Nothing
        NtbImporteMenor.Text = String.Empty
    End Sub

    Protected Overridable Sub CalcularImportesTotales()
        ' Sums the ImporteA and ImporteB columns of the grid's current rows; it is called after
        ' every query.
        NtbTotalImporteA.Value = Grid.GetTotal(Grid.Columns("ImporteA"), Janus.Windows.GridEX.AggregateFunction.Sum)
        NtbTotalImporteB.Value = Grid.GetTotal(Grid.Columns("ImporteB"), Janus.Windows.GridEX.AggregateFunction.Sum)
    End Sub

#End Region

#Region " Acciones de elemento de toolbar "

    ''' <summary>
    ''' For each row with an origin element, checks that element's amortization records and last
    ''' accounting date against the row's FechaBaja. Accepted rows add their origin ID, year and
    ''' date to the collection; rejected rows only show a message. Afterwards the method either
    ''' simulates the write-off of the collected origins or, when none were collected, deletes the
    ''' generated elements.
    ''' </summary>
    Public Overridable Sub AccionBajaInmaterial(ByVal dtElementos As DataTable)
        ' Declaraciones
        Dim idContabilidadTemp As Guid
        Dim StrEjercicioBaja As String = String.Empty
        Dim strFechaBaja As String = String.Empty
        Dim hshParam As New Hashtable
        Try
            'Declaramos las variables que vamos a necesitar en esta Acción
            Dim intIndex As Integer = 0
            For Each DrElemento As DataRow In dtElementos.Rows
                ' Appending String.Empty turns DBNull into "", so rows without an origin element
                ' are skipped by both loops.
                If Length(DrElemento("IDElementoOrigen") & String.Empty) > 0 Then
                    Dim dtAmort_Cab As DataTable = (New AmortizacionRegistro).Filter(New FilterItem("IDElemento", FilterOperator.Equal, DrElemento("IDElementoOrigen")))
                    Dim dtElemento As DataTable = (New ElementoAmortizable).Filter(New FilterItem("IDElemento", FilterOperator.Equal, DrElemento("IDElementoOrigen")))

                    If Not IsNothing(dtAmort_Cab) Then
                        ' Rows(0) expects the origin element to exist in ElementoAmortizable.
                        If Length(dtElemento.Rows(0)("FechaUltimaContabilizacion") & String.Empty) > 0 Then

                            ' And binds tighter than Or, and And evaluates every operand. The test
                            ' is therefore (records exist, last date differs from FechaBaja and
                            ' net value is not 0) or (records exist and last date is later than
                            ' FechaBaja). When the origin has no amortization records, both parts
                            ' are False and the row is accepted. A rejected row shows the message
                            ' and the loop moves on to the next row.
                            If dtAmort_Cab.Rows.Count > 0 And dtElemento.Rows(0)("FechaUltimaContabilizacion") <> DrElemento("FechaBaja") And dtElemento.Rows(0)("ValorNetoContableElementoA") <> 0 Or _
                            dtAmort_Cab.Rows.Count > 0 And dtElemento.Rows(0)("FechaUltimaContabilizacion") > DrElemento("FechaBaja") Then
                                GenerateMessage("Antes de iniciar el proceso de baja habrá que amortizar el elemento hasta la fecha de baja. El proceso se ha cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                'FUN-PR-009-1
                            Else
                                ' Applies when the net value is already 0 and the last accounting
                                ' date is earlier than FechaBaja. Answering No ends the whole
                                ' method, with no simulation and no deletion.
                                If dtAmort_Cab.Rows.Count > 0 And dtElemento.Rows(0)("FechaUltimaContabilizacion") < DrElemento("FechaBaja") And dtElemento.Rows(0)("ValorNetoContableElementoA") = 0 Then
                                    If GenerateMessage("La fecha de baja es superior a la fecha de amortización.¿Desea Continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No Then
                                        Exit Sub
                                    End If
                                End If

                                ' The warning is only informative; the row is still collected
                                ' below.
                                Dim dtElementoFCL As DataTable = (New ElementoAmortizableFCL).Filter(New FilterItem("IDElemento", FilterOperator.Equal, DrElemento("IDElementoOrigen")))
                                If Not IsNothing(dtElementoFCL) AndAlso dtElementoFCL.Rows.Count > 0 Then
                                    GenerateMessage("El asiento contable quedará incompleto porque el elemento amortizable no se creado a partir de facturas de compra.Usted debe completar el asiento con los apuntes necesarios de 'Inmovilizado inmaterial / material' con el importe del valor total revalorizado del elemento amortizable", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    ' Agregado FUN-PR-009-1
                                End If

                                ' Keys run IDEnlace0, IDEnlace1 and so on, one per accepted row,
                                ' because intIndex advances only here.
                                hshParam("IDEnlace" & intIndex) = DrElemento("IDElementoOrigen")
                                intIndex += 1
                                ' Values are joined with commas, e.g. "A", then "A,B" after a
                                ' second element; the simulation takes the first year and date.
                                StrEjercicioBaja &= IIf(StrEjercicioBaja <> "", ",", "") & DrElemento("IDEjercicioBaja")
                                strFechaBaja &= IIf(strFechaBaja <> "", ",", "") & DrElemento("FechaBaja")
                            End If
                        Else
                            'FUN-PR-009-1
                            GenerateMessage("El Elemento Amortizable no tiene fecha de última contabilización El proceso de baja se ha cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            ' A missing last accounting date on any element aborts everything,
                            ' including rows already collected.
                            Exit Sub
                        End If
                    End If
                End If
            Next

            ' A non-empty year string means at least one row was accepted, so the simulation path
            ' runs. Otherwise the else branch deletes the generated elements.
            If StrEjercicioBaja <> "" Then
                ' Default fiscal year for today, used as the year when the collected string is
                ' empty.
                Dim idEjercicio As String = ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, Date.Today())

                ' Stores the collected origin IDs under a Guid that the simulation reads through
                ' GuidSimulacion. They are unmarked as soon as OpenForm returns.
                idContabilidadTemp = CommonMembers.MarcarRegistro(hshParam, FilterType.String, False)
                Dim Info As New DataSimulacionContableInfoBajaElemento("", "")
                Info.GuidSimulacion = idContabilidadTemp
                If Length(StrEjercicioBaja) > 0 Then
                    ' Only the first collected year is used; for example, "E1,E2" gives "E1".
                    Info.IDEjercicio = StrEjercicioBaja.Split(","c)(0)
                Else
                    Info.IDEjercicio = idEjercicio
                End If
                ' Only the first collected date is used; an empty string or Date.MinValue falls
                ' back to today.
                If Length(strFechaBaja) > 0 AndAlso CDate(strFechaBaja.Split(","c)(0)) <> Date.MinValue Then
                    Info.FechaApunte = CDate(strFechaBaja.Split(","c)(0))
                Else
                    Info.FechaApunte = Date.Today
                End If

                Info.Caption = "Simulación Contable - BAJA DE ELEMENTO -"

                ExpertisApp.OpenForm("CISIMUCONT", Nothing, Info, Me)
                CommonMembers.DesmarcarRegistro(idContabilidadTemp, FilterType.String)
                ' Leaves the cleanup of generated elements to the next Activated event.
                MBlnLimpiarMarcas = True
            Else
                ' Deletes the newly generated element (IDElemento) only when its origin element
                ' exists and is not Baja.
                Dim oElementoAmort As New ElementoAmortizable
                For Each drElementoAux As DataRow In dtElementos.Rows
                    If Length(drElementoAux("IDElementoOrigen") & String.Empty) > 0 Then
                        Dim dtElementoAux As DataTable = oElementoAmort.Filter(New FilterItem("IDElemento", FilterOperator.Equal, drElementoAux("IDElementoOrigen")))

                        If Not IsNothing(dtElementoAux) AndAlso dtElementoAux.Rows.Count > 0 Then
                            If dtElementoAux.Rows(0)("Baja") = False Then
                                oElementoAmort.Delete(drElementoAux("IDElemento"))
                            End If
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            ' Unmarks the simulation records before the error message is shown.
            If Not IsNothing(idContabilidadTemp) Then CommonMembers.DesmarcarRegistro(idContabilidadTemp, FilterType.String)
            GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Accion de generar los elementos amortizables
    Protected Overridable Sub AccionGenerarElementoAmortizable()
        ' This first check uses every row in the grid, so with an empty grid the action does
        ' nothing, not even the server-check cleanup.
        Dim dtFacturas As DataTable = Grid.DataSource
        If Not dtFacturas Is Nothing AndAlso dtFacturas.Rows.Count > 0 Then
            If Not MBlnNumeracionAutomatica Then
                GenerateMessage("La generación automática de Elementos Amortizables está deshabilitada.| Revise el parámetro que establece la numeración automática de los elementos de inmovilizado.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, vbNewLine)
                Exit Sub
            End If
            ' A counter must be entered and must exist as a Contador before any checked rows are
            ' read.
            If Length(AdvIDContador.Value) = 0 Then

                GenerateMessage("Es necesario introducir el numero de contador.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            Dim dtContador As DataTable = (New Contador).SelOnPrimaryKey(AdvIDContador.Text)
            If dtContador Is Nothing OrElse dtContador.Rows.Count = 0 Then
                GenerateMessage("El Contador no es válido.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' From here on, only the checked rows are processed.
            dtFacturas = Grid.CheckedRecords
            If dtFacturas Is Nothing OrElse dtFacturas.Rows.Count = 0 Then
                GenerateMessage("No se ha marcado ningún registro.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            Dim frmMantenimientoElementos As New frmElementos

            ' The grouping chosen with the radio buttons is passed to the dialog; Nada is used
            ' when neither grouping option is checked.
            If RdAgruparPyCG.Checked = True Then
                frmMantenimientoElementos.AgruparPor = frmElementos.Seleccion.PorProveedorYCentroGestion
            ElseIf RdAgruparCG.Checked = True Then
                frmMantenimientoElementos.AgruparPor = frmElementos.Seleccion.PorCentroGestion
            Else
                frmMantenimientoElementos.AgruparPor = frmElementos.Seleccion.Nada
            End If

            frmMantenimientoElementos.DtContador = dtContador

            ' The checked rows are saved on the server and the dialog receives their Guid.
            ' DeleteServerChecks runs whether the dialog returns OK or not.
            frmMantenimientoElementos.GuidElementos = Grid.SaveServerChecks()

            If frmMantenimientoElementos.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim dtElementos As DataTable
                dtElementos = frmMantenimientoElementos.Elementos

                ' Kept for Activated, which runs after the simulation form opened by
                ' AccionBajaInmaterial.
                MDtElementos = dtElementos
                'FUN-NP-016-2: en caso de generar elementos, se deben darles de baja las facturas utilizadas para crearlos
                If Not IsNothing(dtElementos) AndAlso dtElementos.Rows.Count > 0 Then
                    AccionBajaInmaterial(dtElementos)
                End If

                ' Resets the grouping option to none after a successful generation.
                If RdAgruparPyCG.Checked = True Then
                    RdAgruparPyCG.Checked = False
                ElseIf RdAgruparCG.Checked = True Then
                    RdAgruparCG.Checked = False
                End If
                RdAgruparNo.Checked = True

                ' Marking the rows as fixed assets makes CheckingRecord and EditingCell refuse
                ' them until the query is run again.
                For Each DrItem As DataRow In dtFacturas.Rows
                    DrItem("EstadoInmovilizado") = True
                Next
                dtFacturas.AcceptChanges()
                Me.UnCheckAllRecords()
                Me.ExecuteQuery.InvokeOnClick()
                ' Offers to open only the first element in the returned table.
                If GenerateMessage("Se han creado elemento/s correctamente. ¿Desea abrir el primer elemento generado?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    OpenForm("MELAMORT", New FilterItem("IDElemento", FilterOperator.Equal, dtElementos.Rows(0)("IDElemento")))
                End If
            End If
            Grid.DeleteServerChecks()
        End If
    End Sub

    Protected Overridable Sub AccionAnadirFactura()
        ' Uses only the checked rows; there is no counter or numbering requirement on this path.
        Dim dtFacturas As DataTable = Grid.CheckedRecords

        'Controlamos que no se puedan marcar facturas de abono cuando las líneas sean de Inmovilizado
        If dtFacturas Is Nothing OrElse dtFacturas.Rows.Count = 0 Then
            GenerateMessage("No se ha marcado ningún registro.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        For Each dr As DataRow In dtFacturas.Rows
            ' An ImporteA of zero or below counts as a credit note, and a single such row cancels
            ' the whole action.
            If dr("ImporteA") <= 0 Then
                GenerateMessage("No se pueden asignar facturas de abono.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Next

        Dim oFiltro As New Filter
        ' The selector lists only elements that are not Baja and have nothing amortized yet.
        oFiltro.Add(New NumberFilterItem("ValorAmortizadoElementoA", FilterOperator.Equal, 0.0#))
        oFiltro.Add(New BooleanFilterItem("Baja", FilterOperator.Equal, False))

        Dim frmSeleccionElemento As New frmSeleccionarValorAdv
        frmSeleccionElemento.LoadTexto = "Elemento Amortizable"
        frmSeleccionElemento.LoadAdvEntidad = GetType(ElementoAmortizable).Name
        frmSeleccionElemento.LoadAdvCampoValor = "IDElemento"
        frmSeleccionElemento.LoadAdvCampoMostrar = "IDElemento"
        frmSeleccionElemento.LoadAdvVista = "tbMaestroElementoAmortizable"
        frmSeleccionElemento.LoadAdvFiltro = oFiltro
        If frmSeleccionElemento.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim dtCols As DataColumnCollection = dtFacturas.Columns
            ' Every checked invoice gets the same selected element ID, in a column added to the
            ' table if it is missing.
            If Not dtCols.Contains("IDElemento") Then
                dtFacturas.Columns.Add("IDElemento")
            End If
            For Each dr As DataRow In dtFacturas.Rows
                dr("IDElemento") = frmSeleccionElemento.ReturnAdvValorSelec
            Next

            ' The invoices are linked to the element first, and the element is then updated from
            ' the same table.
            ExecuteTask(Of DataTable)(AddressOf ElementoAmortizableFCL.AddFactura, dtFacturas)
            ExecuteTask(Of DataTable)(AddressOf ElementoAmortizable.ActualizarElemento, dtFacturas)

            For Each dr As DataRow In dtFacturas.Rows
                dr("EstadoInmovilizado") = True
            Next
            dtFacturas.AcceptChanges()
            Me.UnCheckAllRecords()
            Me.ExecuteQuery.InvokeOnClick()
            If GenerateMessage("Se han agregado las facturas al elemento correctamente, ¿Desea abrir el elemento?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                OpenForm("MELAMORT", New FilterItem("IDElemento", FilterOperator.Equal, frmSeleccionElemento.ReturnAdvValorSelec))
            End If
        End If
    End Sub

    Protected Overridable Sub AccionAbrirFactura()
        ' Opens the invoice of the grid's current row, not of the checked rows.
        OpenForm("MFACC", New FilterItem("IDFactura", FilterOperator.Equal, Grid.GetValue("IDFactura")))
    End Sub

#End Region

#Region " Métodos del form "

    ''' <summary>
    ''' LoadEnumeracionAutomatica must run before LoadContador, because LoadContador reads
    ''' MBlnNumeracionAutomatica.
    ''' </summary>
    Protected Overridable Sub InversionFacturaCompra_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            Call LoadActions()
            Call LoadEnumeracionAutomatica()
            Call LoadContador()
            Call LoadInmovilizado()
        End If
    End Sub

    ''' <summary>
    ''' Refuses to check a row that is already a fixed asset, so the actions never see it.
    ''' </summary>
    Protected Overridable Sub InversionFacturaCompra_CheckingRecord(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.CheckingEventArgs) Handles Me.CheckingRecord
        'Buscamos si es Facturas iva inmovilizada y estaba marcada si es así se desmarca
        If e.Row.Cells("EstadoInmovilizado").Value = True Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Adds one condition per filter control: the amount bounds are strict, the date bounds are
    ''' inclusive, and the supplier is matched on the lookup's text.
    ''' </summary>
    Protected Overridable Sub InversionFacturaCompra_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        'Filtros Generales
        e.Filter.Add("ImporteA", FilterOperator.GreaterThan, NtbImporteMayor.Value, FilterType.Numeric)
        e.Filter.Add("ImporteA", FilterOperator.LessThan, NtbImporteMenor.Value, FilterType.Numeric)

        e.Filter.Add("FechaFactura", FilterOperator.GreaterThanOrEqual, ClbFechaFactMayor.Value, FilterType.Date)
        e.Filter.Add("FechaFactura", FilterOperator.LessThanOrEqual, ClbFechaFactMenor.Value, FilterType.Date)
        ' Indeterminado leaves the fixed-asset state unfiltered; Si and No select True and False.
        If CmbInmovilizado.Value <> enumBoolean.Indeterminado Then
            If CmbInmovilizado.Value = enumBoolean.Si Then
                e.Filter.Add("EstadoInmovilizado", FilterOperator.Equal, True)
            Else
                e.Filter.Add("EstadoInmovilizado", FilterOperator.Equal, False)
            End If
        End If
        e.Filter.Add("IDFactura", FilterOperator.Equal, AdvIDFactura.Value, FilterType.Numeric)
        e.Filter.Add("IDProveedor", FilterOperator.Equal, AdvIDProveedor.Text, FilterType.String)
        'FIN - Filtros Generales

    End Sub

    Protected Overridable Sub InversionFacturaCompra_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles Me.QueryExecuted
        Try
            ' Recalculates the totals from the newly loaded rows; any failure is shown in a
            ' message box.
            CalcularImportesTotales()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Protected Overridable Sub InversionFacturaCompra_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        Try
            ' Clearing the filter sets the grouping back to none and the state filter back to No.
            RdAgruparNo.Checked = True
            CmbInmovilizado.Value = enumBoolean.No
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Protected Overridable Sub InversionFacturaCompra_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If Not Me.DesignMode Then
            ' Runs only after a simulation has been opened; it clears the server checks and then
            ' repeats the deletion of generated elements whose origin is not Baja.
            If MBlnLimpiarMarcas Then
                DeleteServerChecks()
                If Not IsNothing(MDtElementos) AndAlso MDtElementos.Rows.Count > 0 Then
                    Dim oElementoAmort As New ElementoAmortizable
                    Dim dtElemento As New DataTable

                    For Each drElementoAux As DataRow In MDtElementos.Rows
                        ' Unlike AccionBajaInmaterial, this check does not append String.Empty to
                        ' the origin value.
                        If Length(drElementoAux("IDElementoOrigen")) > 0 Then
                            dtElemento = oElementoAmort.Filter(New FilterItem("IDElemento", FilterOperator.Equal, drElementoAux("IDElementoOrigen")))
                            If Not IsNothing(dtElemento) AndAlso dtElemento.Rows.Count > 0 Then
                                If dtElemento.Rows(0)("Baja") = False Then
                                    oElementoAmort.Delete(drElementoAux("IDElemento"))
                                End If
                            End If
                        End If
                    Next
                End If
                ' Reset here, so the cleanup runs once per simulation.
                MBlnLimpiarMarcas = False
            End If
        End If
    End Sub

    Protected Overridable Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        'En las columnas de facturas se desactiva la posibilidad de editar
        If e.Column.Key = "MarcaImg" AndAlso Grid.GetValue("EstadoInmovilizado") = True Then
            e.Cancel = True
        End If
    End Sub

#End Region

    Protected Overridable Sub AdvIDContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDContador.SetPredefinedFilter
        ' With automatic numbering on, the counter lookup offers only counters of the
        ' ElementoAmortizable entity; otherwise no filter is added.
        If MBlnNumeracionAutomatica Then
            e.Filter.Add(New FilterItem("Entidad", FilterOperator.Equal, "ElementoAmortizable"))
        End If
    End Sub

End Class
