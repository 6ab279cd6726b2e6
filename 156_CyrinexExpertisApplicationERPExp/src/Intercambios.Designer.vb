Partial Class Intercambios
    Inherits Cyrinex.Expertis.Application.ERP.Expediciones.MntoExpediciones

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

    'Nota: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayoutReference3 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim cbxIntercambio_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Intercambios))
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxIntercambio = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cbxIntercambio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cbxIntercambio)
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.SetChildIndex(Me.Label2, 0)
        Me.FilterPanel.Controls.SetChildIndex(Me.cbxIntercambio, 0)
        '
        'Grid
        '
        GridEXLayoutReference3.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
        Grid_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridEXLayoutReference3})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(528, 124)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 13)
        Me.Label2.TabIndex = 80
        Me.Label2.Text = "Intercambios"
        '
        'cbxIntercambio
        '
        cbxIntercambio_DesignTimeLayout.LayoutString = resources.GetString("cbxIntercambio_DesignTimeLayout.LayoutString")
        Me.cbxIntercambio.DesignTimeLayout = cbxIntercambio_DesignTimeLayout
        Me.cbxIntercambio.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIntercambio.Location = New System.Drawing.Point(608, 120)
        Me.cbxIntercambio.Name = "cbxIntercambio"
        Me.cbxIntercambio.SelectedIndex = -1
        Me.cbxIntercambio.SelectedItem = Nothing
        Me.cbxIntercambio.Size = New System.Drawing.Size(87, 21)
        Me.cbxIntercambio.TabIndex = 81
        '
        'Intercambios
        '
        Me.ClientSize = New System.Drawing.Size(712, 509)
        Me.Name = "Intercambios"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cbxIntercambio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbxIntercambio As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label

End Class
