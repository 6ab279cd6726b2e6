' Shows the rows passed in the form's Params under "Marcados" in a grid, and adds a toolbar action
' that runs EjecutarProceso. On load, outside the designer, it binds the grid and preselects the
' default counter for "MntoOT". It then registers the action and fills the priority column's value
' list. The counter search is limited to counters whose Entidad is the MntoOT type name, the same
' key used for the default lookup.
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Mnto
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class MntoOTACrear

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.ExecuteQuery.Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.ClearFilter.Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.Export.Visible = Janus.Windows.UI.InheritableBoolean.False
        ' Query, filter, export and print are hidden, but ExecuteActions stays enabled so the
        ' action added in LoadToolbarActions can be reached.
        Me.Toolbar.Commands("ExecuteActions").Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Toolbar.Commands("Print").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub LoadParameters()
        ' Without Params nothing is bound and no counter is looked up, so both the grid and
        ' AdvContador stay empty.
        If Not Me.Params Is Nothing Then
            Dim counter As Contador.DefaultCounter
            counter = ExpertisApp.ExecuteTask(Of String, Contador.DefaultCounter)(AddressOf Contador.GetDefaultCounterValue, "MntoOT")
            Dim AdvParams As Hashtable
            AdvParams = Me.Params
            Me.Grid.DataSource = AdvParams.Item("Marcados")
            If Not counter Is Nothing Then
                Me.AdvContador.Value = counter.CounterID
                Me.AdvContador.Text = counter.CounterID
            End If
        End If
    End Sub

    Private Sub LoadToolbarActions()
        Me.FormActions.Add("Generar Ordenes de Trabajo", AddressOf EjecutarProceso, ExpertisApp.GetIcon("xOrdenesFabricacion.ico"))
    End Sub

    Private Sub LoadEnumerados()
        EnumData.PopulateValueList("enumotaPrioridad", Me.Grid.Columns("idprioridad"))
    End Sub

    Private Sub MntoOTACrear_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            LoadParameters()
            Me.LoadToolbarActions()
            LoadEnumerados()
        End If
    End Sub

    Private Sub AdvContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvContador.SetPredefinedFilter
        e.Filter.Add(New StringFilterItem("Entidad", GetType(Cyrinex.Expertis.Business.Mnto.MntoOT).Name))
    End Sub
End Class
