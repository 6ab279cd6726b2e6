' A query form that lists survey records by worker, date, state, type and action, and offers grid
' actions that open related forms. On load, outside design mode, it fills the state and type
' lookups and registers three grid actions. Each time a query runs, the QueryExecuting handler
' builds the filter from the criteria controls. Right-click shows the action-form command only
' when the current row has an IDAccion. The Validating handlers empty combos that hold non-numeric
' text, so only enum values reach the filter.
Imports Cyrinex.Expertis.Application.ERP.RH
#Region " Imports "

Imports Cyrinex.Lornezo.Engine
Imports Cyrinex.Lornezo.Engine.BE
Imports Cyrinex.Lornezo.Engine.DAL
Imports Cyrinex.Lornezo.Engine.UI
Imports Cyrinex.Lornezo.Application.ERP.CommonClasses

#End Region

Namespace Global.Cyrinex.Lornezo.Application.ERP.RH
Public Class CIPlanifEncuestaTrabajador

#Region " Variables "

    ''' <summary>
    ''' This caption is both the action's display name and the key Grid_MouseUp uses to find its
    ''' command, so renaming it affects both.
    ''' </summary>
    Private Const cnABRIRACCIONFORMATIVA As String = "Ver Acción Formativa"

#End Region

#Region " Contructor "
    Public Sub New()

        ' Llamada necesaria para diseñador.
        InitializeComponent()

    End Sub
