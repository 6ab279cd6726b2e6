<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIPartidaImputacion
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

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

    'Requerido por el diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim cboImputado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridDC_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim GridFC_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridFV_DesignTimeLayout, GridGastos_DesignTimeLayout, GridPartesTrabajo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIPartidaImputacion))
        GridDC_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout()
        GridFV_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout()
        GridPartesTrabajo_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout()
        GridGastos_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.FraCriterioSel = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.ulblDescID = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.AdvID = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblID = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblSeparador = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboImputado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblImputado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaH = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.cbxFechaD = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFecha = New Cyrinex.Expertis.Engine.UI.Label()
        Me.pnlMain = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.TabTipoOrigen = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.UiTabPageFC = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridFC = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.UiTabPageDiario = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridDC = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.UiTabPageFV = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridFV = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.UiTabPagePartesTrabajo = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridPartesTrabajo = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.UiTabPageGastos = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridGastos = New Cyrinex.Expertis.Engine.UI.Grid()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.FraCriterioSel.SuspendLayout()
        CType(Me.cboImputado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.suspendlayout()
        CType(Me.TabTipoOrigen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabTipoOrigen.SuspendLayout()
        Me.UiTabPageFC.SuspendLayout()
        CType(Me.GridFC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPageDiario.SuspendLayout()
        CType(Me.GridDC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPageFV.SuspendLayout()
        CType(Me.GridFV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPagePartesTrabajo.SuspendLayout()
        CType(Me.GridPartesTrabajo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPageGastos.SuspendLayout()
        CType(Me.GridGastos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(298, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.pnlMain)
        Me.MainPanel.Controls.Add(Me.FraCriterioSel)
        Me.MainPanel.Size = New System.Drawing.Size(665, 517)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(665, 517)
        '
        'FraCriterioSel
        '
        Me.FraCriterioSel.Controls.Add(Me.ulblDescID)
        Me.FraCriterioSel.Controls.Add(Me.AdvID)
        Me.FraCriterioSel.Controls.Add(Me.lblID)
        Me.FraCriterioSel.Controls.Add(Me.lblSeparador)
        Me.FraCriterioSel.Controls.Add(Me.cboImputado)
        Me.FraCriterioSel.Controls.Add(Me.lblImputado)
        Me.FraCriterioSel.Controls.Add(Me.cbxFechaH)
        Me.FraCriterioSel.Controls.Add(Me.cbxFechaD)
        Me.FraCriterioSel.Controls.Add(Me.lblFecha)
        Me.FraCriterioSel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraCriterioSel.Location = New System.Drawing.Point(0, 426)
        Me.FraCriterioSel.Name = "FraCriterioSel"
        Me.FraCriterioSel.Size = New System.Drawing.Size(665, 91)
        Me.FraCriterioSel.TabIndex = 0
        Me.FraCriterioSel.TabStop = False
        Me.FraCriterioSel.Text = "Criterios de Selección"
        '
        'ulblDescID
        '
        Me.ulblDescID.Location = New System.Drawing.Point(167, 31)
        Me.ulblDescID.Name = "ulblDescID"
        Me.ulblDescID.Size = New System.Drawing.Size(176, 13)
        Me.ulblDescID.TabIndex = 17
        '
        'AdvID
        '
        Me.AdvID.DisabledBackColor = System.Drawing.Color.White
        Me.AdvID.Location = New System.Drawing.Point(65, 23)
        Me.AdvID.Name = "AdvID"
        Me.AdvID.Size = New System.Drawing.Size(100, 23)
        Me.AdvID.TabIndex = 9
        '
        'lblID
        '
        Me.lblID.Location = New System.Drawing.Point(24, 27)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(21, 13)
        Me.lblID.TabIndex = 16
        Me.lblID.Text = "ID"
        '
        'lblSeparador
        '
        Me.lblSeparador.Location = New System.Drawing.Point(534, 27)
        Me.lblSeparador.Name = "lblSeparador"
        Me.lblSeparador.Size = New System.Drawing.Size(12, 13)
        Me.lblSeparador.TabIndex = 15
        Me.lblSeparador.Text = "-"
        '
        'cboImputado
        '
        cboImputado_DesignTimeLayout.LayoutString = resources.GetString("cboImputado_DesignTimeLayout.LayoutString")
        Me.cboImputado.DesignTimeLayout = cboImputado_DesignTimeLayout
        Me.cboImputado.DisabledBackColor = System.Drawing.Color.White
        Me.cboImputado.DisplayMember = "Text"
        Me.cboImputado.Location = New System.Drawing.Point(549, 61)
        Me.cboImputado.Name = "cboImputado"
        Me.cboImputado.SelectedIndex = -1
        Me.cboImputado.SelectedItem = Nothing
        Me.cboImputado.Size = New System.Drawing.Size(86, 21)
        Me.cboImputado.TabIndex = 14
        Me.cboImputado.ValueMember = "Value"
        '
        'lblImputado
        '
        Me.lblImputado.Location = New System.Drawing.Point(486, 65)
        Me.lblImputado.Name = "lblImputado"
        Me.lblImputado.Size = New System.Drawing.Size(62, 13)
        Me.lblImputado.TabIndex = 13
        Me.lblImputado.Text = "Imputado"
        '
        'cbxFechaH
        '
        Me.cbxFechaH.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaH.Location = New System.Drawing.Point(549, 23)
        Me.cbxFechaH.Name = "cbxFechaH"
        Me.cbxFechaH.Size = New System.Drawing.Size(86, 21)
        Me.cbxFechaH.TabIndex = 12
        '
        'cbxFechaD
        '
        Me.cbxFechaD.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaD.Location = New System.Drawing.Point(445, 23)
        Me.cbxFechaD.Name = "cbxFechaD"
        Me.cbxFechaD.Size = New System.Drawing.Size(86, 21)
        Me.cbxFechaD.TabIndex = 11
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(399, 27)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(40, 13)
        Me.lblFecha.TabIndex = 10
        Me.lblFecha.Text = "Fecha"
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.TabTipoOrigen)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(665, 426)
        Me.pnlMain.TabIndex = 1
        '
        'TabTipoOrigen
        '
        Me.TabTipoOrigen.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabTipoOrigen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabTipoOrigen.Location = New System.Drawing.Point(0, 0)
        Me.TabTipoOrigen.Name = "TabTipoOrigen"
        Me.TabTipoOrigen.Size = New System.Drawing.Size(665, 426)
        Me.TabTipoOrigen.TabIndex = 2
        Me.TabTipoOrigen.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPageFC, Me.UiTabPageDiario, Me.UiTabPageFV, Me.UiTabPagePartesTrabajo, Me.UiTabPageGastos})
        Me.TabTipoOrigen.TabStripAlignment = Janus.Windows.UI.Tab.TabStripAlignment.Bottom
        Me.TabTipoOrigen.UseThemes = True
        '
        'UiTabPageFC
        '
        Me.UiTabPageFC.Controls.Add(Me.GridFC)
        Me.UiTabPageFC.Key = "TabPageFC"
        Me.UiTabPageFC.Location = New System.Drawing.Point(1, 1)
        Me.UiTabPageFC.Name = "UiTabPageFC"
        Me.UiTabPageFC.Size = New System.Drawing.Size(663, 404)
        Me.UiTabPageFC.TabStop = True
        Me.UiTabPageFC.Text = "Factura Compra"
        '
        'GridFC
        '
        Me.GridFC.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridFC.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridFC_DesignTimeLayout.LayoutString = resources.GetString("GridFC_DesignTimeLayout.LayoutString")
        Me.GridFC.DesignTimeLayout = GridFC_DesignTimeLayout
        Me.GridFC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridFC.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabNavigation
        Me.GridFC.EntityName = "FacturaCompraLinea"
        Me.GridFC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridFC.KeyField = "IDLineaFactura"
        Me.GridFC.Location = New System.Drawing.Point(0, 0)
        Me.GridFC.Name = "GridFC"
        Me.GridFC.PrimaryDataFields = "IDLineaFactura"
        Me.GridFC.SecondaryDataFields = "IDOrigen"
        Me.GridFC.Size = New System.Drawing.Size(663, 404)
        Me.GridFC.TabIndex = 5
        Me.GridFC.UseCheck = True
        Me.GridFC.ViewName = "vPartidaFacturaCompra"
        '
        'UiTabPageDiario
        '
        Me.UiTabPageDiario.Controls.Add(Me.GridDC)
        Me.UiTabPageDiario.Key = "TabPageDiario"
        Me.UiTabPageDiario.Location = New System.Drawing.Point(1, 1)
        Me.UiTabPageDiario.Name = "UiTabPageDiario"
        Me.UiTabPageDiario.Size = New System.Drawing.Size(663, 404)
        Me.UiTabPageDiario.TabStop = True
        Me.UiTabPageDiario.Text = "Diario"
        '
        'GridDC
        '
        Me.GridDC.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridDC.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridDC_DesignTimeLayout.LayoutString = resources.GetString("GridDC_DesignTimeLayout.LayoutString")
        Me.GridDC.DesignTimeLayout = GridDC_DesignTimeLayout
        Me.GridDC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDC.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabNavigation
        Me.GridDC.EntityName = "DiarioContable"
        Me.GridDC.KeyField = "IDApunte"
        Me.GridDC.Location = New System.Drawing.Point(0, 0)
        Me.GridDC.Name = "GridDC"
        Me.GridDC.PrimaryDataFields = "IDApunte"
        Me.GridDC.SecondaryDataFields = "IDOrigen"
        Me.GridDC.Size = New System.Drawing.Size(663, 404)
        Me.GridDC.TabIndex = 6
        Me.GridDC.UseCheck = True
        Me.GridDC.ViewName = "vPartidaDiario"
        '
        'UiTabPageFV
        '
        Me.UiTabPageFV.Controls.Add(Me.GridFV)
        Me.UiTabPageFV.Key = "TabPageFV"
        Me.UiTabPageFV.Location = New System.Drawing.Point(1, 1)
        Me.UiTabPageFV.Name = "UiTabPageFV"
        Me.UiTabPageFV.Size = New System.Drawing.Size(663, 404)
        Me.UiTabPageFV.TabStop = True
        Me.UiTabPageFV.Text = "Factura Venta"
        '
        'GridFV
        '
        Me.GridFV.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridFV.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridFV_DesignTimeLayout.LayoutString = resources.GetString("GridFV_DesignTimeLayout.LayoutString")
        Me.GridFV.DesignTimeLayout = GridFV_DesignTimeLayout
        Me.GridFV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridFV.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabNavigation
        Me.GridFV.EntityName = "FacturaVentaLinea"
        Me.GridFV.KeyField = "IDLineaFactura"
        Me.GridFV.Location = New System.Drawing.Point(0, 0)
        Me.GridFV.Name = "GridFV"
        Me.GridFV.PrimaryDataFields = "IDLineaFactura"
        Me.GridFV.SecondaryDataFields = "IDOrigen"
        Me.GridFV.Size = New System.Drawing.Size(663, 404)
        Me.GridFV.TabIndex = 6
        Me.GridFV.UseCheck = True
        Me.GridFV.ViewName = "vPartidaFacturaVenta"
        '
        'UiTabPagePartesTrabajo
        '
        Me.UiTabPagePartesTrabajo.Controls.Add(Me.GridPartesTrabajo)
        Me.UiTabPagePartesTrabajo.Key = "TabPagePartesTrabajo"
        Me.UiTabPagePartesTrabajo.Location = New System.Drawing.Point(1, 1)
        Me.UiTabPagePartesTrabajo.Name = "UiTabPagePartesTrabajo"
        Me.UiTabPagePartesTrabajo.Size = New System.Drawing.Size(663, 404)
        Me.UiTabPagePartesTrabajo.TabStop = True
        Me.UiTabPagePartesTrabajo.Text = "PartesTrabajo"
        '
        'GridPartesTrabajo
        '
        Me.GridPartesTrabajo.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridPartesTrabajo.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridPartesTrabajo_DesignTimeLayout.LayoutString = resources.GetString("GridPartesTrabajo_DesignTimeLayout.LayoutString")
        Me.GridPartesTrabajo.DesignTimeLayout = GridPartesTrabajo_DesignTimeLayout
        Me.GridPartesTrabajo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPartesTrabajo.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabNavigation
        Me.GridPartesTrabajo.EntityName = "ObraMODControl"
        Me.GridPartesTrabajo.KeyField = "IDLineaModControl"
        Me.GridPartesTrabajo.Location = New System.Drawing.Point(0, 0)
        Me.GridPartesTrabajo.Name = "GridPartesTrabajo"
        Me.GridPartesTrabajo.PrimaryDataFields = "IDLineaModControl"
        Me.GridPartesTrabajo.SecondaryDataFields = "IDOrigen"
        Me.GridPartesTrabajo.Size = New System.Drawing.Size(663, 404)
        Me.GridPartesTrabajo.TabIndex = 6
        Me.GridPartesTrabajo.UseCheck = True
        Me.GridPartesTrabajo.ViewName = "vPartidaPartesTrabajo"
        '
        'UiTabPageGastos
        '
        Me.UiTabPageGastos.Controls.Add(Me.GridGastos)
        Me.UiTabPageGastos.Key = "TabPageGastos"
        Me.UiTabPageGastos.Location = New System.Drawing.Point(1, 1)
        Me.UiTabPageGastos.Name = "UiTabPageGastos"
        Me.UiTabPageGastos.Size = New System.Drawing.Size(663, 404)
        Me.UiTabPageGastos.TabStop = True
        Me.UiTabPageGastos.Text = "Gastos"
        '
        'GridGastos
        '
        Me.GridGastos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridGastos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridGastos_DesignTimeLayout.LayoutString = resources.GetString("GridGastos_DesignTimeLayout.LayoutString")
        Me.GridGastos.DesignTimeLayout = GridGastos_DesignTimeLayout
        Me.GridGastos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridGastos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabNavigation
        Me.GridGastos.EntityName = "ObraGastoControl"
        Me.GridGastos.KeyField = "IDLineaGastoControl"
        Me.GridGastos.Location = New System.Drawing.Point(0, 0)
        Me.GridGastos.Name = "GridGastos"
        Me.GridGastos.PrimaryDataFields = "IDLineaGastoControl"
        Me.GridGastos.SecondaryDataFields = "IDOrigen"
        Me.GridGastos.Size = New System.Drawing.Size(663, 404)
        Me.GridGastos.TabIndex = 6
        Me.GridGastos.UseCheck = True
        Me.GridGastos.ViewName = "vPartidaGastos"
        '
        'CIPartidaImputacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(673, 605)
        Me.Name = "CIPartidaImputacion"
        Me.Text = "CIPartidaImputacion"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.FraCriterioSel.ResumeLayout(False)
        Me.FraCriterioSel.PerformLayout()
        CType(Me.cboImputado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        CType(Me.TabTipoOrigen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabTipoOrigen.ResumeLayout(False)
        Me.UiTabPageFC.ResumeLayout(False)
        CType(Me.GridFC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPageDiario.ResumeLayout(False)
        CType(Me.GridDC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPageFV.ResumeLayout(False)
        CType(Me.GridFV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPagePartesTrabajo.ResumeLayout(False)
        CType(Me.GridPartesTrabajo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPageGastos.ResumeLayout(False)
        CType(Me.GridGastos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FraCriterioSel As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ulblDescID As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvID As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblID As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblSeparador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboImputado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblImputado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaH As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaD As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlMain As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents TabTipoOrigen As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents UiTabPageFC As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPageDiario As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPageFV As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPagePartesTrabajo As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPageGastos As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridFC As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridDC As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridFV As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridPartesTrabajo As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridGastos As Cyrinex.Expertis.Engine.UI.Grid
End Class
