' Provides a dialog for deleting accounting entries (apuntes) of the current fiscal year. The user
' fills optional ranges of account, date and entry number plus an entry type. Validation handlers
' keep each "from" value no greater than its "to" value and copy "from" into "to". The search
' builds a Filter, runs a business task that returns the matching entries, and binds them to a
' checkable grid that opens empty. Checking one row carries the same check state to the other rows
' of its journal entry (NAsiento), coordinated through mintIDAPunte. Accept checks that the year
' is open, deletes the checked IDApunte values, reloads with the same filter and compares row
' counts to report entries that were kept.
Option Compare Text
Option Explicit On 
Option Strict Off
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI.DialogMessageEntry
Imports Cyrinex.Expertis.Engine.BE.Tools
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Financiero.DiarioContable
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine.UI.ExpressionBuilder

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable

Public Class frmBorrarApuntes
    Inherits Cyrinex.Expertis.Engine.UI.FormBase


#Region " Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' NoRowsFilterItem makes the grid start with no rows, so nothing is shown until BtnBuscar
        ' runs a search with the user's criteria.
        Dim objFilter As New Filter

        objFilter.Add(New NoRowsFilterItem)
        Me.jngApuntes.Filter = objFilter
    End Sub

#End Region

    ''' <summary>
    ''' Both account lookups get the same IDEjercicio restriction, so the advanced search proposes
    ''' accounts of the year that ConstruirFiltro and the delete task also use.
    ''' </summary>
    Private Sub FwICContableDesde_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles FwICContableDesde.SetPredefinedFilter
        ' 01/08/2007 Añadir Filtro ejercicio actual
        e.Filter.Add(New StringFilterItem("IDEjercicio", DiarioContableGeneral.mstrEjercicioActual))
    End Sub

    Private Sub FwiCContableHasta_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles FwiCContableHasta.SetPredefinedFilter

        ' 01/08/2007 Añadir Filtro ejercicio actual
        e.Filter.Add(New StringFilterItem("IDEjercicio", DiarioContableGeneral.mstrEjercicioActual))
    End Sub

    ''' <summary>
    ''' Desde and Hasta share one check; because the result is written into e.Cancel, a failed
    ''' comparison keeps focus from leaving the field.
    ''' </summary>
    Private Sub FwICContableDesde_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles FwICContableDesde.Validating
        'Vamos a validar los filtros
        Call ValidarFiltroCContable(e.Cancel)
    End Sub

    Private Sub FwiCContableHasta_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles FwiCContableHasta.Validating
        'Vamos a validar los filtros
        Call ValidarFiltroCContable(e.Cancel)
    End Sub

    ''' <summary>
    ''' Compares only when both account fields have text; an empty side means an open range and
    ''' passes. Both texts go through the same PuntoPorCero conversion used in the Validated
    ''' handlers, with the MaxLength set on Load, so the comparison is numeric. blnCancel is only
    ''' ever set to True here and never reset.
    ''' </summary>
    Private Sub ValidarFiltroCContable(ByRef blnCancel As Boolean)
        'Si ha introducido en desde y no en Hasta
        Dim blnAuxFwICContableDesde As Integer
        Dim blnAuxFwiCContableHasta As Integer
        Dim lngCuentaDesde As Long
        Dim lngCuentaHasta As Long

        If Len(FwICContableDesde.Text) > 0 And Len(FwiCContableHasta.Text) > 0 Then
            blnAuxFwICContableDesde = 1
        Else
            blnAuxFwICContableDesde = 0
        End If

        If blnAuxFwICContableDesde <> 0 Then
            lngCuentaDesde = CommonMembers.PuntoPorCero(FwICContableDesde.Text, FwICContableDesde.MaxLength, DiarioContableGeneral.mstrEjercicioActual)
            lngCuentaHasta = CommonMembers.PuntoPorCero(FwiCContableHasta.Text, FwiCContableHasta.MaxLength, DiarioContableGeneral.mstrEjercicioActual)
            'Verificar por si pone la C. Contable Hasta 5209999999
            If lngCuentaDesde > lngCuentaHasta Then
                blnCancel = True
                Call ExpertisApp.GenerateMessage("La C. Contable Hasta no puede ser más pequeño que la C. Contable Desde.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                FwiCContableHasta.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Validating runs before this, so the check compared against the old Hasta; then a non-empty
    ''' Desde overwrites Hasta. Typing a single account therefore yields a one-account range, and
    ''' any Hasta typed earlier is replaced.
    ''' </summary>
    Private Sub FwICContableDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles FwICContableDesde.Validated
        'Ponemos el mismo valor en el Hasta
        'Ahora hay que ponerles unos ceros para que llegue a los 10 digitos
        FwICContableDesde.Text = CommonMembers.PuntoPorCero(FwICContableDesde.Text, FwICContableDesde.MaxLength, DiarioContableGeneral.mstrEjercicioActual)


        If Len(FwICContableDesde.Text) > 0 Then
            FwiCContableHasta.Text = FwICContableDesde.Text
        End If

    End Sub

    ''' <summary>
    ''' Hasta is normalised the same way but never copied back into Desde.
    ''' </summary>
    Private Sub FwiCContableHasta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles FwiCContableHasta.Validated

        FwiCContableHasta.Text = CommonMembers.PuntoPorCero(FwiCContableHasta.Text, FwiCContableHasta.MaxLength, DiarioContableGeneral.mstrEjercicioActual)

    End Sub

    Private Sub FwiFechaDesde_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles FwiFechaDesde.Validating
        'Vamos a validar los filtros
        Call ValidarFiltroFechas(e.Cancel)
    End Sub

    Private Sub FwiFechaHasta_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles FwiFechaHasta.Validating
        'Vamos a validar los filtros
        Call ValidarFiltroFechas(e.Cancel)
    End Sub

    ''' <summary>
    ''' Nz turns a null control value into an empty string, and a Date left as Nothing (its default
    ''' value) stands for "not filled". Dates are compared only when both are present. The quoted
    ''' label texts go to GenerateMessage as further arguments after the icon.
    ''' </summary>
    Private Sub ValidarFiltroFechas(ByRef blnCancel As Boolean)
        Dim blnAuxFechaAlta As Boolean
        Dim blnAuxFechaBaja As Boolean
        Dim datFechaAlta As Date = Nothing
        Dim datFechaBaja As Date = Nothing
        'Si ha introducido en desde y no en Hasta

        If Len(Nz(Me.FwiFechaDesde.Value, String.Empty)) > 0 Then
            datFechaAlta = Me.FwiFechaDesde.Value
        End If
        If Len(Nz(Me.FwiFechaHasta.Value, String.Empty)) > 0 Then
            datFechaBaja = Me.FwiFechaHasta.Value
        End If

        If datFechaAlta <> Nothing And datFechaBaja <> Nothing Then

            If datFechaAlta > datFechaBaja Then
                blnCancel = True
                Call ExpertisApp.GenerateMessage("La Fecha Hasta no puede ser más pequeña que la Fecha Desde.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, Global.Cyrinex.Expertis.Engine.Global.Quoted(Me.lblFwiFechaDesde.Text), Global.Cyrinex.Expertis.Engine.Global.Quoted(Me.lblFwiFechaHasta.Text))
                Me.FwiFechaHasta.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Any filled Desde date is copied into Hasta, giving a one-day range until the user changes
    ''' Hasta.
    ''' </summary>
    Private Sub FwiFechaDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles FwiFechaDesde.Validated

        Dim datFechaAlta As Date
        Dim datFechaBaja As Date

        If Len(Nz(Me.FwiFechaDesde.Value, String.Empty)) > 0 Then
            datFechaAlta = Me.FwiFechaDesde.Value
        End If
        If Len(Nz(Me.FwiFechaHasta.Value, String.Empty)) > 0 Then
            datFechaBaja = Me.FwiFechaHasta.Value
        End If

        If datFechaAlta <> Nothing Then
            Me.FwiFechaHasta.Value = Me.FwiFechaDesde.Value
        End If


    End Sub

    ''' <summary>
    ''' The range check runs only when the numeric check passed. ValidarFiltroAsiento begins by
    ''' setting blnCancel to False, so calling it after a failure would clear the cancel set here.
    ''' </summary>
    Private Sub FwiAsientoDesde_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles FwiAsientoDesde.Validating
        'Si se introduce algo hay que comprobar si es un valor numérico

        If Len(Nz(Me.FwiAsientoDesde.Text, String.Empty)) > 0 Then
            If Not IsNumeric(Me.FwiAsientoDesde.Text) Then
                Call ExpertisApp.GenerateMessage("El valor introducido debe ser numérico.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                e.Cancel = True
                Me.FwiAsientoDesde.Focus()
            End If
        End If
        If Not e.Cancel Then
            'validar las claves numéricas
            Call ValidarFiltroAsiento(e.Cancel)
        End If
    End Sub

    ''' <summary>
    ''' Same sequence as the Desde handler: numeric check first, then the range check only if
    ''' nothing was cancelled.
    ''' </summary>
    Private Sub FwiAsientoHasta_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles FwiAsientoHasta.Validating
        'Si se introduce algo hay que comprobar si es un valor numérico

        If Len(Nz(Me.FwiAsientoHasta.Text, String.Empty)) > 0 Then
            If Not IsNumeric(Me.FwiAsientoHasta.Text) Then
                Call ExpertisApp.GenerateMessage("El valor introducido debe ser numérico.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
                Me.FwiAsientoHasta.Focus()
            End If
        End If
        If Not e.Cancel Then
            'validar las claves numéricas
            Call ValidarFiltroAsiento(e.Cancel)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the account and date checks, this one resets blnCancel before comparing. It uses CLng
    ''' on both texts when both are filled. For example, Desde 120 and Hasta 80 give 120 &gt; 80, so
    ''' it cancels and moves focus to Desde, even when the Hasta field is the one being validated.
    ''' </summary>
    Private Sub ValidarFiltroAsiento(ByRef blnCancel As Boolean)
        'Si ha introducido en desde y no en Hasta
        Dim blnAuxFwICContableDesde As Integer
        Dim lngCuentaDesde As Long
        Dim lngCuentaHasta As Long
        blnCancel = False

        If Len(Me.FwiAsientoDesde.Text) > 0 And Len(Me.FwiAsientoHasta.Text) > 0 Then
            blnAuxFwICContableDesde = 1
        Else
            blnAuxFwICContableDesde = 0
        End If

        If blnAuxFwICContableDesde <> 0 Then
            lngCuentaDesde = CLng(FwiAsientoDesde.Text)
            lngCuentaHasta = CLng(Me.FwiAsientoHasta.Text)

            If lngCuentaDesde > lngCuentaHasta Then
                blnCancel = True
                Call ExpertisApp.GenerateMessage("El Asiento Hasta no puede ser más pequeño que el Asiento Desde.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                FwiAsientoDesde.Focus()
            End If
        End If

    End Sub


    ''' <summary>
    ''' Copies the entry number into Hasta, so one entry number alone becomes a single-entry range.
    ''' </summary>
    Private Sub FwiAsientoDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles FwiAsientoDesde.Validated
        'Ponemos el mismo valor en el Hasta

        If Len(Me.FwiAsientoDesde.Text) > 0 Then
            Me.FwiAsientoHasta.Text = Me.FwiAsientoDesde.Text
        End If

    End Sub

#Region "Funciones"

    ''' <summary>
    ''' Queries only when the filter has more than one item. When a current year exists,
    ''' ConstruirFiltro always adds IDEjercicio, so at least one user criterion is also required.
    ''' With no year, two criteria are needed. Otherwise the grid keeps its previous content.
    ''' </summary>
    Private Sub FiltrarGrid()
        Dim objFilter As Filter
        Dim objLoadData As Cyrinex.Expertis.Business.Financiero.DiarioContable.DataObtenerAsientosEliminar
        Dim dtbAsientosEliminar As DataTable

        objFilter = ConstruirFiltro()
        'Ahora hay que comprobar si tiene más de dos asientos.
        If objFilter.Count > 1 Then
            ' The business task receives the current year separately as well as inside the filter.
            objLoadData = New Cyrinex.Expertis.Business.Financiero.DiarioContable.DataObtenerAsientosEliminar(DiarioContableGeneral.mstrEjercicioActual, objFilter)

            'Con la petición realizada cargamos cabeceras para los filtros informados
            dtbAsientosEliminar = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Financiero.DiarioContable.DataObtenerAsientosEliminar, DataTable)(New Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task(Of Cyrinex.Expertis.Business.Financiero.DiarioContable.DataObtenerAsientosEliminar, DataTable)(AddressOf Cyrinex.Expertis.Business.Financiero.DiarioContable.ObtenerAsientosEliminar), objLoadData)

            If Not dtbAsientosEliminar Is Nothing Then
                ' Adds the selection column to the table before binding; CheckedRecords and the
                ' "Expertis.Check" key in EditingCell rely on that column. A Nothing result is
                ' still assigned below and clears the grid.
                Me.jngApuntes.AddCheckColumnToDataSource(dtbAsientosEliminar, Nothing)
            End If

            Me.jngApuntes.DataSource = dtbAsientosEliminar
        End If
    End Sub


    ''' <summary>
    ''' Each criterion is added only when its field is filled, and "from"/"to" become inclusive
    ''' bounds. Account and entry numbers are passed as field text, with accounts already normalised
    ''' by the Validated handlers. Example: entry numbers 10 to 20 with a current year set give
    ''' NAsiento &gt;= 10, NAsiento &lt;= 20 and IDEjercicio, a count of 3, so FiltrarGrid runs the
    ''' query.
    ''' </summary>
    Private Function ConstruirFiltro() As Filter
        Dim objFilter As New Filter


        'Introducimos filtros para el ejercicio actual, etc
        If Length(FwICContableDesde.Text) > 0 Then
            objFilter.Add("IDCContable", FilterOperator.GreaterThanOrEqual, FwICContableDesde.Text)
        End If

        If Length(FwiCContableHasta.Text) > 0 Then
            objFilter.Add("IDCContable", FilterOperator.LessThanOrEqual, FwiCContableHasta.Text)
        End If

        If Length(FwiFechaDesde.Value) > 0 Then
            objFilter.Add("FechaApunte", FilterOperator.GreaterThanOrEqual, FwiFechaDesde.Value)
        End If

        If Length(FwiFechaHasta.Value) > 0 Then
            objFilter.Add("FechaApunte", FilterOperator.LessThanOrEqual, FwiFechaHasta.Value)
        End If

        If Length(FwiAsientoDesde.Text) > 0 Then
            objFilter.Add("NAsiento", FilterOperator.GreaterThanOrEqual, FwiAsientoDesde.Text)
        End If

        If Length(FwiAsientoHasta.Text) > 0 Then
            objFilter.Add("NAsiento", FilterOperator.LessThanOrEqual, FwiAsientoHasta.Text)
        End If

        If Length(fwiTipoApunte.Value) > 0 Then
            ' Entry type is an equality condition rather than a range.
            objFilter.Add("IDTipoApunte", fwiTipoApunte.Value)
        End If

        If Length(DiarioContableGeneral.mstrEjercicioActual) > 0 Then
            objFilter.Add("IDEjercicio", DiarioContableGeneral.mstrEjercicioActual)
        End If


        Return objFilter

    End Function

#End Region

    ''' <summary>
    ''' Despite its name, this handles the form's Load. It fills the entry-type list and caps both
    ''' account fields at the digit count that GetNDigitosAuxiliar returns for the current year.
    ''' PuntoPorCero then receives that same length.
    ''' </summary>
    Private Sub FwiAsientoHasta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '13/10/06 Rellenar la fwiTipoApunte
        Dim intMaxLength As Integer

        Me.fwiTipoApunte.DataSource = CommonMembers.ConstruirEnumeradoTipoApunte(False)

        'Ahora hay que buscar los caracteres del Pcontable para informar las cuentas contables
        'marcamos los dos textbox con el MaxLength.Text
        intMaxLength = ExpertisApp.ExecuteTask(Of String, Integer)(New Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task(Of String, Integer)(AddressOf EjercicioContable.GetNDigitosAuxiliar), DiarioContableGeneral.mstrEjercicioActual)

        FwICContableDesde.MaxLength = intMaxLength
        FwiCContableHasta.MaxLength = intMaxLength

    End Sub

    ''' <summary>
    ''' Searching always rebuilds the filter from the current field values; nothing is cached
    ''' between searches.
    ''' </summary>
    Private Sub BtnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBuscar.Click
        ' Buscamos los apuntes existentes en C.contable.

        FiltrarGrid()

    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each guard shows its message and stops: no rows, nothing checked, no current year, user
    ''' declines, or year closed. If the year's row is missing, it returns silently. Deletion uses
    ''' the checked rows' IDApunte values. The grid is then reloaded with the unchanged criteria, so
    ''' any deleted rows drop out.
    ''' </summary>
    Private Sub cmbAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
        ' 1- Comprobamos que hay algún registro
        ' 2- Que se hayan marcado Ejercicio, C.Contable, TipoApunte y Asiento Desde.
        ' 3- que esté abierto el ejercicio
        ' Borramos los apuntes de las tablas C. contable, Aplicación Vencimientos y rendimiento. (Documento no se toca)
        Dim dtbEjercicio As DataTable
        Dim objEjec As EjercicioContable
        Dim intNumApuntes As Integer
        Dim intCheckedRecordsCount As Integer
        Dim objFilter As Filter
        Dim dtrDatos As DataRow

        If jngApuntes.RowCount = 0 Then
            Call ExpertisApp.GenerateMessage("No  se encontraron datos que cumplan los criterios seleccionados.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            If jngApuntes.CheckedRecordsCount = 0 Then
                Call ExpertisApp.GenerateMessage("Debe seleccionar algún registro.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Else
                If Length(DiarioContableGeneral.mstrEjercicioActual) > 0 Then
                    If ExpertisApp.GenerateMessage("Se procede al borrado de los Apuntes seleccionados. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        objEjec = New EjercicioContable
                        dtbEjercicio = objEjec.SelOnPrimaryKey(DiarioContableGeneral.mstrEjercicioActual)
                        If dtbEjercicio.Rows.Count > 0 Then
                            ' Under Option Strict Off, the EjercicioCerrado value is converted
                            ' implicitly to Boolean.
                            If Not dtbEjercicio.Rows(0).Item("EjercicioCerrado") Then

                                'Si el ejercicio no está cerrado, entonces ...
                                intNumApuntes = jngApuntes.RowCount
                                intCheckedRecordsCount = jngApuntes.CheckedRecordsCount
                                If intCheckedRecordsCount > 0 Then
                                    ' The Or union makes the filter match any of the checked IDs,
                                    ' so the delete task gets exactly the checked set.
                                    objFilter = New Filter(FilterUnionOperator.Or)
                                    For Each dtrDatos In jngApuntes.CheckedRecords.Rows
                                        objFilter.Add(New NumberFilterItem("IDApunte", dtrDatos.Item("IDApunte")))
                                    Next
                                    Dim objParams As New Cyrinex.Expertis.Business.Financiero.DiarioContable.DataDeleteApuntesFiltroRestricciones(DiarioContableGeneral.mstrEjercicioActual, objFilter)
                                    ' The task receives the year and the ID filter. Entries that
                                    ' its restrictions keep are not deleted and will reappear on
                                    ' the reload.
                                    ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Financiero.DiarioContable.DataDeleteApuntesFiltroRestricciones)(New Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task(Of Cyrinex.Expertis.Business.Financiero.DiarioContable.DataDeleteApuntesFiltroRestricciones)(AddressOf Cyrinex.Expertis.Business.Financiero.DiarioContable.DeleteApuntesFiltroRestricciones), objParams)

                                End If

                                ' Le quitamos el check a todos los registros para evitar incoherencias
                                jngApuntes.UnCheckAllRecords()
                                ' Unchecking before the reload keeps stale checks off rows that
                                ' survive.
                                FiltrarGrid()
                                ' Expected remaining rows equal rows before minus rows checked.
                                ' Example: 10 rows with 3 checked should leave 7. If the reload
                                ' returns 8, one entry was kept, so the form stays open with the
                                ' information message. Only a matching count closes the dialog.
                                If (intNumApuntes - intCheckedRecordsCount) <> jngApuntes.RecordCount Then
                                    Call ExpertisApp.GenerateMessage("Hay apuntes que no se pueden eliminar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Else
                                    Call ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    Me.Close()
                                End If
                            Else
                                Call ExpertisApp.GenerateMessage("No se pueden borrar apuntes. El Ejercicio está cerrado.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End If
                        End If
                    End If

                Else
                    Call ExpertisApp.GenerateMessage("No existe un Ejercicio actual predeterminado.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Starting to edit the check cell stores the current row's IDApunte. RecordChecked uses it to
    ''' tell the user's own click apart from checks applied by code.
    ''' </summary>
    Private Sub jngApuntes_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jngApuntes.EditingCell
        'Miramos la columna
        Select Case Me.jngApuntes.Columns(e.Column.Index).Key
            Case "Expertis.Check"
                'Cargamos las variables
                mintIDAPunte = CInt(Me.jngApuntes.Value(Me.jngApuntes.Columns("IDApunte").Index))

        End Select
    End Sub

    ''' <summary>
    ''' Rows whose IDApunte differs from the stored one are ignored, and so is any row once the
    ''' field has been reset to 0. Any RecordChecked raised while the sibling rows are marked
    ''' therefore returns at once instead of spreading again.
    ''' </summary>
    Private Sub jngApuntes_RecordChecked(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.CheckedEventArgs) Handles jngApuntes.RecordChecked
        'Cuando activamos uno recorremos el grid para buscar coincidencias
        Dim objGridEXFilterCondition As Janus.Windows.GridEX.GridEXFilterCondition

        If mintIDAPunte <> e.Row.DataRow("IDApunte") Then
            Exit Sub
        Else
            'Vamos a lanzar el filtro sobre NAsiento
            objGridEXFilterCondition = New Janus.Windows.GridEX.GridEXFilterCondition()
            objGridEXFilterCondition.Clear()
            'Primera condicion
            objGridEXFilterCondition.AddCondition()
            objGridEXFilterCondition.Conditions(0).Column = Me.jngApuntes.Columns("NAsiento")
            objGridEXFilterCondition.Conditions(0).ConditionOperator = Janus.Windows.GridEX.ConditionOperator.Equal
            objGridEXFilterCondition.Conditions(0).Value1 = e.Row.DataRow("NAsiento")
            objGridEXFilterCondition.AddCondition()
            objGridEXFilterCondition.Conditions(1).Column = Me.jngApuntes.Columns("IDApunte")
            objGridEXFilterCondition.Conditions(1).ConditionOperator = Janus.Windows.GridEX.ConditionOperator.NotEqual
            objGridEXFilterCondition.Conditions(1).Value1 = e.Row.DataRow("IDApunte")

            'Hacemos FindAll
            Me.jngApuntes.FindAll(objGridEXFilterCondition)
            'Si el check está activado, activarlos a ellos
            If e.CheckState = Cyrinex.Expertis.Engine.UI.CheckStates.Checked Then
                Me.jngApuntes.CheckRecord()
            Else
                'Si no desactivarlos
                Me.jngApuntes.UnCheckRecord()
            End If
            ' Clearing the stored ID means a later RecordChecked without a new EditingCell does
            ' nothing. Clearing the selection drops the rows found by FindAll.
            mintIDAPunte = 0
            Me.jngApuntes.SelectedItems.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Set by EditingCell, read and reset by RecordChecked; 0 means no user check is pending.
    ''' </summary>
    Private mintIDAPunte As Integer
End Class
End Namespace
