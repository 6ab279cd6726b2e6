' Shows a list for one company and date range in a grid, and prints that list as a report.
' Changing the filter dates or company does not refresh the grid. The data comes from the business
' task GetAntiguedad instead of the base class's own query. The default date range is set when the
' form is built, again when it loads, and whenever the filter is cleared. A grid action opens the
' RHOPER form for the worker in the selected row. Before the context menu appears, that action is
' hidden for rows without an IDOperario.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class CIAntiguedad
    Inherits CIMnto

#Region "Inicializaciones"
    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
        ' The same defaults are applied again in Load and after the filter is cleared.
        InitFilterCriteria()

    End Sub

#End Region

#Region "Miembros Sobrecargados de Componentes, Propiedades y Formulario"

    Private Sub CIBajasIT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadGridActions()
            InitFilterCriteria()
        End If
    End Sub

    Private Sub LoadGridActions()
        Grid.Actions.Add("Abrir Ficha Trabajador", New ActionProcedure(AddressOf AbrirTrabajador), ExpertisApp.GetIcon("businessman.ico", Nothing))
    End Sub

    Private Sub InitFilterCriteria()
        Dim CurrentDateTime As Date = Date.Now
        ' The default window starts 30 months before now and ends at the current moment, time of
        ' day included.
        cbxFechaDesde.Value = CurrentDateTime.AddMonths(-30)
        cbxFechaHasta.Value = CurrentDateTime
    End Sub


    Private Sub AbrirTrabajador()
        ExpertisApp.OpenForm("RHOPER", New StringFilterItem("IDOperario", Grid.Value("IDOperario")), Nothing, Nothing)
    End Sub

    Private Sub CIAntiguedad_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' Cancelling stops the base class from running its own query, so only the table built
        ' below is shown.
        e.Cancel = True

        Dim dt As DataTable
        Dim dataAntig As New Business.RH.RHOperarioContrato.dataAntiguedad(AdvIDEmpresa.Text, CDate(cbxFechaDesde.Value), CDate(cbxFechaHasta.Value))
        dt = ExpertisApp.ExecuteTask(Of Business.RH.RHOperarioContrato.dataAntiguedad, DataTable)(AddressOf Business.RH.RHOperarioContrato.GetAntiguedad, dataAntig)

        BindEditEvents(dt)

        Grid.DataSource = dt

        ' Marking the records as filled tells the base screen that data is loaded.
        RecordsState = Engine.UI.RecordsState.Filled
    End Sub

    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        MyBase.OnFilterClearing(e)
        ' The default dates go back in after the base clearing.
        InitFilterCriteria()
    End Sub

    Private Sub Grid_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseUp
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            If Not (IsNothing(Grid)) AndAlso (Grid.RowCount > 0) Then
                ' On a right-click, the action is shown only when the current row has an
                ' IDOperario. If the grid has no rows, the action's visibility is left unchanged.
                If Not (Length(Grid.Value("IDOperario")) > 0) Then
                    Grid.UiCommandManager1.Commands("Abrir Ficha Trabajador").Visible = Janus.Windows.UI.InheritableBoolean.False
                Else
                    Grid.UiCommandManager1.Commands("Abrir Ficha Trabajador").Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
            End If
        End If
    End Sub

#End Region

#Region " listado "
    Private Sub CIAntiguedad_SetReportDesignObjects(ByVal sender As Object, ByVal e As Engine.UI.ReportDesignObjectsEventArgs) Handles MyBase.SetReportDesignObjects
        Dim sAlias As String = e.Alias
        ' Because of Option Compare Text, this alias check ignores case.
        If sAlias = "RHANTIGUEDAD" Then
            If Grid.DataRowCount < 1 Then
                ExpertisApp.GenerateMessage("Imposible imprimir, no hay datos en pantalla.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                e.Cancel = True
            Else
                e.Formulas("pFechaIniSeleccion").Text = CStr(cbxFechaDesde.Value)
                e.Formulas("pFechaFinSeleccion").Text = CStr(cbxFechaHasta.Value)
            End If
        End If
    End Sub

    Private Sub CIAntiguedad_SetReportDataSource(ByVal sender As Object, ByVal e As Engine.UI.ReportDataSourceEventArgs) Handles MyBase.SetReportDataSource
        ' The report prints the table from the last query.
        e.DataSource = Grid.DataSource
    End Sub
#End Region

End Class
