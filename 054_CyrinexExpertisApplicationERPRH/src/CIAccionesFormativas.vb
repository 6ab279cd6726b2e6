' Gives a maintenance screen that lists training actions for one training group and year, filters
' them by start and end date ranges and a planned/done choice, and opens, creates or copies them.
' The load handler fills the enum lists, registers the toolbar and grid actions and sets the
' default filter, and the query handler turns the controls into filter conditions each time the
' list is queried. The copy and create actions both need a group and a year before they do
' anything. Text comparisons in this file ignore case.
Option Compare Text

Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class CIAccionesFormativas
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto


    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    ''' <summary>
    ''' Setup only runs outside the designer. The enum data source is bound before
    ''' InitFilterCriteria so the default value it sets lands on a loaded item.
    ''' </summary>
    Private Sub CIAccionesFormativas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Not Me.DesignMode Then
            LoadEnums()

            LoadGridActions()
            LoadToolbarActions()
            InitFilterCriteria()

            CommonMembers.RellenarComboAños(cboAño)
        End If

    End Sub

    Private Sub LoadEnums()
        Me.cbxPrevistoReal.DataSource = New EnumData("enumPrevReal")
        EnumData.PopulateValueList("enumRHTipoFormacion", Me.Grid.Columns("TipoOrigen"))
    End Sub

    Private Sub InitFilterCriteria()
        Me.cbxPrevistoReal.Value = 2
    End Sub

    Private Sub LoadGridActions()
        LoadGridActionsAccionesFormativas()
    End Sub

    Private Sub LoadToolbarActions()
        ' Toolbar entries act on the group and year typed in the filter, not on the grid rows.
        Me.FormActions.Add("Copia Acciones Formativas", New ActionProcedure(AddressOf AccionCopiaAccionFormativa), ExpertisApp.GetIcon("copy.ico"))
        Me.FormActions.Add("Nueva Acción Formativa", New ActionProcedure(AddressOf AccionNuevaAccionFormativa), ExpertisApp.GetIcon("book_red.ico"))
    End Sub
    Private Sub LoadGridActionsAccionesFormativas()
        Me.Grid.Actions.Add("Abrir Acción Formativa", New ActionProcedure(AddressOf AccionVerAccionesFormativas), ExpertisApp.GetIcon("book_red.ico"))
    End Sub

    Private Sub AccionVerAccionesFormativas()
        ' Needs a current grid row whose IDAccion converts to Integer, and opens the action form
        ' filtered to that one action.
        ExpertisApp.OpenForm("RHACCIONFORMATIVA", New NumberFilterItem("IDAccion", CInt(Me.Grid.Value("IDAccion"))))
    End Sub

    Private Sub AccionCopiaAccionFormativa()
        ' Both checks are always evaluated because And does not short-circuit. If the grid has no
        ' rows, the action ends without a message.
        If [Global].Length(advIdGrupoFormacion.Text) > 0 And [Global].Length(cboAño.Value) > 0 Then
            If Grid.RowCount > 0 Then
                Using frmAccion As New frmCopiaAccionFormativa

                'Call the new window 
                frmAccion.AccionesMasivas = True
                ' Appending an empty string turns the cell value into a String even when the cell
                ' holds no text.
                frmAccion.IdContador = Me.Grid.Value("IDContador") & String.Empty
                frmAccion.IdGrupoFormacion = CStr(advIdGrupoFormacion.Value)
                frmAccion.Año = CInt(cboAño.Value)
                'Display the form
                If frmAccion.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                    Me.Cursor = Cursors.WaitCursor
                    ' The source group and year come from this form's filter, while the target
                    ' group, year and counter come from the fields the user filled in on the
                    ' dialog.
                    Dim _dataCopiaAF As New RHAccionFormacion.dataCopiaAccionesFormativas(CStr(advIdGrupoFormacion.Value), _
                                                                                CInt(cboAño.Value), _
                                                                                frmAccion.advIdGrupoFormacion.Text, _
                                                                                CInt(frmAccion.cboAño.Value), _
                                                                                frmAccion.advIdContador.Text)

                    ' The copy runs through ExecuteTask, and the LogProcess it returns is handed
                    ' to TratarResultadoCopiaAccionFormativa to report the outcome.
                    Dim _Estado As Business.General.LogProcess = ExpertisApp.ExecuteTask(Of RHAccionFormacion.dataCopiaAccionesFormativas, Business.General.LogProcess)(AddressOf RHAccionFormacion.CopiaAccionesFormativas, _dataCopiaAF)
                    Me.Cursor = Windows.Forms.Cursors.Default
                    TratarResultadoCopiaAccionFormativa(_Estado)
                Else
                    ' Only Cancel stops the copy; any other dialog result goes ahead.
                    ExpertisApp.GenerateMessage("Proceso cancelado.")
                End If
                End Using
            End If
        Else
            ExpertisApp.GenerateMessage("Debe introducir un Grupo Formación y un Año.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub AccionNuevaAccionFormativa()
        If [Global].Length(advIdGrupoFormacion.Text) > 0 And [Global].Length(cboAño.Value) > 0 Then
            ' The hashtable passes the filter's group and year as defaults to the new form, and
            ' the ADD key asks that form to start a new record.
            Dim ht As New Hashtable

            ht("IdGrupoFormacion") = advIdGrupoFormacion.Value
            ht("Año") = cboAño.Value

            ht("ADD") = True

            ' An open instance is closed first so the form is reopened with these parameters
            ' instead of just being brought to the front.
            If ExpertisApp.IsFormOpen("RHACCIONFORMATIVA") Then ExpertisApp.CloseForm("RHACCIONFORMATIVA")
            ExpertisApp.OpenForm("RHACCIONFORMATIVA", Nothing, ht)

        Else
            ExpertisApp.GenerateMessage("Debe introducir un Grupo Formación y un Año.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub CIAccionesFormativas_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' Each pair of conditions on the same date field makes an inclusive range, from the
        ' "Desde" control up to the "Hasta" control.
        e.Filter.Add("IdGrupoFormacion", FilterOperator.Equal, advIdGrupoFormacion.Text, FilterType.String)
        e.Filter.Add("Año", FilterOperator.Equal, cboAño.Value, FilterType.Numeric)
        e.Filter.Add("FechaInicioReal", FilterOperator.MoreOrEqualThan, cbxFechaInicioDesde.Value, FilterType.DateTime)
        e.Filter.Add("FechaInicioReal", FilterOperator.LessOrEqualThan, cbxFechaInicioHasta.Value, FilterType.DateTime)

        e.Filter.Add("FechaFinReal", FilterOperator.MoreOrEqualThan, cbxFechaFinDesde.Value, FilterType.DateTime)
        e.Filter.Add("FechaFinReal", FilterOperator.LessOrEqualThan, cbxFechaFinHasta.Value, FilterType.DateTime)

        ' A non-numeric value, as left by the validator after clearing, adds no planned/done
        ' condition, and neither does a numeric value that matches neither member.
        If IsNumeric(cbxPrevistoReal.Value) Then
            If cbxPrevistoReal.Value = enumPrevReal.Prevision Then
                e.Filter.Add("Previsto", FilterOperator.Equal, True)
            ElseIf cbxPrevistoReal.Value = enumPrevReal.Realizado Then
                e.Filter.Add("Realizado", FilterOperator.Equal, True)
            End If
        End If

    End Sub

    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        ' The base clears the controls first, then the default planned/done value is put back.
        MyBase.OnFilterClearing(e)

        'When the filter of the form is clear we initialize it.
        InitFilterCriteria()

    End Sub

    Private Sub cbxPrevistoReal_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxPrevistoReal.Validating

        ' Text that does not resolve to a numeric item is rejected. Cancel keeps focus on the
        ' combo, and the value and text are emptied so the query skips this filter.
        If ([Global].Length(cbxPrevistoReal.Text) > 0 AndAlso Not IsNumeric(cbxPrevistoReal.Value)) Then
            e.Cancel = True
            cbxPrevistoReal.Value = DBNull.Value
            cbxPrevistoReal.Text = String.Empty
        End If
    End Sub

End Class
