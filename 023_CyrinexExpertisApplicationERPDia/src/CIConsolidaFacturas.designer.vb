Namespace Cyrinex.Expertis.Application.ERP.DiarioContable

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIConsolidaFacturas
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbError_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIConsolidaFacturas))
        Me.LblEjercicio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvEjercicio = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.CmbError = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblError = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbError, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.LblError)
        Me.FilterPanel.Controls.Add(Me.CmbError)
        Me.FilterPanel.Controls.Add(Me.AdvEjercicio)
        Me.FilterPanel.Controls.Add(Me.LblEjercicio)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 375)
        Me.FilterPanel.Size = New System.Drawing.Size(699, 61)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(699, 375)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Size = New System.Drawing.Size(699, 375)
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(699, 436)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(699, 436)
        '
        'LblEjercicio
        '
        Me.LblEjercicio.Location = New System.Drawing.Point(8, 29)
        Me.LblEjercicio.Name = "LblEjercicio"
        Me.LblEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.LblEjercicio.TabIndex = 0
        Me.LblEjercicio.Text = "Ejercicio"
        '
        'AdvEjercicio
        '
        Me.AdvEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.AdvEjercicio.EntityName = "EjercicioContable"
        Me.AdvEjercicio.Location = New System.Drawing.Point(81, 24)
        Me.AdvEjercicio.Name = "AdvEjercicio"
        Me.AdvEjercicio.SecondaryDataFields = "IDEjercicio"
        Me.AdvEjercicio.Size = New System.Drawing.Size(122, 23)
        Me.AdvEjercicio.TabIndex = 1
        '
        'CmbError
        '
        Me.CmbError.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbError_DesignTimeLayout.LayoutString = resources.GetString("CmbError_DesignTimeLayout.LayoutString")
        Me.CmbError.DesignTimeLayout = CmbError_DesignTimeLayout
        Me.CmbError.DisabledBackColor = System.Drawing.Color.White
        Me.CmbError.DisplayMember = "Text"
        Me.CmbError.Location = New System.Drawing.Point(591, 25)
        Me.CmbError.Name = "CmbError"
        Me.CmbError.SelectedIndex = -1
        Me.CmbError.SelectedItem = Nothing
        Me.CmbError.Size = New System.Drawing.Size(100, 21)
        Me.CmbError.TabIndex = 2
        Me.CmbError.ValueMember = "Value"
        '
        'LblError
        '
        Me.LblError.Location = New System.Drawing.Point(549, 29)
        Me.LblError.Name = "LblError"
        Me.LblError.Size = New System.Drawing.Size(36, 13)
        Me.LblError.TabIndex = 3
        Me.LblError.Text = "Error"
        '
        'CIConsolidaFacturas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(707, 524)
        Me.Name = "CIConsolidaFacturas"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.CmbError, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AdvEjercicio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblError As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbError As Cyrinex.Expertis.Engine.UI.ComboBox
End Class
End Namespace
