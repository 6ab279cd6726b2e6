' Maintains a control-equipment record and its grid of calibration reports. On load outside the
' designer, the grid gets a "Ver Informe" action that opens the report form filtered by the
' selected row's report ID. Each navigation recalculates the next calibration date through a
' business task. Grid events give new rows a default uncertainty and lock the report number on
' existing rows.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Calidad
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class MntoEquiposContro
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Protected Const cnALIAS_CALIB_INFORME As String = "CALIBRINF"
    Protected Const cnABRIR_INFORME As String = "Ver Informe"

#Region " Creacion del formulario "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()
    End Sub

#End Region

#Region " Mantener Codigos del Grid "

    ''' <summary>Anadimos las distintas acciones que tendremos en el Grid</summary>
    Protected Overridable Sub LoadGridActions()
        ' The handler reads whichever grid row is focused when the action runs.
        jsGridCalibracionInforme.Actions.Add(cnABRIR_INFORME, New ActionProcedure(AddressOf GrdAccionVerInforme), ExpertisApp.GetIcon("tables.ico", Nothing))
    End Sub

    ''' <summary>Despliega la ventana de informes</summary>
    Protected Overridable Sub GrdAccionVerInforme()
        ' A row with an empty IDCalibracionInforme (length 0) opens nothing.
        If (Length(jsGridCalibracionInforme.GetValue("IDCalibracionInforme")) > 0) Then
            ' An already open report form is closed first, so it is opened anew with this row's
            ' filter.
            If (Cyrinex.Expertis.Engine.UI.ExpertisApp.IsFormOpen(cnALIAS_CALIB_INFORME)) Then ExpertisApp.CloseForm(cnALIAS_CALIB_INFORME)

            ExpertisApp.OpenForm(cnALIAS_CALIB_INFORME _
                , New StringFilterItem("IDCalibracionInforme", jsGridCalibracionInforme.GetValue("IDCalibracionInforme")), Nothing, Nothing)

        End If
    End Sub

    ''' <summary>Le asigna un valor por defecto a la Incertidumbre</summary>
    Protected Overridable Sub jsGridCalibracionInforme_FormattingColumns() Handles jsGridCalibracionInforme.FormattingColumns
        With jsGridCalibracionInforme
            ' New report rows start with an uncertainty of 0.
            .Columns.Item("Incertidumbre").DefaultValue = 0
        End With
    End Sub

#End Region

    Protected Overridable Sub MntoEquiposContro_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadGridActions()
        End If
    End Sub

    Protected Overridable Sub MntoEquiposContro_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        Try
            ' The date is computed from the current IDCalibracionEquipo text, and a failure only
            ' shows its message, leaving the field's previous value.
            Me.FwIProxima.Value = ExpertisApp.ExecuteTask(Of String, Date)(AddressOf CalibracionEquipo.ObtenerProximaCalibracion, Me.FwiIDCalibracionEquipo.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Protected Overridable Sub jsGridCalibracionInforme_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jsGridCalibracionInforme.EditingCell
        Select Case e.Column.Key
            Case "NCalibracionInforme"
                ' The report number stays editable only while Row is -1, and an edit on any other
                ' row is cancelled.
                If Not jsGridCalibracionInforme.Row = -1 Then e.Cancel = True
        End Select
    End Sub

End Class
