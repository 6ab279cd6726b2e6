Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Class CIExtractosFecha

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

    Friend WithEvents cmbPrimero As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbAnterior As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbSiguiente As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbUltimo As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblIdCuenta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdCuenta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblDescCuenta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblImporteHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblImporteDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtImporteHasta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents cFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents txtImporteDesde As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents cFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    '<Expertis>

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIExtractosFecha))
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.cmbPrimero = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbAnterior = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbSiguiente = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbUltimo = New Cyrinex.Expertis.Engine.UI.Button
        Me.lblIdCuenta = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdCuenta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblDescCuenta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImporteHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImporteDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtImporteHasta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.cFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.txtImporteDesde = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.cFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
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
        Me.FilterPanel.Controls.Add(Me.lblImporteHasta)
        Me.FilterPanel.Controls.Add(Me.lblImporteDesde)
        Me.FilterPanel.Controls.Add(Me.lblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblIdCuenta)
        Me.FilterPanel.Controls.Add(Me.txtImporteHasta)
        Me.FilterPanel.Controls.Add(Me.cFechaHasta)
        Me.FilterPanel.Controls.Add(Me.txtImporteDesde)
        Me.FilterPanel.Controls.Add(Me.cFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblDescCuenta)
        Me.FilterPanel.Controls.Add(Me.advIdCuenta)
        Me.FilterPanel.Controls.Add(Me.cmbPrimero)
        Me.FilterPanel.Controls.Add(Me.cmbAnterior)
        Me.FilterPanel.Controls.Add(Me.cmbSiguiente)
        Me.FilterPanel.Controls.Add(Me.cmbUltimo)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 149)
        Me.FilterPanel.Size = New System.Drawing.Size(808, 120)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(808, 149)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.RequeryManually = True
        Me.Grid.SecondaryDataFields = "IDApunte"
        Me.Grid.Size = New System.Drawing.Size(808, 149)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = ""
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
        Me.MainPanel.Size = New System.Drawing.Size(808, 269)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(808, 269)
        '
        'cmbPrimero
        '
        Me.cmbPrimero.Image = CType(resources.GetObject("cmbPrimero.Image"), System.Drawing.Image)
        Me.cmbPrimero.Location = New System.Drawing.Point(24, 24)
        Me.cmbPrimero.Name = "cmbPrimero"
        Me.cmbPrimero.Size = New System.Drawing.Size(40, 19)
        Me.cmbPrimero.TabIndex = 56
        Me.cmbPrimero.TabStop = False
        '
        'cmbAnterior
        '
        Me.cmbAnterior.Image = CType(resources.GetObject("cmbAnterior.Image"), System.Drawing.Image)
        Me.cmbAnterior.Location = New System.Drawing.Point(64, 24)
        Me.cmbAnterior.Name = "cmbAnterior"
        Me.cmbAnterior.Size = New System.Drawing.Size(40, 19)
        Me.cmbAnterior.TabIndex = 57
        Me.cmbAnterior.TabStop = False
        '
        'cmbSiguiente
        '
        Me.cmbSiguiente.Image = CType(resources.GetObject("cmbSiguiente.Image"), System.Drawing.Image)
        Me.cmbSiguiente.Location = New System.Drawing.Point(104, 24)
        Me.cmbSiguiente.Name = "cmbSiguiente"
        Me.cmbSiguiente.Size = New System.Drawing.Size(40, 19)
        Me.cmbSiguiente.TabIndex = 58
        Me.cmbSiguiente.TabStop = False
        '
        'cmbUltimo
        '
        Me.cmbUltimo.Image = CType(resources.GetObject("cmbUltimo.Image"), System.Drawing.Image)
        Me.cmbUltimo.Location = New System.Drawing.Point(144, 24)
        Me.cmbUltimo.Name = "cmbUltimo"
        Me.cmbUltimo.Size = New System.Drawing.Size(40, 19)
        Me.cmbUltimo.TabIndex = 59
        Me.cmbUltimo.TabStop = False
        '
        'lblIdCuenta
        '
        Me.lblIdCuenta.Location = New System.Drawing.Point(24, 64)
        Me.lblIdCuenta.Name = "lblIdCuenta"
        Me.lblIdCuenta.Size = New System.Drawing.Size(48, 13)
        Me.lblIdCuenta.TabIndex = 60
        Me.lblIdCuenta.Text = "Cuenta"
        '
        'advIdCuenta
        '
        Me.advIdCuenta.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCContable", Me.lblDescCuenta)})
        Me.advIdCuenta.DisabledBackColor = System.Drawing.Color.White
        Me.advIdCuenta.EntityName = "PlanContable"
        Me.advIdCuenta.Location = New System.Drawing.Point(80, 64)
        Me.advIdCuenta.Name = "advIdCuenta"
        Me.advIdCuenta.SecondaryDataFields = "IDCContable"
        Me.advIdCuenta.Size = New System.Drawing.Size(96, 23)
        Me.advIdCuenta.TabIndex = 61
        Me.advIdCuenta.ViewName = "tbPlanContable"
        '
        'lblDescCuenta
        '
        Me.lblDescCuenta.Location = New System.Drawing.Point(184, 64)
        Me.lblDescCuenta.Name = "lblDescCuenta"
        Me.lblDescCuenta.Size = New System.Drawing.Size(168, 21)
        Me.lblDescCuenta.TabIndex = 62
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(384, 80)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(62, 13)
        Me.lblFechaHasta.TabIndex = 63
        Me.lblFechaHasta.Text = "Fecha <="
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(384, 56)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(62, 13)
        Me.lblFechaDesde.TabIndex = 64
        Me.lblFechaDesde.Text = "Fecha >="
        '
        'lblImporteHasta
        '
        Me.lblImporteHasta.Location = New System.Drawing.Point(568, 80)
        Me.lblImporteHasta.Name = "lblImporteHasta"
        Me.lblImporteHasta.Size = New System.Drawing.Size(75, 13)
        Me.lblImporteHasta.TabIndex = 69
        Me.lblImporteHasta.Text = "Importe <="
        '
        'lblImporteDesde
        '
        Me.lblImporteDesde.Location = New System.Drawing.Point(568, 56)
        Me.lblImporteDesde.Name = "lblImporteDesde"
        Me.lblImporteDesde.Size = New System.Drawing.Size(75, 13)
        Me.lblImporteDesde.TabIndex = 70
        Me.lblImporteDesde.Text = "Importe >="
        '
        'txtImporteHasta
        '
        Me.txtImporteHasta.DisabledBackColor = System.Drawing.Color.White
        Me.txtImporteHasta.Location = New System.Drawing.Point(648, 80)
        Me.txtImporteHasta.Name = "txtImporteHasta"
        Me.txtImporteHasta.Size = New System.Drawing.Size(86, 21)
        Me.txtImporteHasta.TabIndex = 68
        '
        'cFechaHasta
        '
        Me.cFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cFechaHasta.Location = New System.Drawing.Point(448, 80)
        Me.cFechaHasta.Name = "cFechaHasta"
        Me.cFechaHasta.Size = New System.Drawing.Size(82, 21)
        Me.cFechaHasta.TabIndex = 66
        '
        'txtImporteDesde
        '
        Me.txtImporteDesde.DisabledBackColor = System.Drawing.Color.White
        Me.txtImporteDesde.Location = New System.Drawing.Point(648, 56)
        Me.txtImporteDesde.Name = "txtImporteDesde"
        Me.txtImporteDesde.Size = New System.Drawing.Size(86, 21)
        Me.txtImporteDesde.TabIndex = 67
        '
        'cFechaDesde
        '
        Me.cFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cFechaDesde.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.cFechaDesde.Location = New System.Drawing.Point(448, 56)
        Me.cFechaDesde.Name = "cFechaDesde"
        Me.cFechaDesde.Size = New System.Drawing.Size(82, 21)
        Me.cFechaDesde.TabIndex = 65
        '
        'CIExtractosFecha
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(816, 357)
        Me.EntityName = ""
        Me.Name = "CIExtractosFecha"
        Me.Text = "CIExtractosProveedor"
        Me.ViewName = ""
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
    '</Expertis>
End Class
End Namespace
