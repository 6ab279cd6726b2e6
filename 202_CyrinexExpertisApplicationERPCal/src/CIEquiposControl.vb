Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Public Class CIEquiposControl
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

#Region "Constantes"
    ''' <summary>
    ''' Aliases of the forms that the grid actions open.
    ''' </summary>
    Protected Const cnALIAS_CALIB_EQUIPOS As String = "EQUIPCONT"
    Protected Const cnALIAS_CALIB_INFORME As String = "CALIBRINF"

    ''' <summary>
    ''' Each caption is also the key that Grid_MouseUp uses to find the command, so both places
    ''' always match.
    ''' </summary>
    Protected Const cnABRIR_EQUIPO As String = "Ver Equipo"
    Protected Const cnABRIR_INFORME As String = "Ver Informe"
#End Region

#Region " Constructores "

    Public Sub New()
        MyBase.New()
        'Llamada requerida por el Diseñador de Windows Forms.
        InitializeComponent()
        'Agregar cualquier inicialización después de la llamada a InitializeComponent()
    End Sub

#End Region

#Region " Carga "

    Protected Overridable Sub LoadGridActions()
        Grid.Actions.Add(cnABRIR_EQUIPO, New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf Me.GrdAccionVerEquipo), ExpertisApp.GetIcon("workstation2.ico"))
        Grid.Actions.Add(cnABRIR_INFORME, New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf Me.GrdAccionVerInforme), ExpertisApp.GetIcon("tables.ico"))
    End Sub

    Protected Overridable Sub GrdAccionVerEquipo()
        ' An open form is closed first, so the form always reopens with the filter of the selected
        ' row.
        If ExpertisApp.IsFormOpen(cnALIAS_CALIB_EQUIPOS) Then ExpertisApp.CloseForm(cnALIAS_CALIB_EQUIPOS)
        ExpertisApp.OpenForm(cnALIAS_CALIB_EQUIPOS, New StringFilterItem("IDCalibracionEquipo", Grid.GetValue("IDCalibracionEquipo")))
    End Sub

    Protected Overridable Sub GrdAccionVerInforme()
        If ExpertisApp.IsFormOpen(cnALIAS_CALIB_INFORME) Then ExpertisApp.CloseForm(cnALIAS_CALIB_INFORME)
        ' The report form is filtered by the row's UltimoInforme value, the ID of its last report.
        ExpertisApp.OpenForm(cnALIAS_CALIB_INFORME, New StringFilterItem("IDCalibracionInforme", Grid.GetValue("UltimoInforme")))
    End Sub

    Protected Overridable Sub LoadEnums()
        FwIActivo.DataSource = New UI.EnumData("enumBoolean")
    End Sub

    Protected Overridable Sub LoadInitFilterCriteria()
        FwIActivo.Value = BusinessEnum.enumBoolean.Todos
    End Sub

    Protected Overridable Sub CIEquiposControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipped in design mode, so the designer adds no actions and loads no enum data.
        If Not DesignMode Then
            LoadGridActions()
            LoadEnums()
            LoadInitFilterCriteria()
        End If
    End Sub
#End Region

#Region " QueryExecuting "

    Protected Overridable Sub CIEquiposControl_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Filter.Add("IDCalibracionEquipo", FilterOperator.Equal, FwIIDCalibracionEquipo.Text)
        e.Filter.Add("IDCalibracionFamilia", FilterOperator.Equal, FwIIDCalibracionFamilia.Text)

        ' Both bounds on Proxima give an inclusive date range.
        e.Filter.Add("Proxima", FilterOperator.GreaterThanOrEqual, FwIFechaDesde.Value)
        e.Filter.Add("Proxima", FilterOperator.LessThanOrEqual, FwIFechaHasta.Value)

        'Filtrado del campo Activo
        If (Not FwIActivo.Value Is Nothing) AndAlso (FwIActivo.Value <> BusinessEnum.enumBoolean.Todos) Then
            Select Case CInt(FwIActivo.Value)
                Case BusinessEnum.enumBoolean.Verdadero
                    e.Filter.Add("Activo", FilterOperator.Equal, True)
                Case BusinessEnum.enumBoolean.Falso
                    e.Filter.Add("Activo", FilterOperator.Equal, False)
            End Select
        End If
    End Sub

    Protected Overridable Sub CIEquiposControl_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        LoadInitFilterCriteria()
    End Sub

    Protected Overridable Sub Grid_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseUp
        ' Checked on every right click for the current row. An empty UltimoInforme hides the
        ' report command. With no rows, its visibility stays as it was last set.
        If e.Button = MouseButtons.Right Then
            'Oculto opción vista informe si no tiene
            If Not IsNothing(Me.Grid) AndAlso Me.Grid.RowCount > 0 Then
                If Length(Grid.Value("UltimoInforme")) > 0 Then
                    Grid.UiCommandManager1.Commands(cnABRIR_INFORME).Visible = Janus.Windows.UI.InheritableBoolean.True
                Else
                    Grid.UiCommandManager1.Commands(cnABRIR_INFORME).Visible = Janus.Windows.UI.InheritableBoolean.False
                End If
            End If
        End If
    End Sub
#End Region

End Class
