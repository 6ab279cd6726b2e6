' Dialog that runs the accounting elimination and/or consolidation journal process for one fiscal
' year. AbrirFormulario reads the year's links, fills the year text boxes, picks the process
' option and shows the form modally. The Load handler then uses the consolidation year text box to
' fill the grid of linked companies and years. Grid edits are saved to the backend one row at a
' time through ExpertisApp.ExecuteTask. The Update button can first check intercompany invoices,
' then validates and runs the chosen process, and closes the form when it finishes.
Option Compare Text
Option Explicit On
Imports Cyrinex.Expertis.Engine.DataTypes
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Financiero.Consolidacion
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Application.Erp.CommonClasses
Imports Cyrinex.Expertis.Engine.UI.CommonClasses
Imports Cyrinex.Expertis.Engine.BE
Imports System.ComponentModel
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Business.Consolidacion

#Region " Clase 'frmEliminacionConsolidacion' "
Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class frmEliminacionConsolidacion
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region "Campos"
    ''' <summary>
    ''' Year passed to AbrirFormulario; the invoice checks use it, while the process itself uses the
    ''' text boxes.
    ''' </summary>
    Private mstrIDEjercicio As String
#End Region

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#End Region

#Region "Métodos Públicos"

    ''' <summary>
    ''' Returns no DialogResult value; the dialog is only shown when the year has a row in the view
    ''' and the elimination link rule passes.
    ''' </summary>
    Public Function AbrirFormulario(ByVal IdEjercicio As String) As DialogResult
        Dim dtTmp As DataTable
        Dim fltLocal As New Filter

        ' Stored before the query so the invoice buttons can use the same year later.
        mstrIDEjercicio = IdEjercicio
        fltLocal.Add(New StringFilterItem("IDEjercicio", mstrIDEjercicio))
        ' Only the first returned row is read below; if there are no rows, no form and no message
        ' are shown.
        dtTmp = New BE.DataEngine().Filter("vConsolidacionEjerciciosAsociados", fltLocal)

        ' The guard blocks only an elimination year with no linked consolidation year.
        ' Eliminacion=True with an empty IDEjercicioConsolidacion shows the message;
        ' Eliminacion=False or a filled link continues.
        If dtTmp.Rows.Count > 0 Then
            'Si es un ejercicio de eliminación pero si el ejercicio de eliminación no está vinculado a un ejercerio de consilidación no se puede crear el diario automático
            If Not (CBool(dtTmp.Rows(0).Item("Eliminacion")) AndAlso CBool(Length(dtTmp.Rows(0).Item("IDEjercicioConsolidacion")) = 0)) Then
                'Proceso normal sin incidencias
                If CBool(dtTmp.Rows(0).Item("Consolidacion")) Then
                    ' A consolidation year fills its own ID and description, and its linked
                    ' elimination year goes in the other pair of boxes.
                    optSoloConsolidacion.Checked = True
                    txtIDEjercicioCons.Text = CStr(dtTmp.Rows(0).Item("IDEjercicio"))
                    txtDescEjercicioCons.Text = CStr(dtTmp.Rows(0).Item("DescEjercicio"))
                    ' Concatenating with String.Empty turns a DBNull link into an empty string,
                    ' where CStr would throw; the CStr reads above are for the row's own year
                    ' columns.
                    txtIDEjercicioElimin.Text = dtTmp.Rows(0).Item("IDEjercicioEliminacion") & String.Empty
                    txtDescEjercicioElimin.Text = dtTmp.Rows(0).Item("DescEjercicioEliminacion") & String.Empty
                ElseIf CBool(dtTmp.Rows(0).Item("Eliminacion")) Then
                    ' An elimination year fills the boxes the other way round; if neither flag is
                    ' set, no option is checked and the boxes stay empty.
                    optSoloEliminacion.Checked = True
                    txtIDEjercicioElimin.Text = CStr(dtTmp.Rows(0).Item("IDEjercicio"))
                    txtDescEjercicioElimin.Text = CStr(dtTmp.Rows(0).Item("DescEjercicio"))
                    txtIDEjercicioCons.Text = dtTmp.Rows(0).Item("IDEjercicioConsolidacion") & String.Empty
                    txtDescEjercicioCons.Text = dtTmp.Rows(0).Item("DescEjercicioConsolidacion") & String.Empty
                End If
                ' The text boxes must be filled before this call, because the Load event raised by
                ' ShowDialog reads txtIDEjercicioCons to load the grid.
                Me.ShowDialog()
            Else
                'Se ha marcado el ejercicio para eliminar pero se le tiene que haber vinculado un ejercicio de consoldiación
                ExpertisApp.GenerateMessage("No se puede crear el Diario de Eliminación por que el Ejercicio de Eliminación no está vinculado a ningún Ejercicio de Consolidación.")
            End If
        End If

    End Function

