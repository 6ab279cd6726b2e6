Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIFichaVenta
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cbxFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDTipoLocal As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblTipoLocal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDObra As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblObra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxEstadoObra As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblEstadoObra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxVendido As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblVendido As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPiso As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblPiso As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtLetra As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblLetra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents pnlTotales As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblTotal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim Grid_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim cbxEstadoObra_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim Resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIFichaVenta))
        Dim cbxVendido_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.cbxFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblCliente = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDTipoLocal = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblTipoLocal = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDObra = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblObra = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxEstadoObra = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblEstadoObra = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxVendido = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblVendido = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtPiso = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblPiso = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtLetra = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblLetra = New Cyrinex.Expertis.Engine.UI.Label()
        Me.pnlTotales = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblTotal = New Cyrinex.Expertis.Engine.UI.Label()
        Me.nxtTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cbxEstadoObra, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxVendido, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTotales.suspendlayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblCliente)
        Me.FilterPanel.Controls.Add(Me.lblTipoLocal)
        Me.FilterPanel.Controls.Add(Me.lblObra)
        Me.FilterPanel.Controls.Add(Me.lblEstadoObra)
        Me.FilterPanel.Controls.Add(Me.lblVendido)
        Me.FilterPanel.Controls.Add(Me.lblPiso)
        Me.FilterPanel.Controls.Add(Me.lblLetra)
        Me.FilterPanel.Controls.Add(Me.cbxFechaDesde)
        Me.FilterPanel.Controls.Add(Me.cbxFechaHasta)
        Me.FilterPanel.Controls.Add(Me.advIDCliente)
        Me.FilterPanel.Controls.Add(Me.advIDTipoLocal)
        Me.FilterPanel.Controls.Add(Me.advIDObra)
        Me.FilterPanel.Controls.Add(Me.cbxEstadoObra)
        Me.FilterPanel.Controls.Add(Me.cbxVendido)
        Me.FilterPanel.Controls.Add(Me.txtPiso)
        Me.FilterPanel.Controls.Add(Me.txtLetra)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 225)
        Me.FilterPanel.Size = New System.Drawing.Size(560, 100)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.pnlTotales)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(560, 225)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.pnlTotales, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
        Grid_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {Grid_DesignTimeLayout_Reference_0})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "ObraPromoLocal"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.FrozenColumns = 4
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.KeyField = "IDLocal"
        Me.Grid.Size = New System.Drawing.Size(560, 192)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vObraPromoCIFichaVenta"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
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
        Me.MainPanel.Size = New System.Drawing.Size(560, 325)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(560, 325)
        '
        'cbxFechaDesde
        '
        Me.cbxFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaDesde.Location = New System.Drawing.Point(472, 23)
        Me.cbxFechaDesde.Name = "cbxFechaDesde"
        Me.cbxFechaDesde.Size = New System.Drawing.Size(80, 21)
        Me.cbxFechaDesde.TabIndex = 6
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(392, 27)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblFechaDesde.TabIndex = 0
        Me.lblFechaDesde.Text = "Fecha Desde"
        '
        'cbxFechaHasta
        '
        Me.cbxFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHasta.Location = New System.Drawing.Point(472, 48)
        Me.cbxFechaHasta.Name = "cbxFechaHasta"
        Me.cbxFechaHasta.Size = New System.Drawing.Size(80, 21)
        Me.cbxFechaHasta.TabIndex = 7
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(392, 52)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.lblFechaHasta.TabIndex = 4
        Me.lblFechaHasta.Text = "Fecha Hasta"
        '
        'advIDCliente
        '
        Me.advIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advIDCliente.EntityName = "Cliente"
        Me.advIDCliente.Location = New System.Drawing.Point(70, 47)
        Me.advIDCliente.Name = "advIDCliente"
        Me.advIDCliente.SecondaryDataFields = "IDCliente"
        Me.advIDCliente.Size = New System.Drawing.Size(122, 23)
        Me.advIDCliente.TabIndex = 1
        Me.advIDCliente.ViewName = "tbMaestroCliente"
        '
        'lblCliente
        '
        Me.lblCliente.Location = New System.Drawing.Point(4, 52)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblCliente.TabIndex = 5
        Me.lblCliente.Tag = "IdRec=4365;"
        Me.lblCliente.Text = "Cliente"
        '
        'advIDTipoLocal
        '
        Me.advIDTipoLocal.DisabledBackColor = System.Drawing.Color.White
        Me.advIDTipoLocal.EntityName = "ObraPromoClaseLocal"
        Me.advIDTipoLocal.Location = New System.Drawing.Point(70, 73)
        Me.advIDTipoLocal.Name = "advIDTipoLocal"
        Me.advIDTipoLocal.SecondaryDataFields = "IDClaseLocal"
        Me.advIDTipoLocal.Size = New System.Drawing.Size(122, 23)
        Me.advIDTipoLocal.TabIndex = 2
        Me.advIDTipoLocal.ViewName = "tbObraPromoClaseLocal"
        '
        'lblTipoLocal
        '
        Me.lblTipoLocal.Location = New System.Drawing.Point(4, 78)
        Me.lblTipoLocal.Name = "lblTipoLocal"
        Me.lblTipoLocal.Size = New System.Drawing.Size(64, 13)
        Me.lblTipoLocal.TabIndex = 7
        Me.lblTipoLocal.Text = "Tipo Local"
        '
        'advIDObra
        '
        Me.advIDObra.DisabledBackColor = System.Drawing.Color.White
        Me.advIDObra.DisplayField = "NObra"
        Me.advIDObra.EntityName = "ObraCabecera"
        Me.advIDObra.Location = New System.Drawing.Point(70, 21)
        Me.advIDObra.Name = "advIDObra"
        Me.advIDObra.SecondaryDataFields = "IDObra"
        Me.advIDObra.Size = New System.Drawing.Size(122, 23)
        Me.advIDObra.TabIndex = 0
        Me.advIDObra.ViewName = "tbObraCabecera"
        '
        'lblObra
        '
        Me.lblObra.Location = New System.Drawing.Point(4, 27)
        Me.lblObra.Name = "lblObra"
        Me.lblObra.Size = New System.Drawing.Size(35, 13)
        Me.lblObra.TabIndex = 9
        Me.lblObra.Tag = "IdRec=5301;"
        Me.lblObra.Text = "Obra"
        '
        'cbxEstadoObra
        '
        cbxEstadoObra_DesignTimeLayout.LayoutString = resources.GetString("cbxEstadoObra_DesignTimeLayout.LayoutString")
        Me.cbxEstadoObra.DesignTimeLayout = cbxEstadoObra_DesignTimeLayout
        Me.cbxEstadoObra.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEstadoObra.Location = New System.Drawing.Point(288, 23)
        Me.cbxEstadoObra.Name = "cbxEstadoObra"
        Me.cbxEstadoObra.SelectedIndex = -1
        Me.cbxEstadoObra.SelectedItem = Nothing
        Me.cbxEstadoObra.Size = New System.Drawing.Size(83, 21)
        Me.cbxEstadoObra.TabIndex = 3
        '
        'lblEstadoObra
        '
        Me.lblEstadoObra.Location = New System.Drawing.Point(208, 27)
        Me.lblEstadoObra.Name = "lblEstadoObra"
        Me.lblEstadoObra.Size = New System.Drawing.Size(77, 13)
        Me.lblEstadoObra.TabIndex = 11
        Me.lblEstadoObra.Text = "Estado Obra"
        '
        'cbxVendido
        '
        cbxVendido_DesignTimeLayout.LayoutString = resources.GetString("cbxVendido_DesignTimeLayout.LayoutString")
        Me.cbxVendido.DesignTimeLayout = cbxVendido_DesignTimeLayout
        Me.cbxVendido.DisabledBackColor = System.Drawing.Color.White
        Me.cbxVendido.Location = New System.Drawing.Point(472, 73)
        Me.cbxVendido.Name = "cbxVendido"
        Me.cbxVendido.SelectedIndex = -1
        Me.cbxVendido.SelectedItem = Nothing
        Me.cbxVendido.Size = New System.Drawing.Size(80, 21)
        Me.cbxVendido.TabIndex = 8
        '
        'lblVendido
        '
        Me.lblVendido.Location = New System.Drawing.Point(392, 77)
        Me.lblVendido.Name = "lblVendido"
        Me.lblVendido.Size = New System.Drawing.Size(53, 13)
        Me.lblVendido.TabIndex = 12
        Me.lblVendido.Text = "Vendido"
        '
        'txtPiso
        '
        Me.txtPiso.DisabledBackColor = System.Drawing.Color.White
        Me.txtPiso.Location = New System.Drawing.Point(243, 70)
        Me.txtPiso.Name = "txtPiso"
        Me.txtPiso.Size = New System.Drawing.Size(43, 21)
        Me.txtPiso.TabIndex = 4
        '
        'lblPiso
        '
        Me.lblPiso.Location = New System.Drawing.Point(208, 74)
        Me.lblPiso.Name = "lblPiso"
        Me.lblPiso.Size = New System.Drawing.Size(30, 13)
        Me.lblPiso.TabIndex = 13
        Me.lblPiso.Text = "Piso"
        '
        'txtLetra
        '
        Me.txtLetra.DisabledBackColor = System.Drawing.Color.White
        Me.txtLetra.Location = New System.Drawing.Point(328, 70)
        Me.txtLetra.Name = "txtLetra"
        Me.txtLetra.Size = New System.Drawing.Size(43, 21)
        Me.txtLetra.TabIndex = 5
        '
        'lblLetra
        '
        Me.lblLetra.Location = New System.Drawing.Point(289, 74)
        Me.lblLetra.Name = "lblLetra"
        Me.lblLetra.Size = New System.Drawing.Size(36, 13)
        Me.lblLetra.TabIndex = 14
        Me.lblLetra.Text = "Letra"
        '
        'pnlTotales
        '
        Me.pnlTotales.Controls.Add(Me.lblTotal)
        Me.pnlTotales.Controls.Add(Me.nxtTotal)
        Me.pnlTotales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTotales.Location = New System.Drawing.Point(0, 192)
        Me.pnlTotales.Name = "pnlTotales"
        Me.pnlTotales.Size = New System.Drawing.Size(560, 33)
        Me.pnlTotales.TabIndex = 25
        '
        'lblTotal
        '
        Me.lblTotal.Location = New System.Drawing.Point(384, 8)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(48, 13)
        Me.lblTotal.TabIndex = 16
        Me.lblTotal.Text = "Totales"
        '
        'nxtTotal
        '
        Me.nxtTotal.DisabledBackColor = System.Drawing.Color.White
        Me.nxtTotal.Enabled = False
        Me.nxtTotal.Location = New System.Drawing.Point(440, 6)
        Me.nxtTotal.Name = "nxtTotal"
        Me.nxtTotal.Size = New System.Drawing.Size(115, 21)
        Me.nxtTotal.TabIndex = 12
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "note_find.ico")
        '
        'CIFichaVenta
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(568, 413)
        Me.EntityName = "ObraPromoLocal"
        Me.KeyField = "IDLocal"
        Me.Name = "CIFichaVenta"
        Me.UseCheck = True
        Me.ViewName = "vObraPromoCIFichaVenta"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cbxEstadoObra, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxVendido, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTotales.ResumeLayout(False)
        Me.pnlTotales.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents nxtTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
End Class
