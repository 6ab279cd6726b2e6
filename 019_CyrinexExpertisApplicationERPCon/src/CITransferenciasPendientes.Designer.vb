<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CITransferenciasPendientes
    Inherits Expertis.Engine.UI.CIMnto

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
        Dim cbxEstadoStock1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cbxEstadoStock2_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CITransferenciasPendientes))
        Me.lblSolicitud = New Expertis.Engine.UI.Label()
        Me.lblAlmacen = New Expertis.Engine.UI.Label()
        Me.advSolicitud = New Expertis.Engine.UI.AdvSearch()
        Me.advAlmacen = New Expertis.Engine.UI.AdvSearch()
        Me.lblFechaDesde = New Expertis.Engine.UI.Label()
        Me.lblFechaHasta = New Expertis.Engine.UI.Label()
        Me.clbFechaDesde = New Expertis.Engine.UI.CalendarBox()
        Me.clbFechaHasta = New Expertis.Engine.UI.CalendarBox()
        Me.cbxEstadoStock1 = New Expertis.Engine.UI.ComboBox()
        Me.lblEstadoLinea1 = New Expertis.Engine.UI.Label()
        Me.lblCentroGestion = New Expertis.Engine.UI.Label()
        Me.lblEstadoLinea2 = New Expertis.Engine.UI.Label()
        Me.cbxEstadoStock2 = New Expertis.Engine.UI.ComboBox()
        Me.advCentroGestion = New Expertis.Engine.UI.AdvSearch()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cbxEstadoStock1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxEstadoStock2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.advCentroGestion)
        Me.FilterPanel.Controls.Add(Me.lblEstadoLinea2)
        Me.FilterPanel.Controls.Add(Me.cbxEstadoStock2)
        Me.FilterPanel.Controls.Add(Me.lblCentroGestion)
        Me.FilterPanel.Controls.Add(Me.lblEstadoLinea1)
        Me.FilterPanel.Controls.Add(Me.cbxEstadoStock1)
        Me.FilterPanel.Controls.Add(Me.clbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.clbFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.advAlmacen)
        Me.FilterPanel.Controls.Add(Me.advSolicitud)
        Me.FilterPanel.Controls.Add(Me.lblAlmacen)
        Me.FilterPanel.Controls.Add(Me.lblSolicitud)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 351)
        Me.FilterPanel.Size = New System.Drawing.Size(739, 106)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(739, 351)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "RecepcionTransferenciaLinea"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.SecondaryDataFields = "IdSolicitudLinea"
        Me.Grid.Size = New System.Drawing.Size(739, 351)
        Me.Grid.ViewName = "vAlbaranTransferenciaLinea"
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
        Me.MainPanel.Size = New System.Drawing.Size(739, 457)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(739, 457)
        '
        'lblSolicitud
        '
        Me.lblSolicitud.Location = New System.Drawing.Point(8, 26)
        Me.lblSolicitud.Name = "lblSolicitud"
        Me.lblSolicitud.Size = New System.Drawing.Size(55, 13)
        Me.lblSolicitud.TabIndex = 0
        Me.lblSolicitud.Text = "Solicitud"
        '
        'lblAlmacen
        '
        Me.lblAlmacen.Location = New System.Drawing.Point(8, 53)
        Me.lblAlmacen.Name = "lblAlmacen"
        Me.lblAlmacen.Size = New System.Drawing.Size(101, 13)
        Me.lblAlmacen.TabIndex = 2
        Me.lblAlmacen.Text = "Almacén destino"
        '
        'advSolicitud
        '
        Me.advSolicitud.DisabledBackColor = System.Drawing.Color.White
        Me.advSolicitud.DisplayField = "NSolicitud"
        Me.advSolicitud.EntityName = "SolicitudTransferenciaCabecera"
        Me.advSolicitud.Location = New System.Drawing.Point(122, 20)
        Me.advSolicitud.Name = "advSolicitud"
        Me.advSolicitud.SecondaryDataFields = "IDSolicitud"
        Me.advSolicitud.Size = New System.Drawing.Size(110, 23)
        Me.advSolicitud.TabIndex = 1
        '
        'advAlmacen
        '
        Me.advAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.advAlmacen.EntityName = "Almacen"
        Me.advAlmacen.Location = New System.Drawing.Point(122, 47)
        Me.advAlmacen.Name = "advAlmacen"
        Me.advAlmacen.SecondaryDataFields = "IDAlmacen"
        Me.advAlmacen.Size = New System.Drawing.Size(110, 23)
        Me.advAlmacen.TabIndex = 2
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(247, 53)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(87, 13)
        Me.lblFechaDesde.TabIndex = 10
        Me.lblFechaDesde.Text = "F. Prevista >="
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(488, 53)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(87, 13)
        Me.lblFechaHasta.TabIndex = 12
        Me.lblFechaHasta.Text = "F. Prevista <="
        '
        'clbFechaDesde
        '
        Me.clbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaDesde.Location = New System.Drawing.Point(358, 49)
        Me.clbFechaDesde.Name = "clbFechaDesde"
        Me.clbFechaDesde.Size = New System.Drawing.Size(110, 21)
        Me.clbFechaDesde.TabIndex = 6
        '
        'clbFechaHasta
        '
        Me.clbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaHasta.Location = New System.Drawing.Point(595, 49)
        Me.clbFechaHasta.Name = "clbFechaHasta"
        Me.clbFechaHasta.Size = New System.Drawing.Size(110, 21)
        Me.clbFechaHasta.TabIndex = 7
        '
        'cbxEstadoStock1
        '
        cbxEstadoStock1_DesignTimeLayout.LayoutString = resources.GetString("cbxEstadoStock1_DesignTimeLayout.LayoutString")
        Me.cbxEstadoStock1.DesignTimeLayout = cbxEstadoStock1_DesignTimeLayout
        Me.cbxEstadoStock1.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEstadoStock1.Location = New System.Drawing.Point(358, 22)
        Me.cbxEstadoStock1.Name = "cbxEstadoStock1"
        Me.cbxEstadoStock1.SelectedIndex = -1
        Me.cbxEstadoStock1.SelectedItem = Nothing
        Me.cbxEstadoStock1.Size = New System.Drawing.Size(110, 21)
        Me.cbxEstadoStock1.TabIndex = 4
        '
        'lblEstadoLinea1
        '
        Me.lblEstadoLinea1.Location = New System.Drawing.Point(247, 26)
        Me.lblEstadoLinea1.Name = "lblEstadoLinea1"
        Me.lblEstadoLinea1.Size = New System.Drawing.Size(98, 13)
        Me.lblEstadoLinea1.TabIndex = 6
        Me.lblEstadoLinea1.Text = "Estado línea <>"
        '
        'lblCentroGestion
        '
        Me.lblCentroGestion.Location = New System.Drawing.Point(8, 78)
        Me.lblCentroGestion.Name = "lblCentroGestion"
        Me.lblCentroGestion.Size = New System.Drawing.Size(112, 13)
        Me.lblCentroGestion.TabIndex = 4
        Me.lblCentroGestion.Text = "C. Gestión destino"
        '
        'lblEstadoLinea2
        '
        Me.lblEstadoLinea2.Location = New System.Drawing.Point(488, 26)
        Me.lblEstadoLinea2.Name = "lblEstadoLinea2"
        Me.lblEstadoLinea2.Size = New System.Drawing.Size(98, 13)
        Me.lblEstadoLinea2.TabIndex = 8
        Me.lblEstadoLinea2.Text = "Estado línea <>"
        '
        'cbxEstadoStock2
        '
        cbxEstadoStock2_DesignTimeLayout.LayoutString = resources.GetString("cbxEstadoStock2_DesignTimeLayout.LayoutString")
        Me.cbxEstadoStock2.DesignTimeLayout = cbxEstadoStock2_DesignTimeLayout
        Me.cbxEstadoStock2.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEstadoStock2.Location = New System.Drawing.Point(595, 22)
        Me.cbxEstadoStock2.Name = "cbxEstadoStock2"
        Me.cbxEstadoStock2.SelectedIndex = -1
        Me.cbxEstadoStock2.SelectedItem = Nothing
        Me.cbxEstadoStock2.Size = New System.Drawing.Size(110, 21)
        Me.cbxEstadoStock2.TabIndex = 5
        '
        'advCentroGestion
        '
        Me.advCentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.advCentroGestion.EntityName = "CentroGestion"
        Me.advCentroGestion.Location = New System.Drawing.Point(122, 73)
        Me.advCentroGestion.Name = "advCentroGestion"
        Me.advCentroGestion.SecondaryDataFields = "IDCentroGestion"
        Me.advCentroGestion.Size = New System.Drawing.Size(110, 23)
        Me.advCentroGestion.TabIndex = 3
        '
        'CITransferenciasPendientes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(747, 545)
        Me.EntityName = "RecepcionTransferenciaLinea"
        Me.Name = "CITransferenciasPendientes"
        Me.Text = "Transferencias Pendientes de Actualizar"
        Me.ViewName = "vAlbaranTransferenciaLinea"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cbxEstadoStock1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxEstadoStock2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblFechaHasta As Expertis.Engine.UI.Label
    Friend WithEvents lblFechaDesde As Expertis.Engine.UI.Label
    Friend WithEvents advAlmacen As Expertis.Engine.UI.AdvSearch
    Friend WithEvents advSolicitud As Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblAlmacen As Expertis.Engine.UI.Label
    Friend WithEvents lblSolicitud As Expertis.Engine.UI.Label
    Friend WithEvents clbFechaHasta As Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaDesde As Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblEstadoLinea1 As Expertis.Engine.UI.Label
    Friend WithEvents cbxEstadoStock1 As Expertis.Engine.UI.ComboBox
    Friend WithEvents advCentroGestion As Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblEstadoLinea2 As Expertis.Engine.UI.Label
    Friend WithEvents cbxEstadoStock2 As Expertis.Engine.UI.ComboBox
    Friend WithEvents lblCentroGestion As Expertis.Engine.UI.Label
End Class
