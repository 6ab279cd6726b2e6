' Lists employee contracts in a grid, filtered by the company, section, operator, state and date
' boxes on this control, and lets the host jump to a contract's operator. ExecuteFilterCtlContrato
' builds the filter from whichever boxes are filled and reloads the grid, while
' ClearFilterCtlContrato only empties the boxes. Each loaded row is styled by its state code,
' using grid styles built when the control loads. Setting LoadContratos installs the grid action
' that raises OperarioSelected.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class ctlContrato

    ''' <summary>
    ''' Carries the IDOperario of the grid's current row as a string.
    ''' </summary>
    Public Event OperarioSelected(ByVal Value As String)

    ''' <summary>
    ''' The assigned value is ignored; any set clears the grid's actions and adds the single "Ir a
    ''' Operario" action bound to VerOperario.
    ''' </summary>
    Public WriteOnly Property LoadContratos() As Boolean
        Set(ByVal Value As Boolean)
            GridCtlContratos.Actions.Clear()
            GridCtlContratos.Actions.Add("Ir a Operario", AddressOf VerOperario, ExpertisApp.GetIcon("businessman.ico", Nothing))
        End Set
    End Property


    Private Sub GridCtlContratos_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridCtlContratos.FormattingRow
        ' Rows with a state code take the grid style named "FMT" plus that code, e.g. state 3 uses
        ' "FMT3", on both state columns.
        If Length(e.Row.Cells("IdEstado").Value) > 0 Then
            e.Row.Cells("IdEstado").FormatStyle = GridCtlContratos.FormatStyles("FMT" & e.Row.Cells("IdEstado").Value)
            e.Row.Cells("DescEstado").FormatStyle = GridCtlContratos.FormatStyles("FMT" & e.Row.Cells("IdEstado").Value)
        End If
    End Sub

    Public Sub VerOperario()
        ' CStr converts the current row's IDOperario before raising the event.
        RaiseEvent OperarioSelected(CStr(GridCtlContratos.Value("IDOperario")))
    End Sub

    Public Sub ExecuteFilterCtlContrato()
        Dim Filtro As New Filter

        ' Only filled boxes add a filter item, so empty boxes leave that field unrestricted.
        If Length(advIDEmpresaCtl.Text) > 0 Then
            Filtro.Add(New StringFilterItem("IDEmpresa", advIDEmpresaCtl.Text))
        End If
        If Length(advIDSeccionCtl.Text) > 0 Then
            Filtro.Add(New StringFilterItem("IDSeccion", advIDSeccionCtl.Text))
        End If
        If Length(AdvIDOperarioCtl.Text) > 0 Then
            Filtro.Add(New StringFilterItem("IDOperario", AdvIDOperarioCtl.Text))
        End If
        If Length(advIDEstadoCtl.Text) > 0 Then
            Filtro.Add(New StringFilterItem("IDEstado", advIDEstadoCtl.Text))
        End If
        ' Each date pair gives a range with inclusive ends; leaving one end empty leaves that side
        ' open.
        If Length(cbxFechaInicioDesdeCtl.Value) > 0 Then
            Filtro.Add(New DateFilterItem("FechaInicio", FilterOperator.GreaterThanOrEqual, cbxFechaInicioDesdeCtl.Value))
        End If
        If Length(cbxFechaInicioHastaCtl.Value) > 0 Then
            Filtro.Add(New DateFilterItem("FechaInicio", FilterOperator.LessThanOrEqual, cbxFechaInicioHastaCtl.Value))
        End If
        If Length(cbxFechaFinDesdeCtl.Value) > 0 Then
            Filtro.Add(New DateFilterItem("FechaFin", FilterOperator.GreaterThanOrEqual, cbxFechaFinDesdeCtl.Value))
        End If
        If Length(cbxFechaFinHastaCtl.Value) > 0 Then
            Filtro.Add(New DateFilterItem("FechaFin", FilterOperator.LessThanOrEqual, cbxFechaFinHastaCtl.Value))
        End If
        ' Replaces the grid's data with the query on "vRHCtlContratos" for "RHOperarioContrato".
        GridCtlContratos.DataSource = General.FilterConProfiler("RHOperarioContrato", "vRHCtlContratos", Filtro)
    End Sub

    ''' <summary>
    ''' Only empties the inputs; the grid keeps its rows until ExecuteFilterCtlContrato runs again.
    ''' </summary>
    Public Sub ClearFilterCtlContrato()
        advIDEmpresaCtl.Text = String.Empty
        advIDSeccionCtl.Text = String.Empty
        AdvIDOperarioCtl.Text = String.Empty
        advIDEstadoCtl.Text = String.Empty
        cbxFechaInicioDesdeCtl.TextBox.Clear()
        cbxFechaInicioHastaCtl.TextBox.Clear()
        cbxFechaFinDesdeCtl.TextBox.Clear()
        cbxFechaFinHastaCtl.TextBox.Clear()
    End Sub

    Private Sub ctlContrato_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipped in the designer, so grid styles are created only at run time.
        If Not Me.DesignMode Then
            GridFormatStyle.CrearFormatos(GridCtlContratos, GridFormatStyle.TipoFormato.OperarioContrato, True)
        End If
    End Sub

End Class
