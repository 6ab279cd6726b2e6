Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIRegularizacionDivisas
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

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

    'El Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents cbxFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDMoneda As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblDivisa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDEjercicio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCambioDivisa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents nbxCambioDivisa As Cyrinex.Expertis.Engine.UI.NumericTextBox
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar en el Diseñador de Windows Forms.  
    'No lo modifique en el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEX_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIRegularizacionDivisas))
        Me.lblEjercicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDEjercicio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvIDMoneda = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblDivisa = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblCambioDivisa = New Cyrinex.Expertis.Engine.UI.Label
        Me.nbxCambioDivisa = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.nbxCambioDivisa)
        Me.FilterPanel.Controls.Add(Me.lblCambioDivisa)
        Me.FilterPanel.Controls.Add(Me.cbxFecha)
        Me.FilterPanel.Controls.Add(Me.lblFecha)
        Me.FilterPanel.Controls.Add(Me.AdvIDMoneda)
        Me.FilterPanel.Controls.Add(Me.lblDivisa)
        Me.FilterPanel.Controls.Add(Me.AdvIDEjercicio)
        Me.FilterPanel.Controls.Add(Me.lblEjercicio)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 439)
        Me.FilterPanel.Size = New System.Drawing.Size(703, 61)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(703, 439)
        '
        'Grid
        '
        GridEX_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEX_DesignTimeLayout
        Me.Grid.EntityName = "DiarioContable"
        Me.Grid.KeyField = "Marca"
        Me.Grid.Size = New System.Drawing.Size(703, 439)
        Me.Grid.UseCheck = True
        '
        'CheckAll
        '
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(320, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(703, 500)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(703, 500)
        '
        'lblEjercicio
        '
        Me.lblEjercicio.Location = New System.Drawing.Point(13, 33)
        Me.lblEjercicio.Name = "lblEjercicio"
        Me.lblEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.lblEjercicio.TabIndex = 0
        Me.lblEjercicio.Text = "Ejercicio"
        '
        'AdvIDEjercicio
        '
        Me.AdvIDEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDEjercicio.EntityName = "EjercicioContable"
        Me.AdvIDEjercicio.Location = New System.Drawing.Point(74, 28)
        Me.AdvIDEjercicio.Name = "AdvIDEjercicio"
        Me.AdvIDEjercicio.SecondaryDataFields = "IDEjercicio"
        Me.AdvIDEjercicio.Size = New System.Drawing.Size(100, 23)
        Me.AdvIDEjercicio.TabIndex = 0
        '
        'AdvIDMoneda
        '
        Me.AdvIDMoneda.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDMoneda.EntityName = "Moneda"
        Me.AdvIDMoneda.Location = New System.Drawing.Point(235, 28)
        Me.AdvIDMoneda.Name = "AdvIDMoneda"
        Me.AdvIDMoneda.SecondaryDataFields = "IDMoneda"
        Me.AdvIDMoneda.Size = New System.Drawing.Size(100, 23)
        Me.AdvIDMoneda.TabIndex = 1
        '
        'lblDivisa
        '
        Me.lblDivisa.Location = New System.Drawing.Point(188, 33)
        Me.lblDivisa.Name = "lblDivisa"
        Me.lblDivisa.Size = New System.Drawing.Size(42, 13)
        Me.lblDivisa.TabIndex = 2
        Me.lblDivisa.Text = "Divisa"
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(555, 33)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(40, 13)
        Me.lblFecha.TabIndex = 4
        Me.lblFecha.Text = "Fecha"
        '
        'cbxFecha
        '
        Me.cbxFecha.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFecha.Location = New System.Drawing.Point(600, 28)
        Me.cbxFecha.Name = "cbxFecha"
        Me.cbxFecha.Size = New System.Drawing.Size(81, 21)
        Me.cbxFecha.TabIndex = 2
        '
        'lblCambioDivisa
        '
        Me.lblCambioDivisa.Location = New System.Drawing.Point(351, 33)
        Me.lblCambioDivisa.Name = "lblCambioDivisa"
        Me.lblCambioDivisa.Size = New System.Drawing.Size(90, 13)
        Me.lblCambioDivisa.TabIndex = 5
        Me.lblCambioDivisa.Text = "Cambio Divisa"
        '
        'nbxCambioDivisa
        '
        Me.nbxCambioDivisa.DecimalDigits = 6
        Me.nbxCambioDivisa.DisabledBackColor = System.Drawing.Color.White
        Me.nbxCambioDivisa.Location = New System.Drawing.Point(446, 28)
        Me.nbxCambioDivisa.Name = "nbxCambioDivisa"
        Me.nbxCambioDivisa.Size = New System.Drawing.Size(75, 21)
        Me.nbxCambioDivisa.TabIndex = 6
        '
        'CIRegularizacionDivisas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(711, 588)
        Me.EntityName = "DiarioContable"
        Me.KeyField = "Marca"
        Me.Name = "CIRegularizacionDivisas"
        Me.Text = "Regularización de Divisas"
        Me.UseCheck = True
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
