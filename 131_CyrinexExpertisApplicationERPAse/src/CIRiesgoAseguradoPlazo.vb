' Runs a filtered query against receivables data for a required cut-off date and shows the result
' in the grid, optionally across several company databases grouped by company. On load it resolves
' a fiscal year from today's date, which sets the account field's length and limits the account
' search. Changing the date resolves the year again. The query handler builds the filter, calls
' the backend task and binds the returned table itself. Option Compare Text makes string
' comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio

Public Class CIRiesgoAseguradoPlazo
    Inherits UI.CIMnto
    ''' <summary>
    ''' Fiscal year code resolved from a date. It is set on load from today and again whenever the
    ''' date is validated, and the account search filter and account reformatting both depend on it.
    ''' </summary>
    Protected mstrEjercicioActual As String

#Region " Carga "
    ''' <summary>
    ''' The order of calls matters: LoadERPData sets the year first, and InitFilterCriterias runs
    ''' after LoadEnums so the value it sets exists in the combo's data source. The DesignMode exit
    ''' keeps the designer from calling backend tasks.
    ''' </summary>
    Protected Overridable Sub CIRiesgoAseguradoPlazo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.DesignMode Then Exit Sub
        LoadERPData()
        LoadEmpresas()
        LoadEnums()
        InitFilterCriterias()
    End Sub
    Protected Overridable Sub LoadERPData()
        Me.mstrEjercicioActual = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, Today)
        ' The account field is limited to the auxiliary-account digit count configured for the
        ' resolved year.
        Me.advContable.MaxLength = ExpertisApp.ExecuteTask(Of String, Integer)(AddressOf EjercicioContable.GetNDigitosAuxiliar, Me.mstrEjercicioActual)
    End Sub
    Protected Overridable Sub LoadEnums()
        Me.cmbEspecial.DataSource = EnumData.EnumView("enumBoolean")
    End Sub
    Protected Overridable Sub InitFilterCriterias()
        ' NoCare leaves Especial out of the filter, as checked in the query handler.
        Me.cmbEspecial.Value = enumBoolean.NoCare
    End Sub

    Protected Overridable Sub LoadEmpresas()
        ' Lists the user's databases, which are used only when multi-company mode is checked.
        Me.CmbEmpresas.DataSource = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Comunes.GetUserDataBases, Nothing)
    End Sub

#End Region

    Protected Overridable Sub CIRiesgoAseguradoPlazo_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' Null tests on NFactura and IDFactura with opposite flags. They are used only as an
        ' alternative to the posting-date test below.
        Dim oFilter As New Filter
        oFilter.Add(New IsNullFilterItem("NFactura", False))
        oFilter.Add(New IsNullFilterItem("IDFactura", True))

        ' The date is mandatory. Without it the query is cancelled and nothing below runs.
        If Length(Me.cbxFecha.Value) = 0 Then
            ExpertisApp.GenerateMessage("Para poder filtrar debe introducir una fecha.")
            e.Cancel = True
        End If
        If Not e.Cancel Then
            If Length(Me.advIDCliente.Value) > 0 Then
                e.Filter.Add("IDCliente", FilterOperator.Equal, Me.advIDCliente.Value, FilterType.String)
            End If
            If Length(Me.advContable.Value) > 0 Then
                e.Filter.Add("CCCliente", FilterOperator.Equal, Me.advContable.Value, FilterType.String)
            End If
            If Length(Me.txtTitulo.Text) > 0 Then
                e.Filter.Add(New LikeFilterItem("Titulo", Me.txtTitulo.Text))
            End If

            ' The filter becomes (FechaContabilizacionFactura <= date OR oFilter) AND (Fecha >
            ' date OR Fecha null). For example, with date 31/03, a row posted 15/03 with Fecha
            ' 10/04 passes, but Fecha 20/03 fails.
            Dim ofilterFecha As New Engine.Filter(FilterUnionOperator.Or)
            ofilterFecha.Add(New DateFilterItem("FechaContabilizacionFactura", FilterOperator.LessEqual, Me.cbxFecha.Value))
            ofilterFecha.Add(oFilter)

            Dim ofilterFecha2 As New Engine.Filter(FilterUnionOperator.Or)
            ofilterFecha2.Add(New DateFilterItem("Fecha", FilterOperator.MoreThan, Me.cbxFecha.Value))
            ofilterFecha2.Add(New IsNullFilterItem("Fecha", True))

            Dim oFilter2 As New Engine.Filter
            oFilter2.Add(ofilterFecha)
            oFilter2.Add(ofilterFecha2)

            e.Filter.Add(oFilter2)

            If Me.cmbEspecial.Value <> enumBoolean.NoCare Then
                e.Filter.Add(New BooleanFilterItem("Especial", Me.cmbEspecial.Value))
            End If

            ' The backend receives the date, the inner filter, the multi-company flag and the
            ' selected company, and it returns the whole result table.
            Dim oDataRiesgoAseguradoPlazo As New Cobro.DataGetRiesgoAseguradoPlazo(Me.cbxFecha.Value, e.Filter.InnerFilter, ChkMultiEmpresa.Checked, CmbEmpresas.Value)
            Dim dtResult As DataTable = ExpertisApp.ExecuteTask(Of Cobro.DataGetRiesgoAseguradoPlazo, DataTable)(AddressOf Cobro.GetRiesgoAseguradoPlazo, oDataRiesgoAseguradoPlazo)

            ' The event is cancelled and the grid is filled here with the task's table instead.
            e.Cancel = True
            Me.Grid.DataSource = Nothing
            Me.Grid.AddCheckColumnToDataSource(dtResult)

            'Si no ha seleccionado ninguna empresa... 
            If ChkMultiEmpresa.Checked = False Then
                'Quitar la columna Empresa y el agrupamiento
                If Me.Grid.RootTable.Groups.Count > 0 Then
                    Me.Grid.RootTable.Groups.Clear()
                End If
                Me.Grid.Columns("Empresa").Visible = False

            Else
                'Agrupar por empresa
                If Me.Grid.RootTable.Groups.Count = 0 Then
                    Me.Grid.Columns("Empresa").Visible = True
                    Me.Grid.RootTable.Groups.Clear()
                    Dim GroupsCodMoneda As New Janus.Windows.GridEX.GridEXGroup()
                    GroupsCodMoneda.Column = Me.Grid.Columns("Empresa")
                    GroupsCodMoneda.GroupPrefix = "Empresa:"
                    GroupsCodMoneda.HeaderCaption = "Empresa"
                    GroupsCodMoneda.SortOrder = Janus.Windows.GridEX.SortOrder.Ascending
                    Me.Grid.RootTable.Groups.Add(GroupsCodMoneda)
                End If
            End If

            ' Edit events are bound to the table before it becomes the grid's data source.
            Me.BindEditEvents(dtResult)
            Me.Grid.DataSource = dtResult

        End If
    End Sub

    '---------------------------------------------------------------
    '           Eventos de los Adv del Diálogo de Filtro
    '
    ' (Filtros predefinidos, Validación, etc.)
    '---------------------------------------------------------------
    Private Sub advContable_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles advContable.SetPredefinedFilter
        ' Restricts account lookups to accounts of the currently resolved fiscal year.
        e.Filter.Add(New StringFilterItem("IDEjercicio", Me.mstrEjercicioActual))
    End Sub

    Protected Overridable Sub advContable_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles advContable.Validated
        ' Rewrites the typed account through PuntoPorCero, using the field's MaxLength and the
        ' current year.
        Me.advContable.Text = CommonClasses.CommonMembers.PuntoPorCero(Me.advContable.Text, Me.advContable.MaxLength, Me.mstrEjercicioActual)
    End Sub

    Protected Overridable Sub cbxFecha_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxFecha.Validated
        ' An empty date keeps the previous year. Otherwise the year and account length follow the
        ' chosen date.
        If Length(Me.cbxFecha.Value) > 0 Then
            Me.mstrEjercicioActual = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, CDate(Me.cbxFecha.Value))
            Me.advContable.MaxLength = ExpertisApp.ExecuteTask(Of String, Integer)(AddressOf EjercicioContable.GetNDigitosAuxiliar, Me.mstrEjercicioActual)
        End If
    End Sub

    Protected Overridable Sub CIRiesgoAseguradoPlazo_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        ' Clearing the filter restores Especial to NoCare.
        InitFilterCriterias()
    End Sub

    Protected Overridable Sub ChkMultiEmpresa_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkMultiEmpresa.CheckedChanged
        Me.LblEmpresa.Visible = Me.ChkMultiEmpresa.Checked
        Me.CmbEmpresas.Visible = Me.ChkMultiEmpresa.Checked
        ' Unchecking empties the company combo so that a stale company value is not passed to the
        ' query task.
        If Me.ChkMultiEmpresa.Checked = False Then
            Me.CmbEmpresas.Text = String.Empty
            Me.CmbEmpresas.Value = String.Empty

        End If
    End Sub

End Class
