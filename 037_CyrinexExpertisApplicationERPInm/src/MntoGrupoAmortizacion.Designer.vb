Partial Public Class MntoGrupoAmortizacion
    Inherits Expertis.Engine.UI.GridMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoGrupoAmortizacion))
        Dim JanusLayoutReference1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column2.ButtonImage")
        Dim JanusLayoutReference2 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column3.ButtonImage")
        Dim JanusLayoutReference3 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column4.ButtonImage")
        Dim JanusLayoutReference4 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column5.ButtonImage")
        Dim JanusLayoutReference5 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column6.ButtonImage")
        Dim JanusLayoutReference6 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column9.ButtonImage")
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(465, 28)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 28)
        Me.MenuBar.Size = New System.Drawing.Size(744, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(496, 347)
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Expertis.Engine.UI.AdvSearchColumns(New Expertis.Engine.UI.AdvSearchColumn() {New Expertis.Engine.UI.AdvSearchColumn("CCFondoAmortiz", "PlanContable", "IdCContable"), New Expertis.Engine.UI.AdvSearchColumn("CCGastoAmortiz", "PlanContable", "IdCContable"), New Expertis.Engine.UI.AdvSearchColumn("CCReservaRevaloriz", "PlanContable", "IdCContable"), New Expertis.Engine.UI.AdvSearchColumn("CCFondoAmortizPlusvalia", "PlanContable", "IdCContable"), New Expertis.Engine.UI.AdvSearchColumn("CCGastoAmortizPlusvalia", "PlanContable", "IdCContable"), New Expertis.Engine.UI.AdvSearchColumn("IDTipoAmortiz", "TipoAmortizacionCabecera", "IDTipoAmortizacion"), New Expertis.Engine.UI.AdvSearchColumn("CCPerdidasInmov", "PlanContable", "IDCContable"), New Expertis.Engine.UI.AdvSearchColumn("CCBeneficiosInmov", "PlanContable", "IDCContable")})
        Me.Grid.ColumnAutoResize = False
        JanusLayoutReference1.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
        JanusLayoutReference2.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_1.Instance"), Object)
        JanusLayoutReference3.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_2.Instance"), Object)
        JanusLayoutReference4.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_3.Instance"), Object)
        JanusLayoutReference5.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_4.Instance"), Object)
        JanusLayoutReference6.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_5.Instance"), Object)
        GridEXLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference1, JanusLayoutReference2, JanusLayoutReference3, JanusLayoutReference4, JanusLayoutReference5, JanusLayoutReference6})
        GridEXLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "GrupoAmortizacion"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDGrupoAmortiz"
        Me.Grid.PrimaryDataFields = ""
        Me.Grid.SecondaryDataFields = ""
        Me.Grid.Size = New System.Drawing.Size(496, 347)
        Me.Grid.ViewName = "tbMaestroGrupoAmortizacion"
        '
        'MntoGrupoAmortizacion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(744, 435)
        Me.EntityName = "GrupoAmortizacion"
        Me.Name = "MntoGrupoAmortizacion"
        Me.NavigationFields = "IDGrupoAmortiz"
        Me.ViewName = "tbMaestroGrupoAmortizacion"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
