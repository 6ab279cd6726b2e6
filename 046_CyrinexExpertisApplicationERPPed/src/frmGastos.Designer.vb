<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGastos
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
        Dim jngGastos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.frmLinea = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblIDArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDescArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPrecio = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxPrecio = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxImporte = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.pnlBotones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblTotalGastos = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxTotalGastos = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImporteConGastos = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxImporteConGastos = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.jngGastos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.frmLinea.SuspendLayout()
        Me.pnlBotones.SuspendLayout()
        CType(Me.jngGastos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frmLinea
        '
        Me.frmLinea.Controls.Add(Me.lblIDArticulo)
        Me.frmLinea.Controls.Add(Me.txtIDArticulo)
        Me.frmLinea.Controls.Add(Me.txtDescArticulo)
        Me.frmLinea.Controls.Add(Me.lblPrecio)
        Me.frmLinea.Controls.Add(Me.ntxPrecio)
        Me.frmLinea.Controls.Add(Me.lblImporte)
        Me.frmLinea.Controls.Add(Me.ntxImporte)
        Me.frmLinea.Dock = System.Windows.Forms.DockStyle.Top
        Me.frmLinea.Location = New System.Drawing.Point(0, 0)
        Me.frmLinea.Name = "frmLinea"
        Me.frmLinea.Size = New System.Drawing.Size(560, 74)
        Me.frmLinea.TabIndex = 0
        Me.frmLinea.Text = "Línea de pedido"
        Me.lblIDArticulo.Location = New System.Drawing.Point(10, 20)
        Me.lblIDArticulo.Name = "lblIDArticulo"
        Me.lblIDArticulo.Size = New System.Drawing.Size(90, 13)
        Me.lblIDArticulo.Text = "Artículo"
        Me.txtIDArticulo.Location = New System.Drawing.Point(100, 16)
        Me.txtIDArticulo.Name = "txtIDArticulo"
        Me.txtIDArticulo.Size = New System.Drawing.Size(120, 21)
        Me.txtIDArticulo.Enabled = False
        Me.txtDescArticulo.Location = New System.Drawing.Point(226, 16)
        Me.txtDescArticulo.Name = "txtDescArticulo"
        Me.txtDescArticulo.Size = New System.Drawing.Size(320, 21)
        Me.txtDescArticulo.Enabled = False
        Me.lblPrecio.Location = New System.Drawing.Point(10, 46)
        Me.lblPrecio.Name = "lblPrecio"
        Me.lblPrecio.Size = New System.Drawing.Size(90, 13)
        Me.lblPrecio.Text = "Precio"
        Me.ntxPrecio.Location = New System.Drawing.Point(100, 42)
        Me.ntxPrecio.Name = "ntxPrecio"
        Me.ntxPrecio.Size = New System.Drawing.Size(120, 21)
        Me.ntxPrecio.Enabled = False
        Me.lblImporte.Location = New System.Drawing.Point(236, 46)
        Me.lblImporte.Name = "lblImporte"
        Me.lblImporte.Size = New System.Drawing.Size(80, 13)
        Me.lblImporte.Text = "Importe"
        Me.ntxImporte.Location = New System.Drawing.Point(320, 42)
        Me.ntxImporte.Name = "ntxImporte"
        Me.ntxImporte.Size = New System.Drawing.Size(120, 21)
        Me.ntxImporte.Enabled = False
        '
        'pnlBotones
        '
        Me.pnlBotones.Controls.Add(Me.lblTotalGastos)
        Me.pnlBotones.Controls.Add(Me.ntxTotalGastos)
        Me.pnlBotones.Controls.Add(Me.lblImporteConGastos)
        Me.pnlBotones.Controls.Add(Me.ntxImporteConGastos)
        Me.pnlBotones.Controls.Add(Me.btnAceptar)
        Me.pnlBotones.Controls.Add(Me.btnCancelar)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Location = New System.Drawing.Point(0, 318)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(560, 70)
        Me.pnlBotones.TabIndex = 2
        Me.lblTotalGastos.Location = New System.Drawing.Point(10, 12)
        Me.lblTotalGastos.Name = "lblTotalGastos"
        Me.lblTotalGastos.Size = New System.Drawing.Size(90, 13)
        Me.lblTotalGastos.Text = "Total gastos"
        Me.ntxTotalGastos.Location = New System.Drawing.Point(120, 8)
        Me.ntxTotalGastos.Name = "ntxTotalGastos"
        Me.ntxTotalGastos.Size = New System.Drawing.Size(110, 21)
        Me.ntxTotalGastos.Enabled = False
        Me.lblImporteConGastos.Location = New System.Drawing.Point(10, 40)
        Me.lblImporteConGastos.Name = "lblImporteConGastos"
        Me.lblImporteConGastos.Size = New System.Drawing.Size(110, 13)
        Me.lblImporteConGastos.Text = "Importe con gastos"
        Me.ntxImporteConGastos.Location = New System.Drawing.Point(120, 36)
        Me.ntxImporteConGastos.Name = "ntxImporteConGastos"
        Me.ntxImporteConGastos.Size = New System.Drawing.Size(110, 21)
        Me.ntxImporteConGastos.Enabled = False
        Me.btnAceptar.Location = New System.Drawing.Point(356, 20)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(90, 28)
        Me.btnAceptar.Text = "Aceptar"
        Me.btnCancelar.Location = New System.Drawing.Point(458, 20)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(90, 28)
        Me.btnCancelar.Text = "Cancelar"
        '
        'jngGastos
        '
        jngGastos_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true"">" & _
            "<Column0 ID=""DescGasto""><Caption>Gasto</Caption><DataMember>DescGasto</DataMember><Key>DescGasto</Key><Position>0</Position><Width>260</Width></Column0>" & _
            "<Column1 ID=""Importe""><Caption>Importe</Caption><DataMember>Importe</DataMember><FormatString>#,##0.00</FormatString><TextAlignment>Far</TextAlignment><Key>Importe</Key><Position>1</Position><Width>100</Width></Column1>" & _
            "<Column2 ID=""ImporteA""><Caption>Importe A</Caption><DataMember>ImporteA</DataMember><EditType>NoEdit</EditType><FormatString>#,##0.00</FormatString><TextAlignment>Far</TextAlignment><Visible>False</Visible><Key>ImporteA</Key><Position>2</Position><Width>100</Width></Column2>" & _
            "<Column3 ID=""ImporteB""><Caption>Importe B</Caption><DataMember>ImporteB</DataMember><EditType>NoEdit</EditType><FormatString>#,##0.00</FormatString><TextAlignment>Far</TextAlignment><Visible>False</Visible><Key>ImporteB</Key><Position>3</Position><Width>100</Width></Column3>" & _
            "<Column4 ID=""IDLineaPedido""><Caption>Línea</Caption><DataMember>IDLineaPedido</DataMember><EditType>NoEdit</EditType><Visible>False</Visible><Key>IDLineaPedido</Key><Position>4</Position><Width>80</Width></Column4>" & _
            "<Column5 ID=""IDLineaGasto""><Caption>ID</Caption><DataMember>IDLineaGasto</DataMember><EditType>NoEdit</EditType><Visible>False</Visible><Key>IDLineaGasto</Key><Position>5</Position><Width>80</Width></Column5>" & _
            "</Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.jngGastos.DesignTimeLayout = jngGastos_DesignTimeLayout
        Me.jngGastos.EntityName = "PedidoCompraLineaGasto"
        Me.jngGastos.ViewName = "tbPedidoCompraLineaGasto"
        Me.jngGastos.PrimaryDataFields = "IDLineaPedido"
        Me.jngGastos.SecondaryDataFields = "IDLineaPedido"
        Me.jngGastos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngGastos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngGastos.Location = New System.Drawing.Point(0, 74)
        Me.jngGastos.Name = "jngGastos"
        Me.jngGastos.Size = New System.Drawing.Size(560, 244)
        Me.jngGastos.TabIndex = 1
        '
        'frmGastos
        '
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(560, 388)
        Me.Controls.Add(Me.jngGastos)
        Me.Controls.Add(Me.pnlBotones)
        Me.Controls.Add(Me.frmLinea)
        Me.Name = "frmGastos"
        Me.Text = "Gastos de la línea de pedido"
        Me.frmLinea.ResumeLayout(False)
        Me.pnlBotones.ResumeLayout(False)
        CType(Me.jngGastos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents frmLinea As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblIDArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtDescArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblPrecio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxPrecio As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblImporte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxImporte As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents pnlBotones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblTotalGastos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxTotalGastos As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblImporteConGastos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxImporteConGastos As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents jngGastos As Cyrinex.Expertis.Engine.UI.Grid
End Class
