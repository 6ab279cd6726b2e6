' Lists amortizable elements with their theoretical plusvalia values and lets the user tick rows
' and send them to an accounting simulation. On load the form registers its actions, reads the
' base currency and finds the default fiscal year for today. Ticking a row copies that row's
' theoretical values into the three CantidadMarca columns. The posting action checks that the
' proposed date falls inside the chosen year, saves the ticked rows on the server and opens the
' simulation form. When that form closes, the server checks are deleted, every row is unticked and
' the query runs again.
Option Strict Off
Option Explicit On 

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BR
Imports Cyrinex.Expertis.Engine.BR.BusinessRuleBase
Imports Cyrinex.Expertis.Engine.CM.Aplication.Actions
Imports Cyrinex.Expertis.Engine.CM.Aplication.Actions.Framework
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Financiero

Public Class CIPlusvalias
    Inherits CIMnto

    ''' <summary>
    ''' Base-currency table, filled once by LoadDatos.
    ''' </summary>
    Private DtMonedaB As DataTable
    ''' <summary>
    ''' Set to True each time AccionContabilizar opens the simulation form.
    ''' </summary>
    Private MblnContabilizado As Boolean
    ''' <summary>
    ''' Default year id and its description, kept so that FilterCleared can put them back after the
    ''' criteria are reset.
    ''' </summary>
    Private MStrEjercicio As String
    Private MStrDescEjercicio As String

    ''' <summary>
    ''' While True, CheckingRecord leaves the CantidadMarca cells untouched.
    ''' </summary>
    Private marcandoTodos As Boolean

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    Private Sub LoadFormActions()
        FormActions.Add("Contabilización", AddressOf AccionContabilizar)
    End Sub

    Private Sub LoadGridActions()
        Grid.Actions.Add("Abrir Elemento Amortizable", New ActionProcedure(AddressOf AccionAbrirElemento), ExpertisApp.GetIcon("xElementosAmort.ico", Nothing))
    End Sub
    Private Sub LoadDatos()
        Dim tblEjercicio As DataTable

        ' Stays disabled until the Validating handler of the proposed date sees a valid date.
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False

        Me.DtMonedaB = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Moneda.ObtenerMonedaB, Nothing)
        ' The default fiscal year is the one that Predeterminado returns for today's date.
        Me.MStrEjercicio = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, Date.Today)

        tblEjercicio = (New EjercicioContable).Filter(New FilterItem("IDEjercicio", FilterOperator.Equal, Me.MStrEjercicio))
        ' Reads Rows(0) without a count check, so a year id with no matching row raises an error
        ' here.
        Me.MStrDescEjercicio = tblEjercicio.Rows(0).Item("DescEjercicio")

        Me.AdvEjContable.Value = Me.MStrEjercicio
        Me.AdvEjContable.Text = Me.MStrEjercicio
        Me.ULblEjContable.Text = Me.MStrDescEjercicio

    End Sub

    ''' <summary>
    ''' Each criteria control becomes one filter item; the description is only added as a Like
    ''' filter when it has text.
    ''' </summary>
    Private Sub AplicarFiltros(ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs)
        e.Filter.Add("IDElemento", FilterOperator.Equal, Me.AdvIDElemento.Text, FilterType.Numeric)

        If Length(Me.TxtDescElemento.Text) > 0 Then
            e.Filter.Add(New LikeFilterItem("DescElemento", Me.TxtDescElemento.Text))
        End If

        e.Filter.Add("IDGrupoAmortizacion", FilterOperator.Equal, Me.AdvIDGAmortiz.Text, FilterType.Numeric)
        e.Filter.Add("IDInmovilizado", FilterOperator.Equal, Me.AdvInmovilizado.Text, FilterType.Numeric)
        e.Filter.Add("IDActivo", FilterOperator.Equal, Me.AdvIDActivo.Text, FilterType.Numeric)


    End Sub

    Private Sub AccionContabilizar()
        Dim dtFecha As Date
        Dim dtMvtosSeleccionados As DataTable
        Dim frmSimulacionContable As Form
        Dim dtsSimulacionContableInfoPlusvalia As DataSImulacionContableInfoPlusvalia

        ' With no ticked rows the action does nothing and shows no message.
        If Me.Grid.CheckedRecordsCount > 0 Then
            dtMvtosSeleccionados = Grid.CheckedRecords

            dtFecha = CDate(Me.ClbFechaPropuesta.Value)
            If ValidarFechaPropuestaEnEjercicio(Me.AdvEjContable.Text, dtFecha) Then
                dtsSimulacionContableInfoPlusvalia = New DataSImulacionContableInfoPlusvalia
                dtsSimulacionContableInfoPlusvalia.IDEjercicio = Me.AdvEjContable.Text
                dtsSimulacionContableInfoPlusvalia.Caption = "Simulación Contable - ELEMENTOS PLUSVALIAS -"
                ' The value returned by SaveServerChecks identifies the ticked rows for the
                ' simulation form; FrmActionClosed later calls DeleteServerChecks to remove them.
                dtsSimulacionContableInfoPlusvalia.GuidSimulacion = Me.Grid.SaveServerChecks
                dtsSimulacionContableInfoPlusvalia.FechaApunte = dtFecha

                frmSimulacionContable = ExpertisApp.OpenForm("CISIMUCont", Nothing, dtsSimulacionContableInfoPlusvalia, Me)
                ' Closing the simulation form triggers the cleanup and requery in FrmActionClosed.
                AddHandler frmSimulacionContable.Closed, AddressOf FrmActionClosed

                Me.MblnContabilizado = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' A date is valid when some row of the year satisfies FechaDesde &lt;= date &lt;= FechaHasta.
    ''' A date one day after FechaHasta matches no row, so the user sees the message and the
    ''' function returns False.
    ''' </summary>
    Private Function ValidarFechaPropuestaEnEjercicio(ByVal IDEjercicio As String, ByVal FechaPropuesta As Date) As Boolean
        Dim dtExiste As DataTable
        Dim fltExiste As Filter
        Dim blnValida As Boolean = True

        fltExiste = New Filter

        fltExiste.Add(New StringFilterItem("IDEjercicio", IDEjercicio))
        fltExiste.Add(New DateFilterItem("FechaDesde", FilterOperator.LessThanOrEqual, FechaPropuesta))
        fltExiste.Add(New DateFilterItem("FechaHasta", FilterOperator.GreaterThanOrEqual, FechaPropuesta))

        dtExiste = (New EjercicioContable).Filter(fltExiste)

        If dtExiste.Rows.Count = 0 Then
            blnValida = False
            ExpertisApp.GenerateMessage("La Fecha {0} no se corresponde con el Ejercicio Contable {1}. No se realizará la contabilización.", MessageBoxButtons.OK, MessageBoxIcon.Information, Format(FechaPropuesta, "dd/MM/yyyy"), Quoted(IDEjercicio))
        End If

        Return blnValida
    End Function

    Private Sub FrmActionClosed(ByVal sender As Object, ByVal e As EventArgs)
        ' Removing the handler first stops a later close from repeating the cleanup on this form.
        RemoveHandler CType(sender, Form).Closed, AddressOf FrmActionClosed
        ' The server checks are dropped before the local ticks are cleared and the query is run
        ' again. Execute then reloads the grid with nothing ticked.
        Me.DeleteServerChecks()
        Me.UnCheckAllRecords()
        Me.Execute()
    End Sub

    Private Sub AccionAbrirElemento()
        ' Only acts when the current row has an IDElemento; otherwise nothing opens.
        If Length(Me.Grid.GetValue("IDElemento")) > 0 Then
            ExpertisApp.OpenForm("MELAMORT", New FilterItem("IDElemento", FilterOperator.Equal, Me.Grid.GetValue("IDElemento")), Nothing, Nothing)
        End If
    End Sub