#End Region

#Region "Métodos del Formulario"

    Private Sub frmEliminacionConsolidacion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipped in the designer so no backend task runs at design time.
        If Not Me.DesignMode Then
            'Cargamos los datos para el grid
            LoadDataGrid()
        End If
    End Sub

#End Region

#Region "Métodos Privados"

    ''' <summary>
    ''' Loads everything for the consolidation year in the text box: the company drop-down list and
    ''' the grid rows both come from one GetUserInfoConsolidacion call.
    ''' </summary>
    Private Sub LoadDataGrid()
        'Establecemos el valor de la columna IDEjercicio
        jngConsolidacion.Columns("IDEjercicio").DefaultValue = Me.txtIDEjercicioCons.Text
        'Cargamos las bases de datos del ejercicio de consolidación
        Dim DatosusuarioConsolidacion As DataGetUserInfoConsolidacion = ExpertisApp.ExecuteTask(Of String, DataGetUserInfoConsolidacion)(AddressOf GetUserInfoConsolidacion, Me.txtIDEjercicioCons.Text)
        ' The empty data member binds the drop-down to the UserDataBases table itself.
        DirectCast(jngConsolidacion.Columns("IDEmpresaConsolidacion").DropDown, GridEX).SetDataBinding(DatosusuarioConsolidacion.UserDataBases, String.Empty)
        ' The grid edits the UserMonedas table directly, so later handlers cast DataSource back to
        ' DataTable.
        jngConsolidacion.DataSource = DatosusuarioConsolidacion.UserMonedas
        ' Marks the loaded rows Unchanged so the grid starts with no pending edits.
        DirectCast(jngConsolidacion.DataSource, DataTable).AcceptChanges()
    End Sub

