<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIHistoricoRiesgoCliente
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
    Me.components = New System.ComponentModel.Container
  Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
  Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIHistoricoRiesgoCliente))
  Me.AdvIdCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
  Me.lblCliente = New Cyrinex.Expertis.Engine.UI.Label
  Me.advIDAseguradora = New Cyrinex.Expertis.Engine.UI.AdvSearch
  Me.lblIDAseguradora = New Cyrinex.Expertis.Engine.UI.Label
  Me.advIDTipoModificacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
  Me.lblIDTipoModificacion = New Cyrinex.Expertis.Engine.UI.Label
  Me.advIDMotivoNoAsegurado = New Cyrinex.Expertis.Engine.UI.AdvSearch
  Me.lblIDMotivoNoAsegurado = New Cyrinex.Expertis.Engine.UI.Label
  Me.clbFechaSolicitudD = New Cyrinex.Expertis.Engine.UI.CalendarBox
  Me.lblFechaSolicitud = New Cyrinex.Expertis.Engine.UI.Label
  Me.clbFechaSolicitudH = New Cyrinex.Expertis.Engine.UI.CalendarBox
  Me.lblFechaSolicitud1 = New Cyrinex.Expertis.Engine.UI.Label
  Me.clbFechaConcedidoD = New Cyrinex.Expertis.Engine.UI.CalendarBox
  Me.lblFechaConcedido = New Cyrinex.Expertis.Engine.UI.Label
  Me.clbFechaConcedidoH = New Cyrinex.Expertis.Engine.UI.CalendarBox
  Me.lblFechaConcedido1 = New Cyrinex.Expertis.Engine.UI.Label
  Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
  Me.lblCIF = New Cyrinex.Expertis.Engine.UI.Label
  Me.txtCIF = New Cyrinex.Expertis.Engine.UI.TextBox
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
  Me.FilterPanel.Controls.Add(Me.txtCIF)
  Me.FilterPanel.Controls.Add(Me.lblCIF)
  Me.FilterPanel.Controls.Add(Me.clbFechaConcedidoH)
  Me.FilterPanel.Controls.Add(Me.lblFechaConcedido1)
  Me.FilterPanel.Controls.Add(Me.clbFechaConcedidoD)
  Me.FilterPanel.Controls.Add(Me.lblFechaConcedido)
  Me.FilterPanel.Controls.Add(Me.clbFechaSolicitudH)
  Me.FilterPanel.Controls.Add(Me.lblFechaSolicitud1)
  Me.FilterPanel.Controls.Add(Me.clbFechaSolicitudD)
  Me.FilterPanel.Controls.Add(Me.lblFechaSolicitud)
  Me.FilterPanel.Controls.Add(Me.advIDMotivoNoAsegurado)
  Me.FilterPanel.Controls.Add(Me.lblIDMotivoNoAsegurado)
  Me.FilterPanel.Controls.Add(Me.advIDTipoModificacion)
  Me.FilterPanel.Controls.Add(Me.lblIDTipoModificacion)
  Me.FilterPanel.Controls.Add(Me.advIDAseguradora)
  Me.FilterPanel.Controls.Add(Me.lblIDAseguradora)
  Me.FilterPanel.Controls.Add(Me.lblCliente)
  Me.FilterPanel.Controls.Add(Me.AdvIdCliente)
  Me.FilterPanel.Location = New System.Drawing.Point(0, 488)
  Me.FilterPanel.Size = New System.Drawing.Size(880, 91)
  '
  'CIMntoGridPanel
  '
  Me.CIMntoGridPanel.Size = New System.Drawing.Size(880, 488)
  '
  'Grid
  '
  Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAseguradora", "Aseguradora", "IDAseguradora", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescAseguradora", "DescAseguradora"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("NumPoliza", "NumPoliza")}), "tbMaestroAseguradora"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDMotivoNoAsegurado", "MotivoNoAsegurado", "IDMotivo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescMotivo", "DescMotivo")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipoModificacion", "TipoModificacionRiesgo", "IDTipoModificacion", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescTipoModificacion", "DescTipoModificacion")}))})
  Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
  Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
  Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
  GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
  Me.Grid.DesignTimeLayout = GridEXLayout1
  Me.Grid.EntityName = "HistoricoRiesgoCliente"
  Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
  Me.Grid.ImageList = Me.ImageList1
  Me.Grid.KeyField = "ID"
  Me.Grid.PrimaryDataFields = "ID"
  Me.Grid.SecondaryDataFields = "ID"
  Me.Grid.Size = New System.Drawing.Size(880, 488)
  Me.Grid.ViewName = "CIHistoricoRiesgoCliente"
  '
  'Toolbar
  '
  Me.Toolbar.Size = New System.Drawing.Size(316, 28)
  '
  'Menubar
  '
  Me.Menubar.Location = New System.Drawing.Point(0, 28)
  '
  'MainPanel
  '
  Me.MainPanel.Size = New System.Drawing.Size(880, 579)
  '
  'MainPanelCIMntoContainer
  '
  Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(880, 579)
  '
  'AdvIdCliente
  '
  Me.AdvIdCliente.DisabledBackColor = System.Drawing.Color.White
  Me.AdvIdCliente.EntityName = "Cliente"
  Me.AdvIdCliente.Location = New System.Drawing.Point(85, 19)
  Me.AdvIdCliente.Name = "AdvIdCliente"
  Me.AdvIdCliente.SecondaryDataFields = "IDCliente"
  Me.AdvIdCliente.Size = New System.Drawing.Size(100, 23)
  Me.AdvIdCliente.TabIndex = 0
  '
  'lblCliente
  '
  Me.lblCliente.Location = New System.Drawing.Point(7, 24)
  Me.lblCliente.Name = "lblCliente"
  Me.lblCliente.Size = New System.Drawing.Size(47, 13)
  Me.lblCliente.TabIndex = 1
  Me.lblCliente.Text = "Cliente"
  '
  'advIDAseguradora
  '
  Me.TryDataBinding(Me.advIDAseguradora, New System.Windows.Forms.Binding("Text", Me, "IDAseguradora", True))
  Me.advIDAseguradora.DisabledBackColor = System.Drawing.Color.White
  Me.advIDAseguradora.EntityName = "Aseguradora"
  Me.advIDAseguradora.Location = New System.Drawing.Point(85, 56)
  Me.advIDAseguradora.Name = "advIDAseguradora"
  Me.advIDAseguradora.PrimaryDataFields = "IDAseguradora"
  Me.advIDAseguradora.SecondaryDataFields = "IDAseguradora"
  Me.advIDAseguradora.Size = New System.Drawing.Size(100, 23)
  Me.advIDAseguradora.TabIndex = 2
  '
  'lblIDAseguradora
  '
  Me.lblIDAseguradora.Location = New System.Drawing.Point(5, 61)
  Me.lblIDAseguradora.Name = "lblIDAseguradora"
  Me.lblIDAseguradora.Size = New System.Drawing.Size(80, 13)
  Me.lblIDAseguradora.TabIndex = 3
  Me.lblIDAseguradora.Text = "Aseguradora"
  '
  'advIDTipoModificacion
  '
  Me.TryDataBinding(Me.advIDTipoModificacion, New System.Windows.Forms.Binding("Text", Me, "IDTipoModificacion", True))
  Me.advIDTipoModificacion.DisabledBackColor = System.Drawing.Color.White
  Me.advIDTipoModificacion.EntityName = "TipoModificacionRiesgo"
  Me.advIDTipoModificacion.Location = New System.Drawing.Point(452, 19)
  Me.advIDTipoModificacion.Name = "advIDTipoModificacion"
  Me.advIDTipoModificacion.PrimaryDataFields = "IDTipoModificacion"
  Me.advIDTipoModificacion.SecondaryDataFields = "IDTipoModificacion"
  Me.advIDTipoModificacion.Size = New System.Drawing.Size(100, 23)
  Me.advIDTipoModificacion.TabIndex = 4
  '
  'lblIDTipoModificacion
  '
  Me.lblIDTipoModificacion.Location = New System.Drawing.Point(345, 24)
  Me.lblIDTipoModificacion.Name = "lblIDTipoModificacion"
  Me.lblIDTipoModificacion.Size = New System.Drawing.Size(104, 13)
  Me.lblIDTipoModificacion.TabIndex = 5
  Me.lblIDTipoModificacion.Text = "Tipo Modificación"
  '
  'advIDMotivoNoAsegurado
  '
  Me.TryDataBinding(Me.advIDMotivoNoAsegurado, New System.Windows.Forms.Binding("Text", Me, "IDMotivoNoAsegurado", True))
  Me.advIDMotivoNoAsegurado.DisabledBackColor = System.Drawing.Color.White
  Me.advIDMotivoNoAsegurado.EntityName = "MotivoNoAsegurado"
  Me.advIDMotivoNoAsegurado.Location = New System.Drawing.Point(452, 56)
  Me.advIDMotivoNoAsegurado.Name = "advIDMotivoNoAsegurado"
  Me.advIDMotivoNoAsegurado.PrimaryDataFields = "IDMotivoNoAsegurado"
  Me.advIDMotivoNoAsegurado.SecondaryDataFields = "IDMotivo"
  Me.advIDMotivoNoAsegurado.Size = New System.Drawing.Size(100, 23)
  Me.advIDMotivoNoAsegurado.TabIndex = 6
  '
  'lblIDMotivoNoAsegurado
  '
  Me.lblIDMotivoNoAsegurado.Location = New System.Drawing.Point(345, 61)
  Me.lblIDMotivoNoAsegurado.Name = "lblIDMotivoNoAsegurado"
  Me.lblIDMotivoNoAsegurado.Size = New System.Drawing.Size(99, 13)
  Me.lblIDMotivoNoAsegurado.TabIndex = 7
  Me.lblIDMotivoNoAsegurado.Text = "Motivo No Aseg."
  '
  'clbFechaSolicitudD
  '
  Me.TryDataBinding(Me.clbFechaSolicitudD, New System.Windows.Forms.Binding("BindableValue", Me, "FechaSolicitud", True))
  Me.clbFechaSolicitudD.DisabledBackColor = System.Drawing.Color.White
  Me.clbFechaSolicitudD.Location = New System.Drawing.Point(666, 19)
  Me.clbFechaSolicitudD.Name = "clbFechaSolicitudD"
  Me.clbFechaSolicitudD.Size = New System.Drawing.Size(91, 21)
  Me.clbFechaSolicitudD.TabIndex = 8
  '
  'lblFechaSolicitud
  '
  Me.lblFechaSolicitud.Location = New System.Drawing.Point(558, 24)
  Me.lblFechaSolicitud.Name = "lblFechaSolicitud"
  Me.lblFechaSolicitud.Size = New System.Drawing.Size(92, 13)
  Me.lblFechaSolicitud.TabIndex = 9
  Me.lblFechaSolicitud.Text = "Fecha Solicitud"
  '
  'clbFechaSolicitudH
  '
  Me.clbFechaSolicitudH.DisabledBackColor = System.Drawing.Color.White
  Me.clbFechaSolicitudH.Location = New System.Drawing.Point(781, 19)
  Me.clbFechaSolicitudH.Name = "clbFechaSolicitudH"
  Me.clbFechaSolicitudH.Size = New System.Drawing.Size(91, 21)
  Me.clbFechaSolicitudH.TabIndex = 10
  '
  'lblFechaSolicitud1
  '
  Me.lblFechaSolicitud1.Location = New System.Drawing.Point(760, 24)
  Me.lblFechaSolicitud1.Name = "lblFechaSolicitud1"
  Me.lblFechaSolicitud1.Size = New System.Drawing.Size(20, 13)
  Me.lblFechaSolicitud1.TabIndex = 11
  Me.lblFechaSolicitud1.Text = " - "
  '
  'clbFechaConcedidoD
  '
  Me.TryDataBinding(Me.clbFechaConcedidoD, New System.Windows.Forms.Binding("BindableValue", Me, "FechaConcedido", True))
  Me.clbFechaConcedidoD.DisabledBackColor = System.Drawing.Color.White
  Me.clbFechaConcedidoD.Location = New System.Drawing.Point(666, 56)
  Me.clbFechaConcedidoD.Name = "clbFechaConcedidoD"
  Me.clbFechaConcedidoD.Size = New System.Drawing.Size(91, 21)
  Me.clbFechaConcedidoD.TabIndex = 12
  '
  'lblFechaConcedido
  '
  Me.lblFechaConcedido.Location = New System.Drawing.Point(558, 61)
  Me.lblFechaConcedido.Name = "lblFechaConcedido"
  Me.lblFechaConcedido.Size = New System.Drawing.Size(104, 13)
  Me.lblFechaConcedido.TabIndex = 13
  Me.lblFechaConcedido.Text = "Fecha Concedido"
  '
  'clbFechaConcedidoH
  '
  Me.TryDataBinding(Me.clbFechaConcedidoH, New System.Windows.Forms.Binding("BindableValue", Me, "FechaConcedido", True))
  Me.clbFechaConcedidoH.DisabledBackColor = System.Drawing.Color.White
  Me.clbFechaConcedidoH.Location = New System.Drawing.Point(781, 56)
  Me.clbFechaConcedidoH.Name = "clbFechaConcedidoH"
  Me.clbFechaConcedidoH.Size = New System.Drawing.Size(91, 21)
  Me.clbFechaConcedidoH.TabIndex = 14
  '
  'lblFechaConcedido1
  '
  Me.lblFechaConcedido1.Location = New System.Drawing.Point(760, 61)
  Me.lblFechaConcedido1.Name = "lblFechaConcedido1"
  Me.lblFechaConcedido1.Size = New System.Drawing.Size(20, 13)
  Me.lblFechaConcedido1.TabIndex = 15
  Me.lblFechaConcedido1.Text = " - "
  '
  'ImageList1
  '
  Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
  Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
  Me.ImageList1.Images.SetKeyName(0, "document_edit.ico")
  '
  'lblCIF
  '
  Me.lblCIF.Location = New System.Drawing.Point(191, 24)
  Me.lblCIF.Name = "lblCIF"
  Me.lblCIF.Size = New System.Drawing.Size(39, 13)
  Me.lblCIF.TabIndex = 16
  Me.lblCIF.Text = "C.I.F."
  '
  'txtCIF
  '
  Me.txtCIF.DisabledBackColor = System.Drawing.Color.White
  Me.txtCIF.Location = New System.Drawing.Point(229, 19)
  Me.txtCIF.Name = "txtCIF"
  Me.txtCIF.Size = New System.Drawing.Size(110, 21)
  Me.txtCIF.TabIndex = 1
  '
  'CIHistoricoRiesgoCliente
  '
  Me.AllowUpdate = True
  Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
  Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
  Me.ClientSize = New System.Drawing.Size(888, 667)
  Me.EntityName = "HistoricoRiesgoCliente"
  Me.KeyField = "ID"
  Me.Name = "CIHistoricoRiesgoCliente"
  Me.Text = "Histórico Riesgo de Cliente"
  Me.ViewName = "CIHistoricoRiesgoCliente"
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

  Friend WithEvents lblCliente As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents AdvIdCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents advIDMotivoNoAsegurado As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents lblIDMotivoNoAsegurado As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents advIDTipoModificacion As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents lblIDTipoModificacion As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents advIDAseguradora As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents lblIDAseguradora As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents clbFechaConcedidoH As Cyrinex.Expertis.Engine.UI.CalendarBox
  Friend WithEvents lblFechaConcedido1 As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents clbFechaConcedidoD As Cyrinex.Expertis.Engine.UI.CalendarBox
  Friend WithEvents lblFechaConcedido As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents clbFechaSolicitudH As Cyrinex.Expertis.Engine.UI.CalendarBox
  Friend WithEvents lblFechaSolicitud1 As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents clbFechaSolicitudD As Cyrinex.Expertis.Engine.UI.CalendarBox
  Friend WithEvents lblFechaSolicitud As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
  Friend WithEvents lblCIF As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents txtCIF As Cyrinex.Expertis.Engine.UI.TextBox

End Class
