' Lists ledger rows for a chosen fiscal year, foreign currency, date and exchange rate, and lets
' the user check rows to open an accounting simulation for a currency regularization entry.
' Changing the date or currency refetches the rate into nbxCambioDivisa. Each query builds its SQL
' through a business task and saves the year, currency, date and rate it used in the mQry fields.
' The regularization action reads those saved values, not the live controls, together with the
' checked rows. When the simulation form closes, checks are cleared and the query runs again.
Option Compare Text

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class CIRegularizacionDivisas

#Region "Constantes"

    ''' <summary>
    ''' Key under which AccionAsientoRegularizacion is registered in FormActions.
    ''' </summary>
    Protected Const cnASIENTO_REGULARIZACION As String = "Asiento Regularización"

#End Region

#Region "Variables Privadas"

    ''' <summary>
    ''' Internal currency A from Parametro, read once on load; it limits the currency search only
    ''' while no year is selected.
    ''' </summary>
    Protected mMonInternaA As String
    ' Year, currency, date and rate used by the last query that loaded the grid.
    Private mQryEjercicio As Object
    Private mQryMoneda As Object
    Private mQryFecha As Object
    Private mQryCambio As Object

#End Region

#Region " Carga de Controles "

    ''' <summary>
    ''' The DesignMode guard keeps business calls from running inside the designer;
    ''' InitFilterCriteria runs last and sets the default date.
    ''' </summary>
    Protected Overridable Sub CIRegularizacionDivisas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Not Me.DesignMode Then
            Me.LoadERPData()
            Me.LoadParams()
            Me.LoadFormActions()
            Me.InitFilterCriteria()

        End If

    End Sub

    Protected Overridable Sub LoadERPData()

        Dim oParam As New Business.General.Parametro
        Me.mMonInternaA = oParam.MonedaInternaA()

    End Sub


    Protected Overridable Sub LoadParams()

        If Me.Params IsNot Nothing Then
            ' A year passed in Params fixes the filter, and the control is disabled so the user
            ' cannot change it.
            Me.AdvIDEjercicio.Value = Me.Params("IDEjercicio")
            Me.AdvIDEjercicio.Enabled = False
        End If

    End Sub

    Protected Overridable Sub LoadFormActions()

        Me.FormActions.Add(Me.cnASIENTO_REGULARIZACION, New Engine.UI.ActionProcedure(AddressOf Me.AccionAsientoRegularizacion))

    End Sub

    Protected Overridable Sub InitFilterCriteria()

        ' Defaults the date to today; FilterCleared calls this again, so clearing the filter
        ' restores today's date.
        Me.cbxFecha.Value = Today

    End Sub

#End Region

#Region " Acciones "

    Protected Overridable Sub AccionAsientoRegularizacion()


        ' Same completeness test as the query: a Nothing date is replaced by New Date (01/01/0001)
        ' and so counts as missing.
        If Engine.Global.Length(Me.AdvIDEjercicio.Value) > 0 AndAlso _
            Engine.Global.Length(Me.AdvIDMoneda.Value) > 0 AndAlso _
            Engine.Global.Nz(Me.cbxFecha.Value, New Date) <> New Date Then

            If Me.Grid.CheckedRecordsCount > 0 Then
                ' OR of one AND pair per checked row; e.g. rows (2023, 430) and (2023, 572) give
                ' (year 2023 and account 430) or (year 2023 and account 572). Select with no
                ' expression only sorts the rows.
                Dim oFil As New Engine.Filter(Engine.FilterUnionOperator.Or)
                For Each dr As DataRow In Me.Grid.CheckedRecords.Select(Nothing, "IDEjercicio, IDCContable")
                    Dim fElement As New Engine.Filter
                    fElement.Add(New Engine.StringFilterItem("vCtlCIDiarioCont.IDEjercicio", dr("IDEjercicio")))
                    fElement.Add(New Engine.StringFilterItem("vCtlCIDiarioCont.IDCContable", dr("IDCContable")))
                    oFil.Add(fElement)
                Next

                ' Uses the mQry snapshot, so the simulation matches the rows on screen even if the
                ' filter controls changed after the last query.
                Dim oDataSim As New Business.Financiero.DataSimulacionContableInfoRegDivisas(Me.mQryMoneda, oFil)
                oDataSim.TipoContabilizacion = Business.BusinessEnum.enumTipoContabilizacion.enumTCAsientoRegularizacionDivisa
                oDataSim.IDEjercicio = Me.mQryEjercicio
                oDataSim.FechaApunte = Me.mQryFecha
                ' This is the rate used by the last query, the one the grid rows were computed with.
                oDataSim.CambioDivisa = Me.mQryCambio
                oDataSim.Caption = Engine.UI.ExpertisApp.Traslate("Simulación Contable - ASIENTO REGULARIZACION DIVISA -")
                oDataSim.Filtro = oFil

                Dim frm As Form
                frm = Engine.UI.ExpertisApp.OpenForm("CISIMUCONT", _
                                                     Nothing, _
                                                     oDataSim, _
                                                     Me)

                ' Lets this form clear its checks and reload once the simulation form closes.
                AddHandler frm.Closed, AddressOf Me.FrmActionClosed


            Else
                Engine.UI.ExpertisApp.GenerateMessage("Debe marcar algún registro para regularizar.", _
                                                      MessageBoxButtons.OK, _
                                                      MessageBoxIcon.Exclamation)
            End If

        Else
            Engine.UI.ExpertisApp.GenerateMessage("Debe indicar el Ejercicio Contable, la Divisa y una Fecha.", _
                                                  MessageBoxButtons.OK, _
                                                  MessageBoxIcon.Exclamation)
        End If


    End Sub

#End Region

#Region "Detecto cuándo se cierra el formulario de simulación contable"

    Protected Overridable Sub FrmActionClosed(ByVal sender As Object, _
                                              ByVal e As System.EventArgs)
        ' Detaches the handler added when this form was opened, so the closed form keeps no
        ' reference to this one.
        RemoveHandler CType(sender, Form).Closed, AddressOf Me.FrmActionClosed
        Me.UnCheckAllRecords()
        ' Reloads the grid with the current filter; QueryExecuting clears the checks again before
        ' loading.
        Me.Execute()
    End Sub

#End Region

#Region " Carga del grid "

    Protected Overridable Sub CIRegularizacionDivisas_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        ' Quito checked
        Me.UnCheckAllRecords()

        If Engine.Global.Length(Me.AdvIDEjercicio.Value) > 0 AndAlso _
            Engine.Global.Length(Me.AdvIDMoneda.Value) > 0 AndAlso _
            Engine.Global.Nz(Me.cbxFecha.Value, New Date) <> New Date Then

            ' The current rate goes into the SQL, so the grid rows are computed with the rate
            ' shown on screen at query time.
            Dim oData As New Business.Financiero.DiarioContable.DataGetSqlRegularizacionDivisas(Me.AdvIDEjercicio.Value, _
                                                                                                Me.cbxFecha.Value, _
                                                                                                AdvIDMoneda.Value, _
                                                                                                nbxCambioDivisa.Value, _
                                                                                                e.Filter.InnerFilter)
            ' The business task returns SQL text, which becomes the grid's view, so the grid
            ' queries that SQL directly.
            Dim sSql As String = Engine.UI.ExpertisApp.ExecuteTask(Of Business.Financiero.DiarioContable.DataGetSqlRegularizacionDivisas, String)( _
                                AddressOf Business.Financiero.DiarioContable.GetSqlRegularizacionDivisas, oData)
            Me.Grid.ViewName = sSql
            ' The snapshot is taken only after the SQL is built; later edits to the controls do
            ' not affect the action until the next query.
            Me.mQryEjercicio = Me.AdvIDEjercicio.Value
            Me.mQryMoneda = Me.AdvIDMoneda.Value
            Me.mQryFecha = Me.cbxFecha.Value
            Me.mQryCambio = Me.nbxCambioDivisa.Value
        Else
            Engine.UI.ExpertisApp.GenerateMessage("Debe indicar el Ejercicio Contable, la Divisa y una Fecha.", _
                                                  MessageBoxButtons.OK, _
                                                  MessageBoxIcon.Exclamation)
            ' Cancelling leaves the grid view and the mQry snapshot as they were after the last
            ' successful query.
            e.Cancel = True
        End If

    End Sub

#End Region

#Region " Búsquedas Avanzadas - SearchForms "

#Region " AdvIDMoneda "

    Protected Overridable Sub AdvIDMoneda_SetPredefinedFilter(ByVal sender As Object, _
                                          ByVal e As Engine.UI.AdvSearchFilterEventArgs) _
                                          Handles AdvIDMoneda.SetPredefinedFilter

        ' With a year selected, its MonedaA is excluded; otherwise the internal currency A is
        ' excluded; if neither exists, no restriction is added.
        If Engine.Global.Length(Me.AdvIDEjercicio.Value) > 0 Then
            ' Divisas distintas de la A del ejercicio (las que se regularizan)
            e.Filter.Add(New Engine.StringFilterItem("IDMoneda", _
            Engine.FilterOperator.NotEqual, _
            AdvIDEjercicio.SelectedRow()("MonedaA")))

        ElseIf Engine.Global.Length(Me.mMonInternaA) > 0 Then
            e.Filter.Add(New Engine.StringFilterItem("IDMoneda", Engine.FilterOperator.NotEqual, Me.mMonInternaA))
        End If

    End Sub

#End Region

#End Region

#Region " Filter cleared "

    Protected Overridable Sub CIRegularizacionDivisas_FilterCleared(ByVal sender As Object, _
                                                             ByVal e As System.EventArgs) _
                                                             Handles MyBase.FilterCleared

        Me.InitFilterCriteria()

    End Sub

#End Region

#Region " Carga de cambio divisa "

    ''' <summary>
    ''' Date, currency selection and currency validation all refresh the rate, so any of the three
    ''' changing updates it.
    ''' </summary>
    Protected Overridable Sub cbxFecha_Validated(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles cbxFecha.Validated

        Me.GetCambioDivisa()

    End Sub

    Protected Overridable Sub AdvIDMoneda_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) _
            Handles AdvIDMoneda.SelectionChanged

        Me.GetCambioDivisa()

    End Sub

    Protected Overridable Sub AdvIDMoneda_Validated(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles AdvIDMoneda.Validated

        Me.GetCambioDivisa()

    End Sub


    Protected Overridable Sub GetCambioDivisa()

        ' Reset first, so an incomplete currency or date leaves 0 rather than a stale rate from an
        ' earlier choice.
        Me.nbxCambioDivisa.Value = 0

        If Engine.Global.Length(Me.AdvIDMoneda.Value) > 0 AndAlso _
            Engine.Global.Nz(Me.cbxFecha.Value, New Date) <> New Date Then
            ' The rate is looked up for the currency on the chosen date only; the year plays no
            ' part in it.
            Dim oData As New Business.Financiero.DiarioContable.DataGetCambioDivisa(Me.AdvIDMoneda.Value, Me.cbxFecha.Value)
            Me.nbxCambioDivisa.Value = Engine.UI.ExpertisApp.ExecuteTask(Of Business.Financiero.DiarioContable.DataGetCambioDivisa, Double)( _
                                AddressOf Business.Financiero.DiarioContable.GetCambioDivisa, oData)
        End If

    End Sub

#End Region

End Class
End Namespace
