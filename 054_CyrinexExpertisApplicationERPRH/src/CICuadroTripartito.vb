' A query form where the user picks a company, month and year, and the grid is filled with the
' DataTable returned by RHOperarioContrato.GetCuadroTripatito. On load the combos are filled and
' set to today's month and year, and clearing the filter restores those defaults. The engine's own
' query is always cancelled and replaced by this task call.
Option Compare Text

#Region "Imports"

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

#End Region

Public Class CICuadroTripartito

#Region "Constructor"

    Public Sub New()

        'Llamada necesaria para el diseñador.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

#End Region

#Region "Métodos Estándar de Navegación"

    Private Sub CICuadroTripartito_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If DesignMode Then Exit Sub

        CommonMembers.RellenarComboAños(Me.cboAño)
        LoadEnums()

        InitFilterCriteria()
    End Sub

    Private Sub LoadEnums()
        cboMes.DataSource = General.GetMesesAño
    End Sub

    Private Sub InitFilterCriteria()
        cboMes.Value = DatePart(DateInterval.Month, Today)
        cboAño.Value = Year(Today)
    End Sub

    Private Sub CICuadroTripartito_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) _
                                                        Handles MyBase.QueryExecuting

        ' Cancel the default query in every case, so a failed check leaves the grid untouched and
        ' a valid one fills it only from the task.
        e.Cancel = True

        If [Global].Length(Me.cboAño.Value) = 0 _
           Or [Global].Length(Me.cboMes.Value) = 0 Then

            ExpertisApp.GenerateMessage("Es obligatorio introducir un mes y un año.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Else

            Dim aData As New RHOperarioContrato.dataCuadroTripatito(advIdEmpresa.Text, CInt(Me.cboAño.Value), CInt(Me.cboMes.Value))
            Grid.DataSource = ExpertisApp.ExecuteTask(Of RHOperarioContrato.dataCuadroTripatito, DataTable) _
                              (AddressOf RHOperarioContrato.GetCuadroTripatito, aData)

        End If
    End Sub

#End Region

#Region "Métodos auxiliares"

    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        MyBase.OnFilterClearing(e)
        ' Reapply today's month and year after the base clear; empty combos would make every query
        ' stop at the required-field message.
        InitFilterCriteria()
    End Sub

#End Region

    Private Sub advIdEmpresa_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIdEmpresa.SetPredefinedFilter
        ' Limit the company search to records whose CuadroTripartito flag is true.
        e.Filter.Add("CuadroTripartito", FilterOperator.Equal, True, FilterType.Boolean)
    End Sub
End Class
