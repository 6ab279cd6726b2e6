Partial Public Class CICalendarioAno
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents ulbDescOperario As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblOperario As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents advOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents cboAnio As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim LayoutGrid As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CICalendarioAno))
        Me.ulbDescOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.lblOperario = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.cboAnio = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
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
        Me.FilterPanel.Controls.Add(Me.ulbDescOperario)
        Me.FilterPanel.Controls.Add(Me.lblOperario)
        Me.FilterPanel.Controls.Add(Me.advOperario)
        Me.FilterPanel.Controls.Add(Me.cboAnio)
        Me.FilterPanel.Controls.Add(Me.lblAño)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 280)
        Me.FilterPanel.Size = New System.Drawing.Size(752, 61)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(752, 280)
        '
        'Grid
        '
        LayoutGrid.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = LayoutGrid
        Me.Grid.EntityName = "ObraMODControl"
        Me.Grid.Size = New System.Drawing.Size(752, 280)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCPHorasOperarioAnual"
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(222, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(752, 341)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(752, 341)
        '
        'ulbDescOperario
        '
        Me.TryDataBinding(Me.ulbDescOperario, New System.Windows.Forms.Binding("Text", Me.advOperario, "DescOperario", True))
        Me.ulbDescOperario.Location = New System.Drawing.Point(181, 24)
        Me.ulbDescOperario.Name = "ulbDescOperario"
        Me.ulbDescOperario.Size = New System.Drawing.Size(420, 23)
        Me.ulbDescOperario.TabIndex = 106
        '
        'lblOperario
        '
        Me.lblOperario.Location = New System.Drawing.Point(17, 29)
        Me.lblOperario.Name = "lblOperario"
        Me.lblOperario.Size = New System.Drawing.Size(57, 13)
        Me.lblOperario.TabIndex = 104
        Me.lblOperario.Tag = ""
        Me.lblOperario.Text = "Operario"
        '
        'advOperario
        '
        Me.advOperario.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescOperario", Me.ulbDescOperario)})
        Me.advOperario.DisabledBackColor = System.Drawing.Color.White
        Me.advOperario.EntityName = "RHOperario"
        Me.advOperario.Location = New System.Drawing.Point(80, 24)
        Me.advOperario.MaxLength = 25
        Me.advOperario.Name = "advOperario"
        Me.advOperario.PrimaryDataFields = "IdOperario"
        Me.advOperario.SecondaryDataFields = "IdOperario"
        Me.advOperario.Size = New System.Drawing.Size(96, 23)
        Me.advOperario.TabIndex = 1
        '
        'cboAnio
        '
        Me.cboAnio.DisabledBackColor = System.Drawing.Color.White
        Me.cboAnio.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.General
        Me.cboAnio.Location = New System.Drawing.Point(672, 25)
        Me.cboAnio.Name = "cboAnio"
        Me.cboAnio.Size = New System.Drawing.Size(72, 21)
        Me.cboAnio.TabIndex = 2
        Me.cboAnio.ValueType = Janus.Windows.GridEX.NumericEditValueType.Int32
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(637, 29)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(29, 13)
        Me.lblAño.TabIndex = 105
        Me.lblAño.Text = "Año"
        '
        'CICalendarioAno
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(760, 429)
        Me.EntityName = "ObraMODControl"
        Me.Name = "CICalendarioAno"
        Me.ViewName = "vCPHorasOperarioAnual"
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
