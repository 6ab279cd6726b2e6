<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGeneraVencimientos
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim jngVencimientos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.frmLinea = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblLinea = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtLinea = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDescLinea = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblImporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxImporte = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblFacturado = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxFacturado = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblQPrevTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxQPrevTrabajo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalVencimientos = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxTotalVencimientos = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.frmGeneracion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblNumVencimientos = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxNumVencimientos = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblPrimerVencimiento = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbPrimerVencimiento = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblPeriodo = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxPeriodo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.cboTipoPeriodo = New System.Windows.Forms.ComboBox
        Me.btnGenerar = New Cyrinex.Expertis.Engine.UI.Button
        Me.pnlBotones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.jngVencimientos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.frmLinea.SuspendLayout()
        Me.frmGeneracion.SuspendLayout()
        Me.pnlBotones.SuspendLayout()
        CType(Me.jngVencimientos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frmLinea
        '
        Me.frmLinea.Controls.Add(Me.lblLinea)
        Me.frmLinea.Controls.Add(Me.txtLinea)
        Me.frmLinea.Controls.Add(Me.lblDescLinea)
        Me.frmLinea.Controls.Add(Me.lblImporte)
        Me.frmLinea.Controls.Add(Me.ntxImporte)
        Me.frmLinea.Controls.Add(Me.lblFacturado)
        Me.frmLinea.Controls.Add(Me.ntxFacturado)
        Me.frmLinea.Controls.Add(Me.lblQPrevTrabajo)
        Me.frmLinea.Controls.Add(Me.ntxQPrevTrabajo)
        Me.frmLinea.Controls.Add(Me.lblTotalVencimientos)
        Me.frmLinea.Controls.Add(Me.ntxTotalVencimientos)
        Me.frmLinea.Dock = System.Windows.Forms.DockStyle.Top
        Me.frmLinea.Location = New System.Drawing.Point(0, 0)
        Me.frmLinea.Name = "frmLinea"
        Me.frmLinea.Size = New System.Drawing.Size(620, 102)
        Me.frmLinea.TabIndex = 0
        Me.frmLinea.TabStop = False
        Me.frmLinea.Text = "Línea"
        '
        'lblLinea
        '
        Me.lblLinea.Location = New System.Drawing.Point(10, 22)
        Me.lblLinea.Name = "lblLinea"
        Me.lblLinea.Size = New System.Drawing.Size(100, 13)
        Me.lblLinea.TabIndex = 0
        Me.lblLinea.Text = "Línea"
        '
        'txtLinea
        '
        Me.txtLinea.DisabledBackColor = System.Drawing.Color.White
        Me.txtLinea.Enabled = False
        Me.txtLinea.Location = New System.Drawing.Point(114, 18)
        Me.txtLinea.Name = "txtLinea"
        Me.txtLinea.Size = New System.Drawing.Size(90, 21)
        Me.txtLinea.TabIndex = 1
        '
        'lblDescLinea
        '
        Me.lblDescLinea.Location = New System.Drawing.Point(210, 18)
        Me.lblDescLinea.Name = "lblDescLinea"
        Me.lblDescLinea.Size = New System.Drawing.Size(398, 21)
        Me.lblDescLinea.TabIndex = 2
        '
        'lblImporte
        '
        Me.lblImporte.Location = New System.Drawing.Point(10, 48)
        Me.lblImporte.Name = "lblImporte"
        Me.lblImporte.Size = New System.Drawing.Size(100, 13)
        Me.lblImporte.TabIndex = 3
        Me.lblImporte.Text = "Importe Venta"
        '
        'ntxImporte
        '
        Me.ntxImporte.DisabledBackColor = System.Drawing.Color.White
        Me.ntxImporte.Enabled = False
        Me.ntxImporte.FormatString = "#,##0.00"
        Me.ntxImporte.Location = New System.Drawing.Point(114, 44)
        Me.ntxImporte.Name = "ntxImporte"
        Me.ntxImporte.Size = New System.Drawing.Size(100, 21)
        Me.ntxImporte.TabIndex = 4
        '
        'lblFacturado
        '
        Me.lblFacturado.Location = New System.Drawing.Point(224, 48)
        Me.lblFacturado.Name = "lblFacturado"
        Me.lblFacturado.Size = New System.Drawing.Size(70, 13)
        Me.lblFacturado.TabIndex = 5
        Me.lblFacturado.Text = "Facturado"
        '
        'ntxFacturado
        '
        Me.ntxFacturado.DisabledBackColor = System.Drawing.Color.White
        Me.ntxFacturado.Enabled = False
        Me.ntxFacturado.FormatString = "#,##0.00"
        Me.ntxFacturado.Location = New System.Drawing.Point(298, 44)
        Me.ntxFacturado.Name = "ntxFacturado"
        Me.ntxFacturado.Size = New System.Drawing.Size(100, 21)
        Me.ntxFacturado.TabIndex = 6
        '
        'lblQPrevTrabajo
        '
        Me.lblQPrevTrabajo.Location = New System.Drawing.Point(408, 48)
        Me.lblQPrevTrabajo.Name = "lblQPrevTrabajo"
        Me.lblQPrevTrabajo.Size = New System.Drawing.Size(90, 13)
        Me.lblQPrevTrabajo.TabIndex = 7
        Me.lblQPrevTrabajo.Text = "Cant. Trabajo"
        '
        'ntxQPrevTrabajo
        '
        Me.ntxQPrevTrabajo.DisabledBackColor = System.Drawing.Color.White
        Me.ntxQPrevTrabajo.Enabled = False
        Me.ntxQPrevTrabajo.FormatString = "#,##0.00"
        Me.ntxQPrevTrabajo.Location = New System.Drawing.Point(502, 44)
        Me.ntxQPrevTrabajo.Name = "ntxQPrevTrabajo"
        Me.ntxQPrevTrabajo.Size = New System.Drawing.Size(100, 21)
        Me.ntxQPrevTrabajo.TabIndex = 8
        '
        'lblTotalVencimientos
        '
        Me.lblTotalVencimientos.Location = New System.Drawing.Point(10, 74)
        Me.lblTotalVencimientos.Name = "lblTotalVencimientos"
        Me.lblTotalVencimientos.Size = New System.Drawing.Size(100, 13)
        Me.lblTotalVencimientos.TabIndex = 9
        Me.lblTotalVencimientos.Text = "Total Vencimientos"
        '
        'ntxTotalVencimientos
        '
        Me.ntxTotalVencimientos.DisabledBackColor = System.Drawing.Color.White
        Me.ntxTotalVencimientos.Enabled = False
        Me.ntxTotalVencimientos.FormatString = "#,##0.00"
        Me.ntxTotalVencimientos.Location = New System.Drawing.Point(114, 70)
        Me.ntxTotalVencimientos.Name = "ntxTotalVencimientos"
        Me.ntxTotalVencimientos.Size = New System.Drawing.Size(100, 21)
        Me.ntxTotalVencimientos.TabIndex = 10
        '
        'frmGeneracion
        '
        Me.frmGeneracion.Controls.Add(Me.lblNumVencimientos)
        Me.frmGeneracion.Controls.Add(Me.ntxNumVencimientos)
        Me.frmGeneracion.Controls.Add(Me.lblPrimerVencimiento)
        Me.frmGeneracion.Controls.Add(Me.clbPrimerVencimiento)
        Me.frmGeneracion.Controls.Add(Me.lblPeriodo)
        Me.frmGeneracion.Controls.Add(Me.ntxPeriodo)
        Me.frmGeneracion.Controls.Add(Me.cboTipoPeriodo)
        Me.frmGeneracion.Controls.Add(Me.btnGenerar)
        Me.frmGeneracion.Dock = System.Windows.Forms.DockStyle.Top
        Me.frmGeneracion.Location = New System.Drawing.Point(0, 102)
        Me.frmGeneracion.Name = "frmGeneracion"
        Me.frmGeneracion.Size = New System.Drawing.Size(620, 56)
        Me.frmGeneracion.TabIndex = 1
        Me.frmGeneracion.TabStop = False
        Me.frmGeneracion.Text = "Generación"
        '
        'lblNumVencimientos
        '
        Me.lblNumVencimientos.Location = New System.Drawing.Point(10, 24)
        Me.lblNumVencimientos.Name = "lblNumVencimientos"
        Me.lblNumVencimientos.Size = New System.Drawing.Size(100, 13)
        Me.lblNumVencimientos.TabIndex = 0
        Me.lblNumVencimientos.Text = "Nº Vencimientos"
        '
        'ntxNumVencimientos
        '
        Me.ntxNumVencimientos.Location = New System.Drawing.Point(114, 20)
        Me.ntxNumVencimientos.Name = "ntxNumVencimientos"
        Me.ntxNumVencimientos.Size = New System.Drawing.Size(50, 21)
        Me.ntxNumVencimientos.TabIndex = 1
        '
        'lblPrimerVencimiento
        '
        Me.lblPrimerVencimiento.Location = New System.Drawing.Point(172, 24)
        Me.lblPrimerVencimiento.Name = "lblPrimerVencimiento"
        Me.lblPrimerVencimiento.Size = New System.Drawing.Size(70, 13)
        Me.lblPrimerVencimiento.TabIndex = 2
        Me.lblPrimerVencimiento.Text = "Primer Vto."
        '
        'clbPrimerVencimiento
        '
        Me.clbPrimerVencimiento.Location = New System.Drawing.Point(246, 20)
        Me.clbPrimerVencimiento.Name = "clbPrimerVencimiento"
        Me.clbPrimerVencimiento.Size = New System.Drawing.Size(100, 21)
        Me.clbPrimerVencimiento.TabIndex = 3
        '
        'lblPeriodo
        '
        Me.lblPeriodo.Location = New System.Drawing.Point(354, 24)
        Me.lblPeriodo.Name = "lblPeriodo"
        Me.lblPeriodo.Size = New System.Drawing.Size(34, 13)
        Me.lblPeriodo.TabIndex = 4
        Me.lblPeriodo.Text = "Cada"
        '
        'ntxPeriodo
        '
        Me.ntxPeriodo.Location = New System.Drawing.Point(390, 20)
        Me.ntxPeriodo.Name = "ntxPeriodo"
        Me.ntxPeriodo.Size = New System.Drawing.Size(40, 21)
        Me.ntxPeriodo.TabIndex = 5
        '
        'cboTipoPeriodo
        '
        Me.cboTipoPeriodo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoPeriodo.Location = New System.Drawing.Point(436, 20)
        Me.cboTipoPeriodo.Name = "cboTipoPeriodo"
        Me.cboTipoPeriodo.Size = New System.Drawing.Size(80, 21)
        Me.cboTipoPeriodo.TabIndex = 6
        '
        'btnGenerar
        '
        Me.btnGenerar.Location = New System.Drawing.Point(524, 16)
        Me.btnGenerar.Name = "btnGenerar"
        Me.btnGenerar.Size = New System.Drawing.Size(86, 28)
        Me.btnGenerar.TabIndex = 7
        Me.btnGenerar.Text = "Generar"
        '
        'pnlBotones
        '
        Me.pnlBotones.Controls.Add(Me.btnAceptar)
        Me.pnlBotones.Controls.Add(Me.btnCancelar)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Location = New System.Drawing.Point(0, 376)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(620, 44)
        Me.pnlBotones.TabIndex = 3
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(200, 8)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(90, 28)
        Me.btnAceptar.TabIndex = 0
        Me.btnAceptar.Text = "Aceptar"
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(310, 8)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(90, 28)
        Me.btnCancelar.TabIndex = 1
        Me.btnCancelar.Text = "Cancelar"
        '
        'jngVencimientos
        '
        jngVencimientos_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true"">" & _
            "<Column0 ID=""FechaVencimiento""><Caption>Fecha Vencimiento</Caption><DataMember>FechaVencimiento</DataMember><EditType>CalendarCombo</EditType><Key>FechaVencimiento</Key><Position>0</Position><Width>110</Width></Column0>" & _
            "<Column1 ID=""DescVencimiento""><Caption>Descripción</Caption><DataMember>DescVencimiento</DataMember><Key>DescVencimiento</Key><Position>1</Position><Width>250</Width></Column1>" & _
            "<Column2 ID=""Porcentaje""><Caption>%</Caption><DataMember>Porcentaje</DataMember><FormatString>#,##0.00</FormatString><Key>Porcentaje</Key><Position>2</Position><TextAlignment>Far</TextAlignment><HeaderAlignment>Far</HeaderAlignment><Width>70</Width></Column2>" & _
            "<Column3 ID=""ImpVencimientoA""><Caption>Importe</Caption><DataMember>ImpVencimientoA</DataMember><FormatString>#,##0.00</FormatString><Key>ImpVencimientoA</Key><Position>3</Position><TextAlignment>Far</TextAlignment><HeaderAlignment>Far</HeaderAlignment><Width>100</Width></Column3>" & _
            "<Column4 ID=""Facturado""><Caption>Facturado</Caption><DataMember>Facturado</DataMember><EditType>NoEdit</EditType><ColumnType>CheckBox</ColumnType><Key>Facturado</Key><Position>4</Position><Width>70</Width></Column4>" & _
            "<Column5 ID=""IDVencimiento""><Caption>IDVencimiento</Caption><DataMember>IDVencimiento</DataMember><EditType>NoEdit</EditType><Key>IDVencimiento</Key><Position>5</Position><Visible>False</Visible></Column5>" & _
            "</Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.jngVencimientos.DesignTimeLayout = jngVencimientos_DesignTimeLayout
        Me.jngVencimientos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.jngVencimientos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngVencimientos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngVencimientos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngVencimientos.Location = New System.Drawing.Point(0, 158)
        Me.jngVencimientos.Name = "jngVencimientos"
        Me.jngVencimientos.Size = New System.Drawing.Size(620, 218)
        Me.jngVencimientos.TabIndex = 2
        '
        'FrmGeneraVencimientos
        '
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(620, 420)
        Me.Controls.Add(Me.jngVencimientos)
        Me.Controls.Add(Me.pnlBotones)
        Me.Controls.Add(Me.frmGeneracion)
        Me.Controls.Add(Me.frmLinea)
        Me.Name = "FrmGeneraVencimientos"
        Me.Text = "Generación de Vencimientos"
        Me.frmLinea.ResumeLayout(False)
        Me.frmGeneracion.ResumeLayout(False)
        Me.pnlBotones.ResumeLayout(False)
        CType(Me.jngVencimientos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents frmLinea As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblLinea As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtLinea As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDescLinea As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblImporte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxImporte As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblFacturado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxFacturado As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblQPrevTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxQPrevTrabajo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblTotalVencimientos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxTotalVencimientos As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents frmGeneracion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblNumVencimientos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxNumVencimientos As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblPrimerVencimiento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbPrimerVencimiento As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblPeriodo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxPeriodo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents cboTipoPeriodo As System.Windows.Forms.ComboBox
    Friend WithEvents btnGenerar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents pnlBotones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents jngVencimientos As Cyrinex.Expertis.Engine.UI.Grid
End Class
