Imports Cyrinex.Expertis.Engine.UI

Partial Class frmSuperar
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents grid As Cyrinex.Expertis.Engine.UI.Grid

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSuperar))
        Me.grid = New Cyrinex.Expertis.Engine.UI.Grid()
        CType(Me.grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grid
        '
        Me.grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridEXLayout1.LayoutString = resources.GetString("grid_DesignTimeLayout.LayoutString")
        Me.grid.DesignTimeLayout = GridEXLayout1
        Me.grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grid.EntityName = Nothing
        Me.grid.FrozenColumns = 1
        Me.grid.Location = New System.Drawing.Point(0, 0)
        Me.grid.Name = "grid"
        Me.grid.PrimaryDataFields = Nothing
        Me.grid.SecondaryDataFields = Nothing
        Me.grid.Size = New System.Drawing.Size(664, 358)
        Me.grid.TabIndex = 0
        Me.grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grid.ViewName = "EntidadAseguradaRiesgoCliente"
        '
        'frmSuperar
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(664, 358)
        Me.Controls.Add(Me.grid)
        Me.Name = "frmSuperar"
        Me.Text = "Clientes con riesgo superado"
        CType(Me.grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
