' Maintains the rows of one balance report template in an editable grid, limited to the report
' identifier received in the form's parameters. On load the form hides the search, requery and
' export commands, reads the report data, filters and retrieves the rows, adds the copy and check
' actions and fills the Tipo value list. LoadParamsForm runs first because the filter, the actions
' and the row defaults all use the report fields it sets. New rows default to IDInforme, DH "D"
' and a Secuencia that is the next multiple of ten. Each add or delete passes the whole grid data
' source to ActualizarSecuencias, and printed reports are filtered to the same template.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.Reports

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
''' <summary>
'''   Mantenimiento de las Plantillas de Balances de los Informes Contables
''' </summary>
Public Class MntoBalancePersonalizado
    Inherits GridMnto

    ''' <summary>
    ''' Identifier of this template's report, taken from the parameters; it serves as the grid
    ''' filter, the default for new rows, the copy target and the report filter.
    ''' </summary>
    Private mstrIDInforme As String

    ''' <summary>
    ''' Step between sequence numbers: with 3 rows in the grid the next row gets Secuencia (3+1)*10
    ''' = 40.
    ''' </summary>
    Private Const cnMULTIPLO_SECUENCIA As Integer = 10

    ''' <summary>
    ''' Report data passed in as parameters; its TipoBalance decides which actions appear and its
    ''' IDInforme is sent to the account check.
    ''' </summary>
    Private mInforme As DatosTipoInforme

    '-----------------------------------------------------------------------------
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Skipped in the designer, where there are no parameters or data to load.
        If Not Me.DesignMode Then
            SettingToolbar()
            LoadParamsForm()
            LoadFormData()
            LoadFormActions()
            LoadEnums()
        End If

    End Sub


    ''' <summary>Configuración de la Toolbar</summary>
    Private Sub SettingToolbar()

        Me.UiCommandManager1.Commands("FindText").Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.UiCommandManager1.Commands("Find").Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.UiCommandManager1.Commands("Search").Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.UiCommandManager1.Commands("Requery").Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.UiCommandManager1.Commands("Export").Visible = Janus.Windows.UI.InheritableBoolean.False

    End Sub

    ''' <summary>Carga de los Parámetros del Formulario</summary>
    Private Sub LoadParamsForm()

        ' If Params is missing or of another type, both fields stay unset and the title is
        ' unchanged.
        If Not Me.Params Is Nothing AndAlso TypeOf Me.Params Is DatosTipoInforme Then
            mInforme = CType(Me.Params, DatosTipoInforme)
            Me.Text = mInforme.TituloInforme
            mstrIDInforme = mInforme.IDInforme
        End If

    End Sub

    ''' <summary>Carga de la Plantilla</summary>
    Private Sub LoadFormData()

        ' Restricts the grid to this report's template rows and reloads them; it is also called
        ' after a copy so the copied rows are shown.
        Dim newFilter As New Filter
        newFilter.Add(New StringFilterItem("IDInforme", mstrIDInforme))
        Me.FilterCriteria = newFilter

        RetrieveData()
    End Sub

    ''' <summary>Carga de las Acciones</summary>
    Private Sub LoadFormActions()

        Me.FormActions.Add("Copiar Plantilla", AddressOf AccionCopiarPlantilla)

        ' The account check is offered only for normal balances.
        If mInforme.TipoBalance = BusinessEnum.enumbpTipoBalance.tbTipoBalance_Normal Then
            Me.AddSeparator()
            Me.FormActions.Add("Comprobar Cuentas en Balance", AddressOf AccionComprobarCuentasEnBalance)
        End If

    End Sub

    Private Sub LoadEnums()
        ' Fills the Tipo column's value list from the enumtbTipo enumeration.
        EnumData.PopulateValueList("enumtbTipo", Grid.Columns("Tipo"))
    End Sub

    ''' <summary>Copiar Plantilla</summary>
    Private Sub AccionCopiarPlantilla()

        Dim frmCopiarCuentas As New frmCopiarBalancePersonalizado
        If frmCopiarCuentas.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Dim strIDInforme As String = frmCopiarCuentas.IDInforme
            ' An empty selection in the copy dialog does nothing.
            If Length(strIDInforme) > 0 Then
                If ExpertisApp.GenerateMessage("La plantilla del balance será reemplazada. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    ' Option Compare Text makes this comparison case-insensitive; copying a
                    ' template onto itself skips the task and just reports success.
                    If Not strIDInforme = mstrIDInforme Then
                        ' The chosen report is the source and this report is the target; a True
                        ' result from the task reloads the grid before the success message.
                        Dim datos As New PlantillaBalanceInforme.DataCopy(strIDInforme, mstrIDInforme)
                        If ExpertisApp.ExecuteTask(Of PlantillaBalanceInforme.DataCopy, Boolean)(AddressOf PlantillaBalanceInforme.Copy, datos) Then
                            Me.LoadFormData()
                            ExpertisApp.GenerateMessage("La copia de la plantilla se ha realizado con éxito.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            ExpertisApp.GenerateMessage("La copia de la plantilla no ha finalizado con éxito.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    Else
                        ExpertisApp.GenerateMessage("La copia de la plantilla se ha realizado con éxito.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                End If
            End If

        End If

    End Sub

    '-----------------------------------------------------------------------------
    Private Sub AccionComprobarCuentasEnBalance()

        ' The dialog collects the fiscal year and the account range to be checked against this
        ' report's balance.
        Dim frmComprobarCtas As New frmComprobarCtas(mInforme)

        If frmComprobarCtas.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim datos As New Financiero.DataComprobarCuentasEnBalance
            datos.IDInforme = mInforme.IDInforme
            datos.IDEjercicio = frmComprobarCtas.IDEjercicio
            datos.IDCContableDesde = frmComprobarCtas.IDCContableDesde
            datos.IDCContableHasta = frmComprobarCtas.IDCContableHasta

            Dim Resultado() As String = ExpertisApp.ExecuteTask(Of Financiero.DataComprobarCuentasEnBalance, String())(AddressOf Financiero.PlantillaBalanceInforme.ComprobarCuentasEnBalance, datos)

            ' The task returns the accounts missing from the balance, shown comma separated, so
            ' {"A","B"} is displayed as "A,B"; an empty array means nothing is missing.
            If Resultado.Length > 0 Then
                ExpertisApp.GenerateMessage("Proceso Completado. Las Cuentas que no existen en el Balance son: " & Join(Resultado, ","))
            Else
                ExpertisApp.GenerateMessage("Proceso Completado. Los datos están completos.")
            End If
        End If

    End Sub

    '-----------------------------------------------------------------------------
    Private Sub ActualizarSecuencia()

        ' Sends the report, the side "D" and the grid's current data source, so
        ' ActualizarSecuencias works on the rows as they are now shown.
        Dim params As New PlantillaBalanceInforme.DataActualizarSecuencias(mstrIDInforme, "D", Grid.DataSource)
        ExpertisApp.ExecuteTask(Of PlantillaBalanceInforme.DataActualizarSecuencias)(AddressOf PlantillaBalanceInforme.ActualizarSecuencias, params)

    End Sub

    '-----------------------------------------------------------------------------
    Private Sub Grid_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.GotFocus

        ' Any failure while setting these defaults is swallowed and the column defaults stay as
        ' they were.
        Try
            Me.Grid.Columns("IDInforme").DefaultValue = mstrIDInforme
            Me.Grid.Columns("DH").DefaultValue = "D"
            ' The next free multiple of ten, for example 5 rows give 60.
            Me.Grid.Columns("Secuencia").DefaultValue = (Me.Grid.RowCount + 1) * cnMULTIPLO_SECUENCIA
        Catch
            Exit Sub
        End Try

    End Sub

    '-----------------------------------------------------------------------------
    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell

        Select Case e.Column.Key

            Case "Secuencia"

                ' Secuencia can be edited only while Grid.Row is -1; on any other row the edit is
                ' cancelled.
                e.Cancel = (Me.Grid.Row <> -1)

            Case Else

                ' Editing any other cell fills an empty Secuencia with the next multiple of ten,
                ' so validation does not reject the row for that field.
                If Length(Me.Grid.Value("Secuencia")) = 0 Then
                    Me.Grid.Value("Secuencia") = (Me.Grid.RowCount + 1) * cnMULTIPLO_SECUENCIA
                End If

        End Select

    End Sub

    '-----------------------------------------------------------------------------
    Private Sub Grid_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.UpdatingRecord, Grid.AddingRecord
        ' Handles both adding and updating, so every save of a row passes the same required-field
        ' check.
        e.Cancel = Not ValidarCamposObligatorios()
    End Sub

#Region "Validar Campos Obligatorios"

    Private Function ValidarCamposObligatorios() As Boolean

        Dim blnOK As Boolean = True

        ' IDInforme, DH, Secuencia and Tipo are required; a single message is shown however many
        ' of them are empty.
        If Length(Grid.Value("IDInforme")) = 0 OrElse Length(Grid.Value("DH")) = 0 OrElse Length(Grid.Value("Secuencia")) = 0 OrElse Length(Grid.Value("Tipo")) = 0 Then
            blnOK = False
            ExpertisApp.GenerateMessage("Faltan campos obligatorios por informar.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        Return blnOK

    End Function

#End Region

    Private Sub Grid_Secuencia(ByVal sender As Object, ByVal e As EventArgs) Handles Grid.RecordsDeleted, Grid.RecordAdded
        ' The row count has changed, so the default is recomputed (deleting down to 2 rows gives
        ' 30) before the new order is sent to the server task.
        Me.Grid.Columns("Secuencia").DefaultValue = (Me.Grid.RowCount + 1) * cnMULTIPLO_SECUENCIA
        ActualizarSecuencia()
    End Sub

    Private Sub MntoBalancePersonalizado2_SetReportSelectionCriteria(ByVal sender As Object, ByVal e As Engine.UI.ReportSelectionCriteriaEventArgs) Handles Me.SetReportSelectionCriteria
        Select Case e.Alias
            ' Only the template report alias is filtered to this report; other aliases pass
            ' unchanged.
            Case clsReports.DATABASEALIAS_PLANTILLA_BALANCE
                e.Filter.Add(New StringFilterItem("IDInforme", mstrIDInforme))
        End Select
    End Sub

End Class
End Namespace
