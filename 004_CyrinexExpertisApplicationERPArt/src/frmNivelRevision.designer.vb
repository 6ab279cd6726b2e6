<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNivelRevision
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents jngGrid As Cyrinex.Expertis.Engine.UI.Grid
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim jngGrid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNivelRevision))
        Me.jngGrid = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.jngGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'jngGrid
        '
        Me.jngGrid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        jngGrid_DesignTimeLayout.LayoutString = resources.GetString("jngGrid_DesignTimeLayout.LayoutString")
        Me.jngGrid.DesignTimeLayout = jngGrid_DesignTimeLayout
        Me.jngGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngGrid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngGrid.EntityName = "ArticuloNivelRevision"
        Me.jngGrid.Location = New System.Drawing.Point(0, 0)
        Me.jngGrid.Name = "jngGrid"
        Me.jngGrid.PrimaryDataFields = "IDArticulo"
        Me.jngGrid.SecondaryDataFields = "IDArticulo"
        Me.jngGrid.Size = New System.Drawing.Size(712, 251)
        Me.jngGrid.TabIndex = 0
        Me.jngGrid.UpdateMode = Janus.Windows.GridEX.UpdateMode.None
        Me.jngGrid.ViewName = "vFrmArticuloNivelRevision"
        '
        'frmNivelRevision
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(712, 251)
        Me.Controls.Add(Me.jngGrid)
        Me.EntityName = "ArticuloNivelRevision"
        Me.Name = "frmNivelRevision"
        Me.NavigationFields = "IDArticulo"
        Me.Text = "Niveles de Revisión"
        Me.ViewName = "vFrmArticuloNivelRevision"
        CType(Me.jngGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
