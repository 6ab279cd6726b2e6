' Lets the user pick an old and a new ledger account, narrow journal lines by date range,
' entry-number range and line type, and replace the account on the entries shown. Each filter
' field's Validated handler rebuilds the grid query through BuildFilter, and the old-account field
' also feeds that query. On accept, cmbAceptar_Click checks the current fiscal year and then turns
' the grid's entry numbers into a filter with FiltroReemplazo. That filter and both account codes
' go to the ReemplazarCuenta business task. The fiscal year in
' DiarioContableGeneral.mstrEjercicioActual scopes the account lookups, the existence checks, the
' grid and the replacement.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.ComponentModel

Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class frmReemplazarCuenta
    Inherits Engine.UI.FormBase


#Region "Declaración de Variables Colecciones y Variables de Instancia"

#End Region

#Region "Constructor"
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#End Region

#Region "Propiedades"

#End Region

#Region "Métodos Privados"

    Private Sub fwiAsientoDesde_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadEnums()

        ' Establece la máscara del campo CContable
        If Len(DiarioContableGeneral.mintDigitosAuxiliar & String.Empty) <> 0 Then
            ' Both account boxes are capped at the configured digit count, and PuntoPorCero later
            ' receives that MaxLength when it rewrites the typed code.
            Me.fwiCuentaAntigua.MaxLength = DiarioContableGeneral.mintDigitosAuxiliar
            Me.fwiCuentaNueva.MaxLength = DiarioContableGeneral.mintDigitosAuxiliar

        End If
    End Sub
    Private Sub LoadEnums()

        Me.fwiTipoApunte.DataSource = CommonMembers.ConstruirEnumeradoTipoApunte(False)
    End Sub
    Private Sub FiltrarGrid()
        ' Setting the filter alone does not reload the grid; the explicit ReQuery with
        ' RequeryManually set is what fetches the matching journal lines.
        Me.jngApuntes.Filter = BuildFilter()
        Me.jngApuntes.RequeryManually = True
        Me.jngApuntes.ReQuery()
    End Sub
    Private Sub fwiCuentaNueva_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles fwiCuentaNueva.SetPredefinedFilter
        ' Restricts the account search to the current fiscal year, the same year ValidarCuenta
        ' checks against.
        e.Filter.Add("IDEjercicio", FilterOperator.Equal, DiarioContableGeneral.mstrEjercicioActual)
    End Sub
    Private Sub fwiCuentaAntigua_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles fwiCuentaAntigua.SetPredefinedFilter
        e.Filter.Add("IDEjercicio", FilterOperator.Equal, DiarioContableGeneral.mstrEjercicioActual)
    End Sub
    Private Sub fwiFechaDesde_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles fwiFechaDesde.Validating
        ' An empty date becomes Date.MinValue, which ValidarFechas treats as unset, so a single
        ' filled date never fails validation.
        ValidarFechas(CDate(Nz(Me.fwiFechaDesde.Value, Date.MinValue)), CDate(Nz(Me.fwiFechaHasta.Value, Date.MinValue)), e.Cancel)
    End Sub
    Private Sub fwiFechaDesde_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fwiFechaDesde.Validated

        ' Copies Desde into Hasta so that one typed date selects a single day by default. The grid
        ' is not requeried here; that waits for FechaHasta's Validated event.
        If Len(Nz(Me.fwiFechaDesde.Value, String.Empty)) > 0 Then
            Me.fwiFechaHasta.Value = Me.fwiFechaDesde.Value
        End If
    End Sub
    Private Sub fwiFechaHasta_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles fwiFechaHasta.Validating
        ValidarFechas(CDate(Nz(Me.fwiFechaDesde.Value, Date.MinValue)), CDate(Nz(Me.fwiFechaHasta.Value, Date.MinValue)), e.Cancel)
    End Sub
    Private Sub fwiFechaHasta_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fwiFechaHasta.Validated
        FiltrarGrid()
    End Sub
    ''' <summary>
    ''' Cancels only when both dates are set and Desde is later than Hasta. If either is empty it
    ''' passes, and the cleared flag lets the focus move on.
    ''' </summary>
    Private Sub ValidarFechas(ByVal dFechaDesde As Date, ByVal dFechaHasta As Date, ByRef blnCancel As Boolean)
        blnCancel = False

        If dFechaDesde <> Date.MinValue And dFechaHasta <> Date.MinValue Then
            If dFechaDesde > dFechaHasta Then
                blnCancel = True
                ExpertisApp.GenerateMessage("La Fecha Hasta no puede ser más pequeña que la Fecha Desde.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub
    Private Sub fwiAsientoDesde_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles fwiAsientoDesde.Validating
        ' A zero entry number counts as unset in ValidarAsientos.
        ValidarAsientos(CLng(Nz(Me.fwiAsientoDesde.Text, 0)), CLng(Nz(Me.fwiAsientoHasta.Text, 0)), e.Cancel)
    End Sub
    Private Sub fwiAsientoDesde_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fwiAsientoDesde.Validated

        ' As with the dates, the Hasta entry number mirrors Desde so a single entry is selected
        ' unless the user widens the range.
        If Len(Me.fwiAsientoDesde.Text) > 0 Then
            Me.fwiAsientoHasta.Text = Me.fwiAsientoDesde.Text
        End If
    End Sub
    Private Sub fwiAsientoHasta_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles fwiAsientoHasta.Validating
        ValidarAsientos(CLng(Nz(Me.fwiAsientoDesde.Text, 0)), CLng(Nz(Me.fwiAsientoHasta.Text, 0)), e.Cancel)
    End Sub
    Private Sub fwiAsientoHasta_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fwiAsientoHasta.Validated
        FiltrarGrid()
    End Sub
    ''' <summary>
    ''' With Desde 120 and Hasta 80 the field is cancelled and a warning shown. With Desde 120 and
    ''' Hasta empty (0) it passes, because only pairs of non-zero numbers are compared.
    ''' </summary>
    Private Sub ValidarAsientos(ByVal lngAsientoDesde As Long, ByVal lngAsientoHasta As Long, ByRef blnCancel As Boolean)
        blnCancel = False

        If lngAsientoDesde <> 0 And lngAsientoHasta <> 0 Then
            If lngAsientoDesde > lngAsientoHasta Then
                blnCancel = True
                ExpertisApp.GenerateMessage("El Asiento Hasta no puede ser más pequeño que el Asiento Desde.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub
    Private Sub fwiTipoApunte_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fwiTipoApunte.Validated
        FiltrarGrid()
    End Sub
    Private Sub fwiCuentaAntigua_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles fwiCuentaAntigua.Validating
        ' The text is replaced with PuntoPorCero's result before the existence check, so
        ' validation, the grid filter and the replacement all use the rewritten code.
        Me.fwiCuentaAntigua.Text = CommonMembers.PuntoPorCero(Me.fwiCuentaAntigua.Text, Me.fwiCuentaAntigua.MaxLength, DiarioContableGeneral.mstrEjercicioActual)
        ValidarCuenta(Me.fwiCuentaAntigua.Text, e.Cancel)
    End Sub
    Private Sub fwiCuentaAntigua_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fwiCuentaAntigua.Validated
        FiltrarGrid()
    End Sub
    ''' <summary>
    ''' The new account only needs to exist; it has no Validated handler because the grid is
    ''' filtered by the old account, never by the new one.
    ''' </summary>
    Private Sub fwiCuentaNueva_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles fwiCuentaNueva.Validating
        Me.fwiCuentaNueva.Text = CommonMembers.PuntoPorCero(Me.fwiCuentaNueva.Text, Me.fwiCuentaNueva.MaxLength, DiarioContableGeneral.mstrEjercicioActual)
        ValidarCuenta(Me.fwiCuentaNueva.Text, e.Cancel)
    End Sub
    Private Sub ValidarCuenta(ByVal strCContable As String, ByRef blnCancel As Boolean)
        blnCancel = False

        ' An empty account passes here; cmbAceptar_Click enforces that both accounts are filled.
        If Length(strCContable) <> 0 Then
            ' Compruebo que existe
            Dim dtCContable As DataTable

            ' Looks the code up by fiscal year plus account; zero rows means the account is not in
            ' that year's plan.
            dtCContable = New PlanContable().SelOnPrimaryKey(DiarioContableGeneral.mstrEjercicioActual, strCContable)

            If dtCContable.Rows.Count = 0 Then
                blnCancel = True
                ExpertisApp.GenerateMessage("El campo Cuenta introducido no existe en la Base de Datos.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub
    Private Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        'Cierro el formulario
        Me.Close()
    End Sub
    Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
        ' The checks run in order: a current year exists, both accounts are filled, the year is
        ' found, and it is not closed. The form closes after any outcome once both accounts are
        ' given. It stays open only when an account or the current year is missing.
        If Length(DiarioContableGeneral.mstrEjercicioActual) > 0 Then
            If (Length(Me.fwiCuentaAntigua.Text) > 0) And Length(Me.fwiCuentaNueva.Text) > 0 Then
                Dim fltEjercicio As New Filter
                fltEjercicio.Add(New StringFilterItem("IDEjercicio", DiarioContableGeneral.mstrEjercicioActual))
                Dim dtEjercicio As DataTable = New EjercicioContable().Filter(fltEjercicio)

                If dtEjercicio.Rows.Count > 0 Then
                    ' A null EjercicioCerrado is treated as an open year.
                    If CBool(Not Nz(dtEjercicio.Rows(0)("EjercicioCerrado"), False)) Then
                        Dim fltApuntes As Filter = FiltroReemplazo()

                        ' FiltroReemplazo returns an empty filter when the grid has no rows, so
                        ' nothing is replaced and the form still closes.
                        If fltApuntes.Count > 0 Then

                            ExpertisApp.ExecuteTask(Of Business.Financiero.DiarioContable.DataReemplazarCuenta)( _
                                AddressOf Business.Financiero.DiarioContable.ReemplazarCuenta, _
                                    New Business.Financiero.DiarioContable.DataReemplazarCuenta( _
                                        fltApuntes, _
                                            Me.fwiCuentaAntigua.Text, Me.fwiCuentaNueva.Text))
                        End If
                    Else
                        ExpertisApp.GenerateMessage("No se pueden reemplazar las cuentas. El ejercicio está cerrado.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    End If
                Else
                    ExpertisApp.GenerateMessage("El Ejericio indicado no existe.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If
                Me.Close()
            Else
                ExpertisApp.GenerateMessage("Los campos Cuenta Antigua y Cuenta Nueva son obligatorios.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        Else
            ExpertisApp.GenerateMessage("No existe un Ejercicio actual predeterminado.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If
    End Sub
#End Region

#Region "Métodos Públicos"

    ''' <summary>
    ''' Each filled field adds one condition. Old account, date bounds, entry-number bounds and line
    ''' type are all optional. The current year always adds a condition on the year and an IsNull
    ''' condition on MesCierre.
    ''' </summary>
    Private Function BuildFilter() As Filter
        Dim flt As New Filter

        ' Length returns a number here, and any non-zero value counts as True.
        If Length(Me.fwiCuentaAntigua.Text) Then flt.Add(New StringFilterItem("IDCContable", Me.fwiCuentaAntigua.Text))
        If Length(Me.fwiFechaDesde.Value) Then flt.Add(New DateFilterItem("FechaApunte", FilterOperator.GreaterThanOrEqual, Me.fwiFechaDesde.Value))
        If Length(Me.fwiFechaHasta.Value) > 0 Then flt.Add(New DateFilterItem("FechaApunte", FilterOperator.LessThanOrEqual, Me.fwiFechaHasta.Value))
        If Length(Me.fwiAsientoDesde.Text) > 0 Then flt.Add(New NumberFilterItem("NAsiento", FilterOperator.GreaterThanOrEqual, fwiAsientoDesde.Text))
        If Length(Me.fwiAsientoHasta.Text) > 0 Then flt.Add(New NumberFilterItem("NAsiento", FilterOperator.LessThanOrEqual, fwiAsientoHasta.Text))
        If Length(Me.fwiTipoApunte.Value) > 0 Then flt.Add(New NumberFilterItem("IDTipoApunte", Me.fwiTipoApunte.Value))
        If Length(DiarioContableGeneral.mstrEjercicioActual) > 0 Then
            flt.Add(New StringFilterItem("IDEjercicio", DiarioContableGeneral.mstrEjercicioActual))
            flt.Add(New IsNullFilterItem("MesCierre", True))
        End If

        Return flt
    End Function
    ''' <summary>
    ''' Builds a year condition plus an Or group with one NAsiento equality per grid row. For
    ''' example, rows from entries 12, 12 and 15 give NAsiento=12 Or NAsiento=12 Or NAsiento=15;
    ''' duplicates are not removed. The replacement is therefore scoped by entry number rather than
    ''' by the grid's date or type conditions.
    ''' </summary>
    Private Function FiltroReemplazo() As Filter
        Dim flt As New Filter
        Dim fltWhere As Filter

        ' An empty grid or no current year leaves the filter empty, and the caller uses that to
        ' skip the task.
        If Me.jngApuntes.RowCount > 0 AndAlso Length(DiarioContableGeneral.mstrEjercicioActual) > 0 Then
            flt.Add(New StringFilterItem("IDEjercicio", DiarioContableGeneral.mstrEjercicioActual))
            fltWhere = New Filter(FilterUnionOperator.Or)
            ' Reads the DataTable's DefaultView, so any row filtering or sorting applied to that
            ' view decides which entries are included.
            For Each dr As DataRowView In CType(Me.jngApuntes.DataSource, DataTable).DefaultView
                fltWhere.Add(New NumberFilterItem("NAsiento", dr.Row.Item("NAsiento")))
            Next

            flt.Add(fltWhere)
        End If

        Return flt
    End Function

#End Region

End Class
End Namespace
