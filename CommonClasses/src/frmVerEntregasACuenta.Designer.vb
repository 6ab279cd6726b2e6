<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVerEntregasACuenta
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
        Dim jngEntregas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.frmClienteProveedor = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblClienteProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDClienteProveedor = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDescClienteProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.pnlBotones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblTotalEntregado = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxTotalEntregado = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalPendiente = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxTotalPendiente = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.jngEntregas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.frmClienteProveedor.SuspendLayout()
        Me.pnlBotones.SuspendLayout()
        CType(Me.jngEntregas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frmClienteProveedor
        '
        Me.frmClienteProveedor.Controls.Add(Me.lblClienteProveedor)
        Me.frmClienteProveedor.Controls.Add(Me.txtIDClienteProveedor)
        Me.frmClienteProveedor.Controls.Add(Me.lblDescClienteProveedor)
        Me.frmClienteProveedor.Dock = System.Windows.Forms.DockStyle.Top
        Me.frmClienteProveedor.Location = New System.Drawing.Point(0, 0)
        Me.frmClienteProveedor.Name = "frmClienteProveedor"
        Me.frmClienteProveedor.Size = New System.Drawing.Size(680, 50)
        Me.frmClienteProveedor.TabIndex = 0
        Me.frmClienteProveedor.TabStop = False
        '
        'lblClienteProveedor
        '
        Me.lblClienteProveedor.Location = New System.Drawing.Point(12, 22)
        Me.lblClienteProveedor.Name = "lblClienteProveedor"
        Me.lblClienteProveedor.Size = New System.Drawing.Size(80, 13)
        Me.lblClienteProveedor.TabIndex = 0
        Me.lblClienteProveedor.Text = "Cliente"
        '
        'txtIDClienteProveedor
        '
        Me.txtIDClienteProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDClienteProveedor.Enabled = False
        Me.txtIDClienteProveedor.Location = New System.Drawing.Point(96, 18)
        Me.txtIDClienteProveedor.Name = "txtIDClienteProveedor"
        Me.txtIDClienteProveedor.Size = New System.Drawing.Size(110, 21)
        Me.txtIDClienteProveedor.TabIndex = 1
        '
        'lblDescClienteProveedor
        '
        Me.lblDescClienteProveedor.Location = New System.Drawing.Point(212, 18)
        Me.lblDescClienteProveedor.Name = "lblDescClienteProveedor"
        Me.lblDescClienteProveedor.Size = New System.Drawing.Size(456, 21)
        Me.lblDescClienteProveedor.TabIndex = 2
        '
        'pnlBotones
        '
        Me.pnlBotones.Controls.Add(Me.lblTotalEntregado)
        Me.pnlBotones.Controls.Add(Me.ntxTotalEntregado)
        Me.pnlBotones.Controls.Add(Me.lblTotalPendiente)
        Me.pnlBotones.Controls.Add(Me.ntxTotalPendiente)
        Me.pnlBotones.Controls.Add(Me.btnAceptar)
        Me.pnlBotones.Controls.Add(Me.btnCancelar)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Location = New System.Drawing.Point(0, 330)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(680, 44)
        Me.pnlBotones.TabIndex = 2
        '
        'lblTotalEntregado
        '
        Me.lblTotalEntregado.Location = New System.Drawing.Point(10, 16)
        Me.lblTotalEntregado.Name = "lblTotalEntregado"
        Me.lblTotalEntregado.Size = New System.Drawing.Size(90, 13)
        Me.lblTotalEntregado.TabIndex = 0
        Me.lblTotalEntregado.Text = "Total Entregado"
        '
        'ntxTotalEntregado
        '
        Me.ntxTotalEntregado.DisabledBackColor = System.Drawing.Color.White
        Me.ntxTotalEntregado.Enabled = False
        Me.ntxTotalEntregado.FormatString = "#,##0.00"
        Me.ntxTotalEntregado.Location = New System.Drawing.Point(104, 12)
        Me.ntxTotalEntregado.Name = "ntxTotalEntregado"
        Me.ntxTotalEntregado.Size = New System.Drawing.Size(100, 21)
        Me.ntxTotalEntregado.TabIndex = 1
        '
        'lblTotalPendiente
        '
        Me.lblTotalPendiente.Location = New System.Drawing.Point(214, 16)
        Me.lblTotalPendiente.Name = "lblTotalPendiente"
        Me.lblTotalPendiente.Size = New System.Drawing.Size(90, 13)
        Me.lblTotalPendiente.TabIndex = 2
        Me.lblTotalPendiente.Text = "Total Pendiente"
        '
        'ntxTotalPendiente
        '
        Me.ntxTotalPendiente.DisabledBackColor = System.Drawing.Color.White
        Me.ntxTotalPendiente.Enabled = False
        Me.ntxTotalPendiente.FormatString = "#,##0.00"
        Me.ntxTotalPendiente.Location = New System.Drawing.Point(308, 12)
        Me.ntxTotalPendiente.Name = "ntxTotalPendiente"
        Me.ntxTotalPendiente.Size = New System.Drawing.Size(100, 21)
        Me.ntxTotalPendiente.TabIndex = 3
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(478, 8)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(90, 28)
        Me.btnAceptar.TabIndex = 4
        Me.btnAceptar.Text = "Aceptar"
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(580, 8)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(90, 28)
        Me.btnCancelar.TabIndex = 5
        Me.btnCancelar.Text = "Cerrar"
        '
        'jngEntregas
        '
        jngEntregas_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true"">" & _
            "<Column0 ID=""FechaEntrega""><Caption>Fecha Entrega</Caption><DataMember>FechaEntrega</DataMember><EditType>CalendarCombo</EditType><Key>FechaEntrega</Key><Position>0</Position><Width>90</Width></Column0>" & _
            "<Column1 ID=""TipoEntrega""><Caption>Tipo Entrega</Caption><DataMember>TipoEntrega</DataMember><EditType>DropDownList</EditType><Key>TipoEntrega</Key><Position>1</Position><Width>90</Width></Column1>" & _
            "<Column2 ID=""IDArticulo""><Caption>Artículo</Caption><DataMember>IDArticulo</DataMember><Key>IDArticulo</Key><Position>2</Position><Width>100</Width></Column2>" & _
            "<Column3 ID=""DescEntrega""><Caption>Descripción</Caption><DataMember>DescEntrega</DataMember><Key>DescEntrega</Key><Position>3</Position><Width>200</Width></Column3>" & _
            "<Column4 ID=""IDMoneda""><Caption>Moneda</Caption><DataMember>IDMoneda</DataMember><Key>IDMoneda</Key><Position>4</Position><Width>60</Width></Column4>" & _
            "<Column5 ID=""Importe""><Caption>Importe</Caption><DataMember>Importe</DataMember><FormatString>#,##0.00</FormatString><Key>Importe</Key><Position>5</Position><TextAlignment>Far</TextAlignment><HeaderAlignment>Far</HeaderAlignment><Width>90</Width></Column5>" & _
            "<Column6 ID=""ImporteFacturado""><Caption>Facturado</Caption><DataMember>ImporteFacturado</DataMember><EditType>NoEdit</EditType><FormatString>#,##0.00</FormatString><Key>ImporteFacturado</Key><Position>6</Position><TextAlignment>Far</TextAlignment><HeaderAlignment>Far</HeaderAlignment><Width>90</Width></Column6>" & _
            "<Column7 ID=""Pendiente""><Caption>Pendiente</Caption><DataMember>Pendiente</DataMember><EditType>NoEdit</EditType><FormatString>#,##0.00</FormatString><Key>Pendiente</Key><Position>7</Position><TextAlignment>Far</TextAlignment><HeaderAlignment>Far</HeaderAlignment><Width>90</Width></Column7>" & _
            "</Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.jngEntregas.DesignTimeLayout = jngEntregas_DesignTimeLayout
        Me.jngEntregas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngEntregas.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngEntregas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngEntregas.Location = New System.Drawing.Point(0, 50)
        Me.jngEntregas.Name = "jngEntregas"
        Me.jngEntregas.Size = New System.Drawing.Size(680, 280)
        Me.jngEntregas.TabIndex = 1
        '
        'frmVerEntregasACuenta
        '
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(680, 374)
        Me.Controls.Add(Me.jngEntregas)
        Me.Controls.Add(Me.pnlBotones)
        Me.Controls.Add(Me.frmClienteProveedor)
        Me.Name = "frmVerEntregasACuenta"
        Me.Text = "Entregas a Cuenta"
        Me.frmClienteProveedor.ResumeLayout(False)
        Me.pnlBotones.ResumeLayout(False)
        CType(Me.jngEntregas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents frmClienteProveedor As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblClienteProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDClienteProveedor As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDescClienteProveedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents pnlBotones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblTotalEntregado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxTotalEntregado As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblTotalPendiente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxTotalPendiente As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents jngEntregas As Cyrinex.Expertis.Engine.UI.Grid
End Class
