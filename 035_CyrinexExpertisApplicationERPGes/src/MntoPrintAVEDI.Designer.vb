Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoPrintAVEDI
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblGenerado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblContador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAlbaranDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAlbaranHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIDAlbaranHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIDAlbaranDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIDCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cbxGenerado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cbxFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFormato As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxEDIFormato As Cyrinex.Expertis.Engine.UI.ComboBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxEDIFormato_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoPrintAVEDI))
        Dim cbxGenerado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.lblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAlbaranHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFormato = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxEDIFormato = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblGenerado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxGenerado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvIDAlbaranHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblAlbaranDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDAlbaranDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cbxFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cbxEDIFormato, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxGenerado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.lblFormato)
        Me.FilterPanel.Controls.Add(Me.lblGenerado)
        Me.FilterPanel.Controls.Add(Me.lblContador)
        Me.FilterPanel.Controls.Add(Me.lblAlbaranDesde)
        Me.FilterPanel.Controls.Add(Me.lblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblCliente)
        Me.FilterPanel.Controls.Add(Me.cbxEDIFormato)
        Me.FilterPanel.Controls.Add(Me.cbxGenerado)
        Me.FilterPanel.Controls.Add(Me.AdvIDContador)
        Me.FilterPanel.Controls.Add(Me.AdvIDAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.AdvIDAlbaranDesde)
        Me.FilterPanel.Controls.Add(Me.cbxFechaHasta)
        Me.FilterPanel.Controls.Add(Me.cbxFechaDesde)
        Me.FilterPanel.Controls.Add(Me.AdvIDCliente)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 341)
        Me.FilterPanel.Size = New System.Drawing.Size(768, 80)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(768, 341)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "AlbaranVentaCabecera"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.FrozenColumns = 3
        Me.Grid.KeyField = "IDAlbaran"
        Me.Grid.Size = New System.Drawing.Size(768, 341)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vFrmMntoPrintAVEDI"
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
        Me.MainPanel.Size = New System.Drawing.Size(768, 421)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(768, 421)
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(603, 50)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(48, 13)
        Me.lblFechaHasta.TabIndex = 54
        Me.lblFechaHasta.Text = "- Hasta"
        '
        'lblAlbaranHasta
        '
        Me.lblAlbaranHasta.Location = New System.Drawing.Point(603, 28)
        Me.lblAlbaranHasta.Name = "lblAlbaranHasta"
        Me.lblAlbaranHasta.Size = New System.Drawing.Size(48, 13)
        Me.lblAlbaranHasta.TabIndex = 53
        Me.lblAlbaranHasta.Text = "- Hasta"
        '
        'lblFormato
        '
        Me.lblFormato.Location = New System.Drawing.Point(208, 26)
        Me.lblFormato.Name = "lblFormato"
        Me.lblFormato.Size = New System.Drawing.Size(54, 13)
        Me.lblFormato.TabIndex = 39
        Me.lblFormato.Tag = ""
        Me.lblFormato.Text = "Formato"
        '
        'cbxEDIFormato
        '
        cbxEDIFormato_DesignTimeLayout.LayoutString = resources.GetString("cbxEDIFormato_DesignTimeLayout.LayoutString")
        Me.cbxEDIFormato.DesignTimeLayout = cbxEDIFormato_DesignTimeLayout
        Me.cbxEDIFormato.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEDIFormato.Location = New System.Drawing.Point(280, 24)
        Me.cbxEDIFormato.Name = "cbxEDIFormato"
        Me.cbxEDIFormato.PrimaryDataFields = "IDEDIFormato"
        Me.cbxEDIFormato.SecondaryDataFields = "IDEDIFormato"
        Me.cbxEDIFormato.SelectedIndex = -1
        Me.cbxEDIFormato.SelectedItem = Nothing
        Me.cbxEDIFormato.Size = New System.Drawing.Size(100, 21)
        Me.cbxEDIFormato.TabIndex = 1
        '
        'lblGenerado
        '
        Me.lblGenerado.Location = New System.Drawing.Point(208, 50)
        Me.lblGenerado.Name = "lblGenerado"
        Me.lblGenerado.Size = New System.Drawing.Size(63, 13)
        Me.lblGenerado.TabIndex = 48
        Me.lblGenerado.Text = "Generado"
        '
        'cbxGenerado
        '
        cbxGenerado_DesignTimeLayout.LayoutString = resources.GetString("cbxGenerado_DesignTimeLayout.LayoutString")
        Me.cbxGenerado.DesignTimeLayout = cbxGenerado_DesignTimeLayout
        Me.cbxGenerado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxGenerado.Location = New System.Drawing.Point(280, 48)
        Me.cbxGenerado.Name = "cbxGenerado"
        Me.cbxGenerado.SelectedIndex = -1
        Me.cbxGenerado.SelectedItem = Nothing
        Me.cbxGenerado.Size = New System.Drawing.Size(100, 21)
        Me.cbxGenerado.TabIndex = 5
        '
        'lblContador
        '
        Me.lblContador.Location = New System.Drawing.Point(16, 50)
        Me.lblContador.Name = "lblContador"
        Me.lblContador.Size = New System.Drawing.Size(60, 13)
        Me.lblContador.TabIndex = 49
        Me.lblContador.Text = "Contador"
        '
        'AdvIDContador
        '
        Me.AdvIDContador.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDContador.EntityName = "EntidadContador"
        Me.AdvIDContador.Location = New System.Drawing.Point(80, 48)
        Me.AdvIDContador.Name = "AdvIDContador"
        Me.AdvIDContador.PrimaryDataFields = "IDContador"
        Me.AdvIDContador.SecondaryDataFields = "IDContador"
        Me.AdvIDContador.Size = New System.Drawing.Size(100, 23)
        Me.AdvIDContador.TabIndex = 4
        '
        'AdvIDAlbaranHasta
        '
        Me.AdvIDAlbaranHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDAlbaranHasta.DisplayField = "NAlbaran"
        Me.AdvIDAlbaranHasta.EntityName = "AlbaranVentaCabecera"
        Me.AdvIDAlbaranHasta.Location = New System.Drawing.Point(656, 24)
        Me.AdvIDAlbaranHasta.Name = "AdvIDAlbaranHasta"
        Me.AdvIDAlbaranHasta.PrimaryDataFields = "IDAlbaran"
        Me.AdvIDAlbaranHasta.SecondaryDataFields = "IDAlbaran"
        Me.AdvIDAlbaranHasta.Size = New System.Drawing.Size(100, 23)
        Me.AdvIDAlbaranHasta.TabIndex = 3
        '
        'lblAlbaranDesde
        '
        Me.lblAlbaranDesde.Location = New System.Drawing.Point(400, 27)
        Me.lblAlbaranDesde.Name = "lblAlbaranDesde"
        Me.lblAlbaranDesde.Size = New System.Drawing.Size(91, 13)
        Me.lblAlbaranDesde.TabIndex = 50
        Me.lblAlbaranDesde.Text = "Albarán Desde"
        '
        'AdvIDAlbaranDesde
        '
        Me.AdvIDAlbaranDesde.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDAlbaranDesde.DisplayField = "NAlbaran"
        Me.AdvIDAlbaranDesde.EntityName = "AlbaranVentaCabecera"
        Me.AdvIDAlbaranDesde.Location = New System.Drawing.Point(496, 24)
        Me.AdvIDAlbaranDesde.Name = "AdvIDAlbaranDesde"
        Me.AdvIDAlbaranDesde.PrimaryDataFields = "IDAlbaran"
        Me.AdvIDAlbaranDesde.SecondaryDataFields = "IDAlbaran"
        Me.AdvIDAlbaranDesde.Size = New System.Drawing.Size(100, 23)
        Me.AdvIDAlbaranDesde.TabIndex = 2
        '
        'cbxFechaHasta
        '
        Me.cbxFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHasta.Location = New System.Drawing.Point(656, 50)
        Me.cbxFechaHasta.Name = "cbxFechaHasta"
        Me.cbxFechaHasta.Size = New System.Drawing.Size(100, 21)
        Me.cbxFechaHasta.TabIndex = 7
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(400, 50)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblFechaDesde.TabIndex = 51
        Me.lblFechaDesde.Text = "Fecha Desde"
        '
        'cbxFechaDesde
        '
        Me.cbxFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaDesde.Location = New System.Drawing.Point(496, 50)
        Me.cbxFechaDesde.Name = "cbxFechaDesde"
        Me.cbxFechaDesde.Size = New System.Drawing.Size(100, 21)
        Me.cbxFechaDesde.TabIndex = 6
        '
        'lblCliente
        '
        Me.lblCliente.Location = New System.Drawing.Point(16, 24)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblCliente.TabIndex = 52
        Me.lblCliente.Text = "Cliente"
        '
        'AdvIDCliente
        '
        Me.AdvIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCliente.EntityName = "Cliente"
        Me.AdvIDCliente.Location = New System.Drawing.Point(80, 21)
        Me.AdvIDCliente.Name = "AdvIDCliente"
        Me.AdvIDCliente.PrimaryDataFields = "IDCliente"
        Me.AdvIDCliente.SecondaryDataFields = "IDCliente"
        Me.AdvIDCliente.Size = New System.Drawing.Size(100, 23)
        Me.AdvIDCliente.TabIndex = 0
        '
        'MntoPrintAVEDI
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(776, 509)
        Me.EntityName = "AlbaranVentaCabecera"
        Me.Name = "MntoPrintAVEDI"
        Me.Text = "MntoPrintAVEDIvb"
        Me.UseCheck = True
        Me.ViewName = "vFrmMntoPrintAVEDI"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cbxEDIFormato, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxGenerado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