#Region "Eventos"

    Private Sub CIPlusvalias_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Actions are registered before LoadDatos runs, and LoadDatos fills the year fields.
        LoadFormActions()
        LoadGridActions()
        LoadDatos()
    End Sub

    Private Sub CIPlusvalias_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        AplicarFiltros(e)
    End Sub

    Private Sub CIPlusvalias_CheckingRecord(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.CheckingEventArgs) Handles MyBase.CheckingRecord
        ' Skips the value copy while the marcandoTodos flag is set.
        If marcandoTodos Then Exit Sub

        With Grid
            ' The checking event carries the row's state before the change (GridBase.CheckRecord):
            ' Unchecked is a row being ticked.
            If e.CheckState = CheckStates.Unchecked Then
                ' Worked example: with a total of 1000 and an amortized value of 300, the marks
                ' become 1000, 300 and 700. Unticking a row leaves these values in place.
                e.Row.Cells("CantidadMarca1").Value = e.Row.Cells("ValorTotalPlusvaliaTeoricoA").Value
                e.Row.Cells("CantidadMarca2").Value = e.Row.Cells("ValorAmortizadoPlusvaliaTeoricoA").Value
                e.Row.Cells("CantidadMarca3").Value = e.Row.Cells("ValorTotalPlusvaliaTeoricoA").Value - e.Row.Cells("ValorAmortizadoPlusvaliaTeoricoA").Value
            End If
        End With
    End Sub

    Private Sub CIPlusvalias_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        ' Puts back the default year that LoadDatos found, since clearing the filter would
        ' otherwise leave the year fields empty.
        Me.AdvEjContable.Value = Me.MStrEjercicio
        Me.AdvEjContable.Text = Me.MStrEjercicio
        Me.ULblEjContable.Text = Me.MStrDescEjercicio
    End Sub

    Private Sub fwiFechaPropuesta_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ClbFechaPropuesta.Validating
        ' CheckAll is enabled only when the date parses and ClearFilter is enabled. An unparseable
        ' date always disables it.
        If Not IsDate(Me.ClbFechaPropuesta.Text) Then
            Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Else
            If Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.True Then
                Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
            End If
        End If
    End Sub

#Region " Eventos del Grid "

    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        ' All three mark columns get the FrmRed style on every row.
        e.Row.Cells("CantidadMarca1").FormatStyle = Grid.FormatStyles("FrmRed")
        e.Row.Cells("CantidadMarca2").FormatStyle = Grid.FormatStyles("FrmRed")
        e.Row.Cells("CantidadMarca3").FormatStyle = Grid.FormatStyles("FrmRed")
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        ' Every column except CantidadMarca1 and the check column is read-only.
        If (e.Column.Index <> Grid.Columns("CantidadMarca1").Index AndAlso e.Column.Index <> Grid.Columns("Expertis.Check").Index) Then e.Cancel = True
    End Sub

    Private Sub Grid_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell
        If e.Column.Index = Grid.Columns("CantidadMarca1").Index Then
            ' Edits to CantidadMarca1 are refused while no proposed date is set, and focus moves
            ' to the date control so the user can fill it in.
            If Me.ClbFechaPropuesta.IsNullDate Then
                ExpertisApp.GenerateMessage("La fecha de contabilización no es correcta.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True 'Impedir que se marque
                Me.ClbFechaPropuesta.Focus()
            End If
        End If
    End Sub

#End Region

#End Region

End Class
