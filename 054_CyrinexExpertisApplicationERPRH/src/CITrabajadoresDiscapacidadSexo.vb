' Calculates and displays per-period data for a chosen year and month. On load, the year and month
' combos are filled, a "Lanzar Cálculo" toolbar action is registered, and both combos default to
' today. The action checks that a period is chosen and asks for confirmation when rows already
' exist for it. It then runs the calculation task and refreshes the grid. Every grid query is
' restricted to the selected year and month.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.CommonMembers
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business

Public Class CITrabajadoresDiscapacidadSexo

    ''' <summary>
    ''' The combos are filled before InitFilterCriteria assigns their default values.
    ''' </summary>
    Private Sub CIEmpresaDiscapacidadSexo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RellenarComboAños(cboAño)
        Me.LoadEnums()
        Me.LoadToolbarActions()
        Me.InitFilterCriteria()
    End Sub

    Private Sub LoadEnums()
        cboMes.DataSource = General.GetMesesAño()
    End Sub

    Private Sub LoadToolbarActions()
        Me.FormActions.Add("Lanzar Cálculo", New Engine.UI.ActionProcedure(AddressOf AccionLanzarCalculo), ExpertisApp.GetIcon("data_gear.ico"))
    End Sub

    Private Sub InitFilterCriteria()
        cboAño.Value = DateAndTime.Year(Date.Today())
        ' DatePart with DateInterval.Month yields a number from 1 to 12, so the month combo is set
        ' by number, not by name.
        cboMes.Value = DateAndTime.DatePart(DateInterval.Month, Date.Today)
    End Sub

    Private Sub AccionLanzarCalculo()
        Dim lCanceled As Boolean
        Dim info As RHEmpresaDiscapacidadSexo.datainfoContratosEmpresaDiscapacidad

        ' Both combos are checked because the calculation needs a full period; stopping here means
        ' no existence check and no task run.
        If (Length(cboAño.Value) = 0) Or (Length(cboMes.Value) = 0) Then
            ExpertisApp.GenerateMessage("Es obligatorio introducir un año y un mes.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        lCanceled = False
        ' Confirmation is asked only when data is already stored for the chosen month.
        Dim fltrDatos As New Filter
        fltrDatos.Add("Año", , cboAño.Value)
        fltrDatos.Add("Mes", , cboMes.Value)
        ' Any stored row for the same year and month counts as existing data, no matter how many
        ' there are.
        Dim hayDatos As Boolean = New RHEmpresaDiscapacidadSexo().Filter(fltrDatos).Rows.Count > 0
        If hayDatos Then
            If ExpertisApp.GenerateMessage("Se borrarán los datos existentes para el mes y año seleccionado. ¿Desea continuar?", _
                                    MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then lCanceled = True
        End If

        If Not lCanceled Then
            info = New RHEmpresaDiscapacidadSexo.datainfoContratosEmpresaDiscapacidad(Me.cboAño.Value, Me.cboMes.Value)
            ' At this point stored data means the user answered Yes, so existing data is
            ' deleted only after confirmation; with no stored data nothing is flagged for deletion.
            info.BorrarDatosExistentes = hayDatos
            ' The success message and the refresh run once ExecuteTask returns. The refresh goes
            ' through QueryExecuting, so the grid shows only the calculated period.
            ExpertisApp.ExecuteTask(Of RHEmpresaDiscapacidadSexo.datainfoContratosEmpresaDiscapacidad)(AddressOf RHEmpresaDiscapacidadSexo.ContratosEmpresaDiscapacidad, info)
            ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.ExecuteQuery.InvokeOnClick()
        Else
            ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub CIEmpresaDiscapacidadSexo_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        If (Length(cboAño.Value) = 0) Or (Length(cboMes.Value) = 0) Then
            ExpertisApp.GenerateMessage("Es obligatorio seleccionar un año y un mes.", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            ' Cancelling prevents a query with no year and month filter.
            e.Cancel = True
        Else
            e.Filter.Add("Año", FilterOperator.Equal, cboAño.Value)
            e.Filter.Add("Mes", FilterOperator.Equal, cboMes.Value)
        End If

    End Sub

    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        MyBase.OnFilterClearing(e)
        ' The base clear runs first, and then the defaults are restored, so the next query still
        ' has a year and month.
        Me.InitFilterCriteria()
    End Sub
End Class