#Region "GRID DE CONSOLIDACIÓN"

    'GRID JNGConsolidacion
    Private Sub jngConsolidacion_AddingRecord(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles jngConsolidacion.AddingRecord
        ' Passing e.Cancel ByRef lets the validator cancel the add directly.
        ValidarRegistroConsolidacion(e.Cancel)
    End Sub

    ''' <summary>
    ''' Accepts a new grid row only when the grid's Row is -1 and the year, company and
    ''' consolidation year are all filled; any other case cancels the add.
    ''' </summary>
    Private Sub ValidarRegistroConsolidacion(ByRef blnCancel As Boolean)

        ' Starts as accepted; each failing branch below sets it to cancel.
        blnCancel = False

        If Me.jngConsolidacion.Row = -1 AndAlso Length(Me.jngConsolidacion.Value("IDEjercicio")) > 0 AndAlso Length(Me.jngConsolidacion.Value("IDEmpresaConsolidacion")) > 0 AndAlso Length(Me.jngConsolidacion.Value("IDEjercicioConsolidacion")) > 0 Then
            'Validamos no rempetir Ejercicio y Empresa
            Dim dvTmp As DataView
            Dim fltLocal As New Filter
            fltLocal.Add(New StringFilterItem("IDEjercicio", Me.jngConsolidacion.Value("IDEjercicio")))
            fltLocal.Add(New StringFilterItem("IDEmpresaConsolidacion", Me.jngConsolidacion.Value("IDEmpresaConsolidacion")))
            fltLocal.Add(New StringFilterItem("IDEjercicioConsolidacion", Me.jngConsolidacion.Value("IDEjercicioConsolidacion")))
            ' Matches the three keys against current rows of the grid's table; any match is
            ' treated as a repeat and cancels the add.
            dvTmp = New DataView(Me.jngConsolidacion.DataSource, fltLocal.Compose(New AdoFilterComposer), String.Empty, DataViewRowState.CurrentRows)
            If Not dvTmp Is Nothing AndAlso dvTmp.Count > 0 Then
                blnCancel = True
                Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("No se puede repertir la Empresa y el Ejercicio Contable.")
            Else
                ' Marks the new row for processing, so it passes the Actualizar=True filter in
                ' cmbActualizar_Click.
                Me.jngConsolidacion.Value("Actualizar") = True
            End If
        Else
            blnCancel = True
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation and deletes the row's consolidation data in the backend while the grid
    ''' is still deleting; answering No cancels and keeps the row.
    ''' </summary>
    Private Sub jngConsolidacion_DeletingRecord(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.RowActionCancelEventArgs) Handles jngConsolidacion.DeletingRecord
        Dim datConsolidacion As DataConsolidacion
        Dim strMessage As String = "Se eliminará la información de consolidacion del Ejercicio {0} de la Empresa {1}. ¿Desea continuar?"
        ' Fills placeholders {0} and {1} with the quoted consolidation year and the company
        ' description of the row.
        If (ExpertisApp.GenerateMessage(strMessage, MessageBoxButtons.YesNo, MessageBoxIcon.Information, (New Object() {Quoted(e.Row.DataRow("IdEjercicioConsolidacion")), Quoted(e.Row.DataRow("DescEmpresaConsolidacion"))})) = DialogResult.No) Then
            e.Cancel = True
        Else
            ' The backend delete is keyed by the same three columns that the add validation checks
            ' for repeats.
            datConsolidacion = New DataConsolidacion(e.Row.DataRow("IDEjercicio"), e.Row.DataRow("IDEmpresaConsolidacion"), e.Row.DataRow("IDEjercicioConsolidacion"))
            ExpertisApp.ExecuteTask(Of DataConsolidacion, Boolean)(AddressOf ConsolidacionDelete, datConsolidacion)
        End If
    End Sub

    ''' <summary>
    ''' After each add, the whole grid table goes to ConsolidacionInsertar and the grid is rebound
    ''' to the table it returns.
    ''' </summary>
    Private Sub jngConsolidacion_RecordAdded(ByVal sender As Object, ByVal e As EventArgs) Handles jngConsolidacion.RecordAdded
        Me.jngConsolidacion.DataSource = ExpertisApp.ExecuteTask(Of DataTable, DataTable)(AddressOf ConsolidacionInsertar, CType(Me.jngConsolidacion.DataSource, DataTable))
        ' Accepts changes on the rebound table so the saved rows stop counting as pending
        ' additions.
        CType(Me.jngConsolidacion.DataSource, DataTable).AcceptChanges()
    End Sub

    ''' <summary>
    ''' When a company is picked, copies its description, database name and schema into the row from
    ''' the company drop-down data.
    ''' </summary>
    Private Sub jngConsolidacion_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles jngConsolidacion.CellUpdated

        Select Case e.Column.Key
            Case "IDEmpresaConsolidacion"
                If Length(Me.jngConsolidacion.Value("IDEmpresaConsolidacion")) > 0 Then
                    Dim DescEmpresa, DataBaseNameConsolidacion, Esquema As String
                    DescEmpresa = String.Empty
                    DataBaseNameConsolidacion = String.Empty
                    ' Defaults if the company is not found: empty description, empty database name
                    ' and schema "dbo".
                    Esquema = "dbo"

                    'Buscar la empresa seleccionada para obtener la base de datos
                    Dim dvTmp As DataTable = CType(Me.jngConsolidacion.DropDowns("EmpresaConsolidacion").DataSource, DataTable).Copy
                    Dim fltEmpresa As New Filter
                    fltEmpresa.Add(New GuidFilterItem("IDEmpresaConsolidacion", Me.jngConsolidacion.Value("IDEmpresaConsolidacion")))
                    Dim dv As New DataView(dvTmp, fltEmpresa.Compose(New AdoFilterComposer), String.Empty, DataViewRowState.CurrentRows)
                    ' Only the first match is used; with no match the defaults above are written
                    ' to the row.
                    If dv.Count > 0 Then
                        DescEmpresa = CStr(dv(0)("DescEmpresaConsolidacion"))
                        DataBaseNameConsolidacion = CStr(dv(0)("DataBaseNameConsolidacion"))
                        Esquema = CStr(dv(0)("Esquema"))
                    End If
                    Me.jngConsolidacion.Value("DescEmpresaConsolidacion") = DescEmpresa
                    Me.jngConsolidacion.Value("DataBaseNameConsolidacion") = DataBaseNameConsolidacion
                    Me.jngConsolidacion.Value("Esquema") = Esquema

                End If
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds the consolidation year drop-down from the row's company each time that cell starts
    ''' editing.
    ''' </summary>
    Private Sub jngConsolidacion_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jngConsolidacion.EditingCell
        ' The year dropdown is never rebuilt for the Actualizar column.
        If e.Column.Key = "Actualizar" Then Exit Sub
        Select Case e.Column.Key
            Case "IDEjercicioConsolidacion"
                Dim strDescEmpresa As String
                ' With no company chosen, the year drop-down is unbound, so there are no years to
                ' pick.
                If Length(Me.jngConsolidacion.Value("IDEmpresaConsolidacion")) > 0 Then

                    'Buscar la empresa seleccionada para obtener la base de datos
                    Dim dvTmp As DataTable = CType(Me.jngConsolidacion.DropDowns("EmpresaConsolidacion").DataSource, DataTable).Copy
                    Dim fltEmpresa As New Filter
                    fltEmpresa.Add(New GuidFilterItem("IDEmpresaConsolidacion", Me.jngConsolidacion.Value("IDEmpresaConsolidacion")))
                    Dim dv As New DataView(dvTmp, fltEmpresa.Compose(New AdoFilterComposer), String.Empty, DataViewRowState.CurrentRows)
                    ' If the company is not in the drop-down data, strDescEmpresa stays Nothing
                    ' and is passed on as is.
                    If dv.Count > 0 Then strDescEmpresa = CStr(dv(0)("DescEmpresaConsolidacion"))
                    ' Una vez tenemos el id de la empresa obtenemos los ejercicios que tiene una base de datos
                    Dim datGetEjerciciosBaseDatos As New DataGetEjerciciosBaseDatos(Me.jngConsolidacion.Value("IDEmpresaConsolidacion"), strDescEmpresa)
                    ' Years come from a backend call made on every edit, not from a cache, so they
                    ' follow the company currently in the row.
                    Dim DataTableEjercicios As DataTable = ExpertisApp.ExecuteTask(Of DataGetEjerciciosBaseDatos, DataTable)(AddressOf GetEjerciciosBaseDatos, datGetEjerciciosBaseDatos)
                    DirectCast(Me.jngConsolidacion.Columns(e.Column.Key).DropDown, GridEX).SetDataBinding(DataTableEjercicios, Nothing)
                    ' Makes the cell choose only from the list, so the year stored is one returned
                    ' for that company.
                    Me.jngConsolidacion.Columns(e.Column.Key).EditType = EditType.DropDownList
                Else
                    DirectCast(Me.jngConsolidacion.Columns(e.Column.Key).DropDown, GridEX).SetDataBinding(Nothing, Nothing)
                End If
        End Select
    End Sub

#End Region

    ''' <summary>
    ''' Runs the selected process: optional invoice check, then rows-selected check, then
    ''' validation, then the process. Every path that reaches a process closes the form.
    ''' </summary>
    Private Sub cmbActualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbActualizar.Click


        Dim dtFact As DataTable
        Dim dtFActErr() As DataRow
        ' When the check box is off, dtFActErr stays Nothing and the test below lets the process
        ' go ahead.
        If chkValidarFacturas.Checked Then
            dtFact = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf ConsolidaFactInterEmpresa.GetFactConsolidacion, mstrIDEjercicio)

            'Validamos si el ejercicio tiene facturas
            If Not dtFact Is Nothing AndAlso dtFact.Rows.Count > 0 Then
                'buscamos los errores de validación
                dtFActErr = dtFact.Select("NOT Error IS NULL")
            End If
        End If

        If dtFActErr Is Nothing OrElse dtFActErr.Length = 0 Then

            Dim dtConsolidacion As DataTable = CType(Me.jngConsolidacion.DataSource, DataTable)

            'Validar que vengan lineas seleccionadas
            Dim dvTmp As DataView
            Dim fltTmp As New Filter
            fltTmp.Add(New BooleanFilterItem("Actualizar", True))
            ' Only rows flagged Actualizar take part; new rows get the flag in
            ' ValidarRegistroConsolidacion.
            dvTmp = New DataView(dtConsolidacion, fltTmp.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)

            If dvTmp Is Nothing OrElse dvTmp.Count = 0 Then
                Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("No se han seleccionado líneas.")
            Else
                'Inicio de la consolidación

                If Me.optSoloEliminacion.Checked Then
                    '-------------------------------------
                    '   Sólo proceso de Eliminación
                    '-------------------------------------
                    If Length(Me.txtIDEjercicioElimin.Text) > 0 Then
                        ' Elimination only: the consolidation year is passed as an empty string
                        ' and only the elimination flag is set.
                        Dim pdatConsolidacion1 As New DataProcesoConsolidacion(String.Empty, Me.txtIDEjercicioElimin.Text, dtConsolidacion)
                        pdatConsolidacion1.ProcesoConsolidacion = False
                        pdatConsolidacion1.ProcesoEliminacion = True
                        Dim pdatvalidacion1 As DataResultValidacionConsolidacion
                        pdatvalidacion1 = ExpertisApp.ExecuteTask(Of DataProcesoConsolidacion, DataResultValidacionConsolidacion)(AddressOf ValidarDatosConsolidacion, pdatConsolidacion1)
                        ' Only blocking incompatibilities stop the run. OK=False with
                        ' IncompatibilidadesIneludibles=False still runs; OK=False with it True
                        ' shows the errors instead.
                        If pdatvalidacion1.OK OrElse Not pdatvalidacion1.IncompatibilidadesIneludibles Then
                            Me.Cursor = Cursors.WaitCursor
                            Try
                                ' Runs through ExecuteTask without a return value; any exception
                                ' is shown with the "Eliminación: " prefix.
                                ExpertisApp.ExecuteTask(Of DataProcesoConsolidacion)(AddressOf ProcesoEliminacionDiario, pdatConsolidacion1)
                                ExpertisApp.GenerateMessage("Proceso de Eliminación finalizado correctamente.")
                            Catch ex As Exception
                                ExpertisApp.GenerateMessage("Eliminación: " & ex.Message)
                            Finally
                                Me.Cursor = Cursors.Default
                                ' In Finally, so the form closes whether the process succeeded or
                                ' failed.
                                Me.Close()
                            End Try
                        ElseIf pdatvalidacion1.IncompatibilidadesIneludibles Then
                            VerIncompatibilidades(pdatvalidacion1)
                        End If
                    Else
                        Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Para realizar esta acción debe indicar el Ejercicio de Eliminación.")
                    End If
                ElseIf Me.optSoloConsolidacion.Checked Then
                    '-------------------------------------
                    '   Sólo proceso de Consolidación
                    '-------------------------------------
                    If Length(Me.txtIDEjercicioCons.Text) > 0 Then
                        ' Consolidation only, but the elimination year text is still passed along,
                        ' possibly empty.
                        Dim pdatConsolidacion2 As New DataProcesoConsolidacion(Me.txtIDEjercicioCons.Text, Me.txtIDEjercicioElimin.Text + String.Empty, dtConsolidacion)
                        pdatConsolidacion2.ProcesoConsolidacion = True
                        pdatConsolidacion2.ProcesoEliminacion = False
                        Dim pdatvalidacion2 As DataResultValidacionConsolidacion
                        pdatvalidacion2 = ExpertisApp.ExecuteTask(Of DataProcesoConsolidacion, DataResultValidacionConsolidacion)(AddressOf ValidarDatosConsolidacion, pdatConsolidacion2)
                        ' Same rule as the other branches: go ahead unless the validation reports
                        ' blocking incompatibilities.
                        If pdatvalidacion2.OK OrElse Not pdatvalidacion2.IncompatibilidadesIneludibles Then
                            Me.Cursor = Cursors.WaitCursor
                            Try
                                ExpertisApp.ExecuteTask(Of DataProcesoConsolidacion)(AddressOf ProcesoConsolidacionDiario, pdatConsolidacion2)
                                ExpertisApp.GenerateMessage("Proceso de Consolidación finalizado correctamente.")
                            Catch ex As Exception
                                ExpertisApp.GenerateMessage("Consolidación: " & ex.Message)
                            Finally
                                Me.Cursor = Cursors.Default
                                ' Closes after the process just like the elimination branch,
                                ' including on error.
                                Me.Close()
                            End Try
                        ElseIf pdatvalidacion2.IncompatibilidadesIneludibles Then
                            VerIncompatibilidades(pdatvalidacion2)
                        End If
                    Else
                        Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Para realizar esta acción debe indicar el Ejercicio de Consolidación.")
                    End If
                ElseIf Me.optEliminacionConsolidacion.Checked Then
                    '-------------------------------------
                    '   Proceso de Eliminación/Consolidación
                    '-------------------------------------
                    If Length(Me.txtIDEjercicioElimin.Text) > 0 AndAlso Length(Me.txtIDEjercicioCons.Text) > 0 Then
                        ' Combined mode needs both years and sets both process flags.
                        Dim pdatConsolidacion As New DataProcesoConsolidacion(Me.txtIDEjercicioCons.Text, Me.txtIDEjercicioElimin.Text, dtConsolidacion)
                        pdatConsolidacion.ProcesoConsolidacion = True
                        pdatConsolidacion.ProcesoEliminacion = True
                        Dim pdatvalidacion As DataResultValidacionConsolidacion
                        pdatvalidacion = ExpertisApp.ExecuteTask(Of DataProcesoConsolidacion, DataResultValidacionConsolidacion)(AddressOf ValidarDatosConsolidacion, pdatConsolidacion)
                        If pdatvalidacion.OK OrElse Not pdatvalidacion.IncompatibilidadesIneludibles Then
                            Me.Cursor = Cursors.WaitCursor
                            ' strPart records which step was running, so the error message names
                            ' the step that threw.
                            Dim strPart As String = String.Empty
                            Try
                                strPart = "Eliminación: "
                                ' Elimination runs first; if it throws, consolidation does not run
                                ' and the message is prefixed "Eliminación: ".
                                ExpertisApp.ExecuteTask(Of DataProcesoConsolidacion)(AddressOf ProcesoEliminacionDiario, pdatConsolidacion)
                                strPart = "Consolidación: "
                                ExpertisApp.ExecuteTask(Of DataProcesoConsolidacion)(AddressOf ProcesoConsolidacionDiario, pdatConsolidacion)
                                ExpertisApp.GenerateMessage("Proceso de finalizado correctamente.")
                            Catch ex As Exception
                                ExpertisApp.GenerateMessage(strPart + ex.Message)
                            Finally
                                Me.Cursor = Cursors.Default
                                ' Closes after either outcome, even when only elimination
                                ' completed.
                                Me.Close()
                            End Try
                        ElseIf pdatvalidacion.IncompatibilidadesIneludibles Then
                            VerIncompatibilidades(pdatvalidacion)
                        End If
                    Else
                        Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Para realizar esta acción debe indicar el Ejercicio de Eliminación y el de Consolidación.")
                    End If
                End If
            End If
        Else
            ' Invoice errors stop every process; the full invoice table and the year go to the
            ' CICONSOLFACT form for review.
            ExpertisApp.GenerateMessage("Existen errores de validación en las facturas.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            'Sacar la ventana de errores
            Dim datConsolFact As New DataConsolidaFact(dtFact, mstrIDEjercicio)
            ExpertisApp.OpenForm("CICONSOLFACT", , datConsolFact)
            ' This dialog closes once the invoice error form has been opened.
            Me.Close()
        End If

    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks the current setup without running anything; the process flags follow the option
    ''' buttons.
    ''' </summary>
    Private Sub cmbEjerciciosCompatibles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEjerciciosCompatibles.Click
        Dim pdatConsolidacion As New DataProcesoConsolidacion(Me.txtIDEjercicioCons.Text, Me.txtIDEjercicioElimin.Text, CType(Me.jngConsolidacion.DataSource, DataTable))
        ' Example: with optEliminacionConsolidacion checked, both flags are True; with
        ' optSoloEliminacion, only ProcesoEliminacion is True.
        pdatConsolidacion.ProcesoConsolidacion = Me.optSoloConsolidacion.Checked OrElse Me.optEliminacionConsolidacion.Checked
        pdatConsolidacion.ProcesoEliminacion = Me.optSoloEliminacion.Checked OrElse Me.optEliminacionConsolidacion.Checked
        Dim pdatvalidacion As DataResultValidacionConsolidacion = ExpertisApp.ExecuteTask(Of DataProcesoConsolidacion, DataResultValidacionConsolidacion)(AddressOf ValidarDatosConsolidacion, pdatConsolidacion)
        ' Any result that is not OK shows the list here, even non-blocking incompatibilities that
        ' would not stop cmbActualizar.
        If pdatvalidacion.OK Then
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Los datos para iniciar el proceso son correctos.")
        Else
            VerIncompatibilidades(pdatvalidacion)
        End If
    End Sub

    ''' <summary>
    ''' Shows the validation result in the error viewer form.
    ''' </summary>
    Private Sub VerIncompatibilidades(ByVal datResultVal As Consolidacion.DataResultValidacionConsolidacion)
        Dim objVerErrores As New frmVerErroresValidacion
        objVerErrores.AbrirFormulario(datResultVal)
    End Sub

    ''' <summary>
    ''' Checks the year's intercompany invoices on demand; with no invoices, no message is shown.
    ''' </summary>
    Private Sub BtnValidarFacturas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValidarFacturas.Click
        Dim dtFactErr As DataTable
        Dim dr() As DataRow
        dtFactErr = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf ConsolidaFactInterEmpresa.GetFactConsolidacion, mstrIDEjercicio)
        'Validamos si el ejercicio tiene facturas
        If Not dtFactErr Is Nothing AndAlso dtFactErr.Rows.Count > 0 Then
            'buscamos los errores de validación
            dr = dtFactErr.Select("NOT Error IS NULL")
            ' Zero rows with an Error value means every invoice passed.
            If dr.Length = 0 Then
                Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Validación de facturas correcta.")
            Else
                'hay errores de validación a los cuales se les tiene que dar un tratamiento
                ExpertisApp.GenerateMessage("Existen errores de validación en las facturas.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                'Sacar la ventana de errores
                Dim datConsolFact As New DataConsolidaFact(dtFactErr, mstrIDEjercicio)
                ExpertisApp.OpenForm("CICONSOLFACT", , datConsolFact)
                ' Closes this dialog after opening the invoice error form, as the Update button
                ' does in the same case.
                Me.Close()
            End If
        End If
    End Sub

#End Region

End Class
End Namespace
#End Region
