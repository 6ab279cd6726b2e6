Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIRentabilidad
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
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboRentabilidadPor_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboClasificacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIRentabilidad))
        Me.lblSeparador = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboRentabilidadPor = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblRentabilidadPor = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaH = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaD = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlTotales = New Cyrinex.Expertis.Engine.UI.Panel
        Me.nbxRentabilidadMedia = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblRentabilidadMedia = New Cyrinex.Expertis.Engine.UI.Label
        Me.nbxTotalIngresoMinGasto = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalIngresoMinGasto = New Cyrinex.Expertis.Engine.UI.Label
        Me.nbxTotalGasto = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalGasto = New Cyrinex.Expertis.Engine.UI.Label
        Me.nbxTotalIngreso = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalIngreso = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboClasificacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblClasificacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cboRentabilidadPor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTotales.suspendlayout()
        CType(Me.cboClasificacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cboClasificacion)
        Me.FilterPanel.Controls.Add(Me.lblClasificacion)
        Me.FilterPanel.Controls.Add(Me.lblSeparador)
        Me.FilterPanel.Controls.Add(Me.cboRentabilidadPor)
        Me.FilterPanel.Controls.Add(Me.lblRentabilidadPor)
        Me.FilterPanel.Controls.Add(Me.cbxFechaH)
        Me.FilterPanel.Controls.Add(Me.cbxFechaD)
        Me.FilterPanel.Controls.Add(Me.lblFecha)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 354)
        Me.FilterPanel.Size = New System.Drawing.Size(851, 62)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.pnlTotales)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(851, 354)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.pnlTotales, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "PartidaImputacion"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Hierarchical = True
        Me.Grid.Size = New System.Drawing.Size(851, 272)
        Me.Grid.ViewName = "tbPartidaImputacion"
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
        Me.MainPanel.Size = New System.Drawing.Size(851, 416)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(851, 416)
        '
        'lblSeparador
        '
        Me.lblSeparador.Location = New System.Drawing.Point(125, 34)
        Me.lblSeparador.Name = "lblSeparador"
        Me.lblSeparador.Size = New System.Drawing.Size(12, 13)
        Me.lblSeparador.TabIndex = 11
        Me.lblSeparador.Text = "-"
        '
        'cboRentabilidadPor
        '
        cboRentabilidadPor_DesignTimeLayout.LayoutString = resources.GetString("cboRentabilidadPor_DesignTimeLayout.LayoutString")
        Me.cboRentabilidadPor.DesignTimeLayout = cboRentabilidadPor_DesignTimeLayout
        Me.cboRentabilidadPor.DisabledBackColor = System.Drawing.Color.White
        Me.cboRentabilidadPor.DisplayMember = "Text"
        Me.cboRentabilidadPor.Location = New System.Drawing.Point(718, 15)
        Me.cboRentabilidadPor.Name = "cboRentabilidadPor"
        Me.cboRentabilidadPor.SelectedIndex = -1
        Me.cboRentabilidadPor.SelectedItem = Nothing
        Me.cboRentabilidadPor.Size = New System.Drawing.Size(125, 21)
        Me.cboRentabilidadPor.TabIndex = 9
        Me.cboRentabilidadPor.ValueMember = "Value"
        '
        'lblRentabilidadPor
        '
        Me.lblRentabilidadPor.Location = New System.Drawing.Point(612, 19)
        Me.lblRentabilidadPor.Name = "lblRentabilidadPor"
        Me.lblRentabilidadPor.Size = New System.Drawing.Size(100, 13)
        Me.lblRentabilidadPor.TabIndex = 10
        Me.lblRentabilidadPor.Text = "Rentabilidad Por"
        '
        'cbxFechaH
        '
        Me.cbxFechaH.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaH.Location = New System.Drawing.Point(142, 30)
        Me.cbxFechaH.Name = "cbxFechaH"
        Me.cbxFechaH.Size = New System.Drawing.Size(67, 21)
        Me.cbxFechaH.TabIndex = 8
        '
        'cbxFechaD
        '
        Me.cbxFechaD.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaD.Location = New System.Drawing.Point(53, 30)
        Me.cbxFechaD.Name = "cbxFechaD"
        Me.cbxFechaD.Size = New System.Drawing.Size(67, 21)
        Me.cbxFechaD.TabIndex = 6
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(5, 34)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(40, 13)
        Me.lblFecha.TabIndex = 7
        Me.lblFecha.Text = "Fecha"
        '
        'pnlTotales
        '
        Me.pnlTotales.Controls.Add(Me.nbxRentabilidadMedia)
        Me.pnlTotales.Controls.Add(Me.lblRentabilidadMedia)
        Me.pnlTotales.Controls.Add(Me.nbxTotalIngresoMinGasto)
        Me.pnlTotales.Controls.Add(Me.lblTotalIngresoMinGasto)
        Me.pnlTotales.Controls.Add(Me.nbxTotalGasto)
        Me.pnlTotales.Controls.Add(Me.lblTotalGasto)
        Me.pnlTotales.Controls.Add(Me.nbxTotalIngreso)
        Me.pnlTotales.Controls.Add(Me.lblTotalIngreso)
        Me.pnlTotales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTotales.Location = New System.Drawing.Point(0, 272)
        Me.pnlTotales.Name = "pnlTotales"
        Me.pnlTotales.Size = New System.Drawing.Size(851, 82)
        Me.pnlTotales.TabIndex = 1
        '
        'nbxRentabilidadMedia
        '
        Me.nbxRentabilidadMedia.DisabledBackColor = System.Drawing.Color.White
        Me.nbxRentabilidadMedia.Enabled = False
        Me.nbxRentabilidadMedia.Location = New System.Drawing.Point(420, 50)
        Me.nbxRentabilidadMedia.Name = "nbxRentabilidadMedia"
        Me.nbxRentabilidadMedia.Size = New System.Drawing.Size(100, 21)
        Me.nbxRentabilidadMedia.TabIndex = 15
        '
        'lblRentabilidadMedia
        '
        Me.lblRentabilidadMedia.Location = New System.Drawing.Point(290, 54)
        Me.lblRentabilidadMedia.Name = "lblRentabilidadMedia"
        Me.lblRentabilidadMedia.Size = New System.Drawing.Size(114, 13)
        Me.lblRentabilidadMedia.TabIndex = 14
        Me.lblRentabilidadMedia.Text = "Rentabilidad Media"
        '
        'nbxTotalIngresoMinGasto
        '
        Me.nbxTotalIngresoMinGasto.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalIngresoMinGasto.Enabled = False
        Me.nbxTotalIngresoMinGasto.Location = New System.Drawing.Point(742, 54)
        Me.nbxTotalIngresoMinGasto.Name = "nbxTotalIngresoMinGasto"
        Me.nbxTotalIngresoMinGasto.Size = New System.Drawing.Size(100, 21)
        Me.nbxTotalIngresoMinGasto.TabIndex = 13
        '
        'lblTotalIngresoMinGasto
        '
        Me.lblTotalIngresoMinGasto.Location = New System.Drawing.Point(612, 58)
        Me.lblTotalIngresoMinGasto.Name = "lblTotalIngresoMinGasto"
        Me.lblTotalIngresoMinGasto.Size = New System.Drawing.Size(129, 13)
        Me.lblTotalIngresoMinGasto.TabIndex = 12
        Me.lblTotalIngresoMinGasto.Text = "Total Ingreso - Gasto"
        '
        'nbxTotalGasto
        '
        Me.nbxTotalGasto.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalGasto.Enabled = False
        Me.nbxTotalGasto.Location = New System.Drawing.Point(742, 30)
        Me.nbxTotalGasto.Name = "nbxTotalGasto"
        Me.nbxTotalGasto.Size = New System.Drawing.Size(100, 21)
        Me.nbxTotalGasto.TabIndex = 11
        '
        'lblTotalGasto
        '
        Me.lblTotalGasto.Location = New System.Drawing.Point(658, 34)
        Me.lblTotalGasto.Name = "lblTotalGasto"
        Me.lblTotalGasto.Size = New System.Drawing.Size(72, 13)
        Me.lblTotalGasto.TabIndex = 10
        Me.lblTotalGasto.Text = "Total Gasto"
        '
        'nbxTotalIngreso
        '
        Me.nbxTotalIngreso.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalIngreso.Enabled = False
        Me.nbxTotalIngreso.Location = New System.Drawing.Point(742, 6)
        Me.nbxTotalIngreso.Name = "nbxTotalIngreso"
        Me.nbxTotalIngreso.Size = New System.Drawing.Size(100, 21)
        Me.nbxTotalIngreso.TabIndex = 9
        '
        'lblTotalIngreso
        '
        Me.lblTotalIngreso.Location = New System.Drawing.Point(658, 10)
        Me.lblTotalIngreso.Name = "lblTotalIngreso"
        Me.lblTotalIngreso.Size = New System.Drawing.Size(83, 13)
        Me.lblTotalIngreso.TabIndex = 8
        Me.lblTotalIngreso.Text = "Total Ingreso"
        '
        'cboClasificacion
        '
        cboClasificacion_DesignTimeLayout.LayoutString = resources.GetString("cboClasificacion_DesignTimeLayout.LayoutString")
        Me.cboClasificacion.DesignTimeLayout = cboClasificacion_DesignTimeLayout
        Me.cboClasificacion.DisabledBackColor = System.Drawing.Color.White
        Me.cboClasificacion.DisplayMember = "Text"
        Me.cboClasificacion.Location = New System.Drawing.Point(718, 38)
        Me.cboClasificacion.Name = "cboClasificacion"
        Me.cboClasificacion.SelectedIndex = -1
        Me.cboClasificacion.SelectedItem = Nothing
        Me.cboClasificacion.Size = New System.Drawing.Size(125, 21)
        Me.cboClasificacion.TabIndex = 12
        Me.cboClasificacion.ValueMember = "Value"
        '
        'lblClasificacion
        '
        Me.lblClasificacion.Location = New System.Drawing.Point(612, 42)
        Me.lblClasificacion.Name = "lblClasificacion"
        Me.lblClasificacion.Size = New System.Drawing.Size(78, 13)
        Me.lblClasificacion.TabIndex = 13
        Me.lblClasificacion.Text = "Clasificación"
        '
        'CIRentabilidad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(859, 504)
        Me.EntityName = "PartidaImputacion"
        Me.Name = "CIRentabilidad"
        Me.Text = "Consulta de Rentabilidad"
        Me.ViewName = "tbPartidaImputacion"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cboRentabilidadPor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTotales.ResumeLayout(False)
        Me.pnlTotales.PerformLayout()
        CType(Me.cboClasificacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblSeparador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboRentabilidadPor As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblRentabilidadPor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaH As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaD As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlTotales As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents nbxTotalIngresoMinGasto As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblTotalIngresoMinGasto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents nbxTotalGasto As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblTotalGasto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents nbxTotalIngreso As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblTotalIngreso As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboClasificacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblClasificacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents nbxRentabilidadMedia As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblRentabilidadMedia As Cyrinex.Expertis.Engine.UI.Label
End Class
