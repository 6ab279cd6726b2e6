<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CISeleccionCapitulos
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CISeleccionCapitulos))
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grid
        '
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "ObraTrabajoPresup"
        Me.Grid.KeyField = "IDTrabajoPresup"
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vFrmObraPresupTrabajos"
        '
        'CISeleccionCapitulos
        '
        Me.ClientSize = New System.Drawing.Size(784, 450)
        Me.EntityName = "ObraTrabajoPresup"
        Me.KeyField = "IDTrabajoPresup"
        Me.Name = "CISeleccionCapitulos"
        Me.Text = "Selección de capítulos"
        Me.UseCheck = True
        Me.ViewName = "vFrmObraPresupTrabajos"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
