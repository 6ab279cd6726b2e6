<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoClienteDistribuidor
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
        Dim GridEX_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoClienteDistribuidor))
        Me.advIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblIDCliente = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDClienteDistribuidor = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblIDClienteDistribuidor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFecha = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFechaSep = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaD = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.cbxFechaH = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.cbxFechaHH = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.cbxFechaHD = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFechaSepH = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFechaH = New Cyrinex.Expertis.Engine.UI.Label()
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
        Me.FilterPanel.Controls.Add(Me.cbxFechaHH)
        Me.FilterPanel.Controls.Add(Me.cbxFechaHD)
        Me.FilterPanel.Controls.Add(Me.lblFechaSepH)
        Me.FilterPanel.Controls.Add(Me.lblFechaH)
        Me.FilterPanel.Controls.Add(Me.cbxFechaH)
        Me.FilterPanel.Controls.Add(Me.cbxFechaD)
        Me.FilterPanel.Controls.Add(Me.lblFechaSep)
        Me.FilterPanel.Controls.Add(Me.lblFecha)
        Me.FilterPanel.Controls.Add(Me.advIDClienteDistribuidor)
        Me.FilterPanel.Controls.Add(Me.lblIDClienteDistribuidor)
        Me.FilterPanel.Controls.Add(Me.advIDCliente)
        Me.FilterPanel.Controls.Add(Me.lblIDCliente)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 373)
        Me.FilterPanel.Size = New System.Drawing.Size(805, 80)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(805, 373)
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCliente", "Cliente", "IDCliente", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDCliente", "IDCliente"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCliente", "DescCliente")}), CType(Nothing, String)), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDClienteDistribuidor", "Cliente", "IDCliente", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDCliente", "IDClienteDistribuidor"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCliente", "DescClienteDistribuidor")}), CType(Nothing, String))})
        Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        GridEX_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEX_DesignTimeLayout
        Me.Grid.EntityName = "ClienteDistribuidor"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Size = New System.Drawing.Size(805, 373)
        Me.Grid.ViewName = "frmMntoClienteDistribuidor"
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
        Me.MainPanel.Size = New System.Drawing.Size(805, 453)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(805, 453)
        '
        'advIDCliente
        '
        Me.TryDataBinding(Me.advIDCliente, New System.Windows.Forms.Binding("Text", Me, "IDCliente", True))
        Me.advIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advIDCliente.EntityName = "Cliente"
        Me.advIDCliente.Location = New System.Drawing.Point(99, 20)
        Me.advIDCliente.Name = "advIDCliente"
        Me.advIDCliente.SecondaryDataFields = "IDCliente"
        Me.advIDCliente.Size = New System.Drawing.Size(121, 23)
        Me.advIDCliente.TabIndex = 0
        '
        'lblIDCliente
        '
        Me.lblIDCliente.Location = New System.Drawing.Point(21, 25)
        Me.lblIDCliente.Name = "lblIDCliente"
        Me.lblIDCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblIDCliente.TabIndex = 1
        Me.lblIDCliente.Text = "Cliente"
        '
        'advIDClienteDistribuidor
        '
        Me.advIDClienteDistribuidor.DisabledBackColor = System.Drawing.Color.White
        Me.advIDClienteDistribuidor.EntityName = "Cliente"
        Me.advIDClienteDistribuidor.Location = New System.Drawing.Point(99, 49)
        Me.advIDClienteDistribuidor.Name = "advIDClienteDistribuidor"
        Me.advIDClienteDistribuidor.SecondaryDataFields = "IDCliente"
        Me.advIDClienteDistribuidor.Size = New System.Drawing.Size(121, 23)
        Me.advIDClienteDistribuidor.TabIndex = 2
        '
        'lblIDClienteDistribuidor
        '
        Me.lblIDClienteDistribuidor.Location = New System.Drawing.Point(21, 54)
        Me.lblIDClienteDistribuidor.Name = "lblIDClienteDistribuidor"
        Me.lblIDClienteDistribuidor.Size = New System.Drawing.Size(73, 13)
        Me.lblIDClienteDistribuidor.TabIndex = 3
        Me.lblIDClienteDistribuidor.Text = "Distribuidor"
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(512, 20)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(80, 13)
        Me.lblFecha.TabIndex = 4
        Me.lblFecha.Text = "Fecha Desde"
        '
        'lblFechaSep
        '
        Me.lblFechaSep.Location = New System.Drawing.Point(678, 19)
        Me.lblFechaSep.Name = "lblFechaSep"
        Me.lblFechaSep.Size = New System.Drawing.Size(12, 13)
        Me.lblFechaSep.TabIndex = 5
        Me.lblFechaSep.Text = "-"
        '
        'cbxFechaD
        '
        Me.cbxFechaD.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaD.Location = New System.Drawing.Point(603, 16)
        Me.cbxFechaD.Name = "cbxFechaD"
        Me.cbxFechaD.Size = New System.Drawing.Size(71, 21)
        Me.cbxFechaD.TabIndex = 6
        '
        'cbxFechaH
        '
        Me.cbxFechaH.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaH.Location = New System.Drawing.Point(696, 16)
        Me.cbxFechaH.Name = "cbxFechaH"
        Me.cbxFechaH.Size = New System.Drawing.Size(71, 21)
        Me.cbxFechaH.TabIndex = 7
        '
        'cbxFechaHH
        '
        Me.cbxFechaHH.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHH.Location = New System.Drawing.Point(696, 49)
        Me.cbxFechaHH.Name = "cbxFechaHH"
        Me.cbxFechaHH.Size = New System.Drawing.Size(71, 21)
        Me.cbxFechaHH.TabIndex = 11
        '
        'cbxFechaHD
        '
        Me.cbxFechaHD.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHD.Location = New System.Drawing.Point(603, 49)
        Me.cbxFechaHD.Name = "cbxFechaHD"
        Me.cbxFechaHD.Size = New System.Drawing.Size(71, 21)
        Me.cbxFechaHD.TabIndex = 10
        '
        'lblFechaSepH
        '
        Me.lblFechaSepH.Location = New System.Drawing.Point(678, 52)
        Me.lblFechaSepH.Name = "lblFechaSepH"
        Me.lblFechaSepH.Size = New System.Drawing.Size(12, 13)
        Me.lblFechaSepH.TabIndex = 9
        Me.lblFechaSepH.Text = "-"
        '
        'lblFechaH
        '
        Me.lblFechaH.Location = New System.Drawing.Point(512, 53)
        Me.lblFechaH.Name = "lblFechaH"
        Me.lblFechaH.Size = New System.Drawing.Size(76, 13)
        Me.lblFechaH.TabIndex = 8
        Me.lblFechaH.Text = "Fecha Hasta"
        '
        'MntoClienteDistribuidor
        '
        Me.AllowUpdate = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(813, 541)
        Me.EntityName = "ClienteDistribuidor"
        Me.Name = "MntoClienteDistribuidor"
        Me.Text = "Mantenimiento Cliente - Distribuidor"
        Me.ViewName = "frmMntoClienteDistribuidor"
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
    Public WithEvents advIDCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblIDCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents advIDClienteDistribuidor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblIDClienteDistribuidor As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxFechaH As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents cbxFechaD As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblFechaSep As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFecha As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxFechaHH As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents cbxFechaHD As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblFechaSepH As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFechaH As Cyrinex.Expertis.Engine.UI.Label

End Class