#End Region

    Private Sub CIPlanifEncuestaTrabajador_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipped in the designer so no enum lookups or icon loads run at design time.
        If Me.DesignMode = False Then
            LoadEnums()
            LoadGridActions()
        End If
    End Sub

    Private Sub LoadEnums()
        EnumData.PopulateValueList("enumRHEstadoEncuesta", Grid.Columns("Estado"))
        EnumData.PopulateValueList("enumRHTipoEncuesta", Grid.Columns("TipoEncuesta"))

        Me.cbxEstado.DataSource = New EnumData("enumRHEstadoEncuesta")

        ' The type combo offers only values 5, 0 and 1, which are ORed together and combined with
        ' the enum-name condition. The grid's TipoEncuesta column still gets the full enum list.
        Dim fTipo As Filter
        Dim _FilterEnum As New Filter(FilterUnionOperator.Or)
        _FilterEnum.Add(New NumberFilterItem("Value", 5))
        _FilterEnum.Add(New NumberFilterItem("Value", 0))
        _FilterEnum.Add(New NumberFilterItem("Value", 1))

        fTipo = New Filter
        fTipo.Add(_FilterEnum)
        fTipo.Add(New StringFilterItem("Name", "enumRHTipoEncuesta"))

        Dim oEnum As New EnumData("enumRHTipoEncuesta")
        ' The composed filter is applied as a RowFilter on the enum's view, so the hidden values
        ' remain in the data but do not appear in the list.
        oEnum.EnumView.RowFilter = fTipo.Compose(New AdoFilterComposer)

        Me.cbxTipo.DataSource = oEnum
    End Sub

    Private Sub LoadGridActions()
        Grid.Actions.Add("Ver Resultado Encuesta", _
                         New ActionProcedure(AddressOf AccionVerResultadoEncuesta), _
                         LornezoApp.GetIcon("text_view.ico"))
        Grid.Actions.Add(cnABRIRACCIONFORMATIVA, _
                         New ActionProcedure(AddressOf AccionVerAccionFormativa), _
                         LornezoApp.GetIcon("xMenuBD.ico"))
        Grid.Actions.Add("Ver Operario", _
                         New ActionProcedure(AddressOf AccionVerOperario), _
                         LornezoApp.GetIcon("businessman.ico"))
    End Sub
    Private Sub AccionVerOperario()
        ' The operator form opens only when the current row has an IDOperario. An empty value does
        ' nothing.
        If Length(Grid.GetValue("IDOperario")) > 0 Then
            LornezoApp.OpenForm("RHOPER", New FilterItem("IDOperario", FilterOperator.Equal, Grid.GetValue("IDOperario")))
        End If
    End Sub

    Private Sub AccionVerResultadoEncuesta()
        Dim vtParams As New Hashtable
        vtParams("VerEncuesta") = True
        ' Any open RHOPER form is closed first, so the form is opened again with the VerEncuesta
        ' parameter and this row's filter.
        If (LornezoApp.IsFormOpen("RHOPER")) Then
            LornezoApp.CloseForm("RHOPER")
        End If
        LornezoApp.OpenForm("RHOPER", New StringFilterItem("IDOperario", Grid.Value("IDOperario")), vtParams)
    End Sub

    Private Sub AccionVerAccionFormativa()
        ' As with the operator form, an open instance is closed so the new IDAccion filter takes
        ' effect.
        If (LornezoApp.IsFormOpen("RHACCIONFORMATIVA")) Then
            LornezoApp.CloseForm("RHACCIONFORMATIVA")
        End If
        LornezoApp.OpenForm("RHACCIONFORMATIVA", New NumberFilterItem("IDAccion", Grid.Value("IDAccion")))
    End Sub

    Private Sub CIPlanifEncuestaTrabajador_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Filter.Add("IDOperario", FilterOperator.Equal, Me.advIDOperario.Text, FilterType.String)
        e.Filter.Add("Fecha", FilterOperator.GreaterThanOrEqual, Me.cbxFechaInicioDesde.Value, FilterType.Date)
        e.Filter.Add("Fecha", FilterOperator.LessThanOrEqual, Me.cbxFechaInicioHasta.Value, FilterType.Date)
        ' State and type are added only when numeric, so a cleared combo adds no condition.
        If IsNumeric(Me.cbxEstado.Value) Then
            e.Filter.Add("Estado", FilterOperator.Equal, Me.cbxEstado.Value, FilterType.Number)
        End If
        If IsNumeric(Me.cbxTipo.Value) Then
            e.Filter.Add("TipoEncuesta", FilterOperator.Equal, Me.cbxTipo.Value, FilterType.Number)
        End If
        e.Filter.Add("IDAccion", FilterOperator.Equal, Me.AdvIDAccion.Value, FilterType.Number)
    End Sub

    Private Sub Grid_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseUp
        If e.Button = MouseButtons.Right Then
            ' With no rows the command's visibility is left as it was.
            If Not IsNothing(Grid) AndAlso Grid.RowCount > 0 Then
                If Length(Grid.Value("IDAccion")) > 0 Then
                    Grid.UiCommandManager1.Commands(cnABRIRACCIONFORMATIVA).Visible = Janus.Windows.UI.InheritableBoolean.True
                Else
                    Grid.UiCommandManager1.Commands(cnABRIRACCIONFORMATIVA).Visible = Janus.Windows.UI.InheritableBoolean.False
                End If
            End If
        End If
    End Sub

    Private Sub cbxEstado_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxEstado.Validating
        ' Typed text that matches no list item leaves Value non-numeric. Cancelling keeps focus on
        ' the combo, and both Value and Text are reset.
        If Length(Me.cbxEstado.Text) > 0 AndAlso IsNumeric(Me.cbxEstado.Value) = False Then
            e.Cancel = True
            Me.cbxEstado.Value = DBNull.Value
            Me.cbxEstado.Text = String.Empty
        End If
    End Sub

    Private Sub cbxTipo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxTipo.Validating
        If Length(Me.cbxTipo.Text) > 0 AndAlso IsNumeric(Me.cbxTipo.Value) = False Then
            e.Cancel = True
            Me.cbxTipo.Value = DBNull.Value
            Me.cbxTipo.Text = String.Empty
        End If
    End Sub

    Private Sub cbxFechaInicioDesde_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbxFechaInicioDesde.ValueChanged
        ' Picking a start date copies it to the end date. Picking the 10th sets both bounds to the
        ' 10th, a single day, until the end date is changed.
        Me.cbxFechaInicioHasta.Value = Me.cbxFechaInicioDesde.Value
    End Sub
End Class
End Namespace
