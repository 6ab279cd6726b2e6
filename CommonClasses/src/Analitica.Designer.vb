<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Analitica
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
        Dim jngAnalitica_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.frmLinea = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblIDArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDescArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblImporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxImporte = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblMonedaTitulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMoneda = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblFechaTitulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFecha = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.pnlBotones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblPorcentajeTitulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPorcentajeAsignado = New Cyrinex.Expertis.Engine.UI.Label
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.jngAnalitica = New Cyrinex.Expertis.Engine.UI.Grid
        Me.frmLinea.SuspendLayout()
        Me.pnlBotones.SuspendLayout()
        CType(Me.jngAnalitica, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frmLinea
        '
        Me.frmLinea.Controls.Add(Me.lblIDArticulo)
        Me.frmLinea.Controls.Add(Me.txtIDArticulo)
        Me.frmLinea.Controls.Add(Me.txtDescArticulo)
        Me.frmLinea.Controls.Add(Me.lblImporte)
        Me.frmLinea.Controls.Add(Me.ntxImporte)
        Me.frmLinea.Controls.Add(Me.lblMonedaTitulo)
        Me.frmLinea.Controls.Add(Me.lblMoneda)
        Me.frmLinea.Controls.Add(Me.lblFechaTitulo)
        Me.frmLinea.Controls.Add(Me.lblFecha)
        Me.frmLinea.Dock = System.Windows.Forms.DockStyle.Top
        Me.frmLinea.Location = New System.Drawing.Point(0, 0)
        Me.frmLinea.Name = "frmLinea"
        Me.frmLinea.Size = New System.Drawing.Size(560, 74)
        Me.frmLinea.TabIndex = 0
        Me.frmLinea.TabStop = False
        Me.frmLinea.Text = "Línea"
        '
        'lblIDArticulo
        '
        Me.lblIDArticulo.Location = New System.Drawing.Point(10, 22)
        Me.lblIDArticulo.Name = "lblIDArticulo"
        Me.lblIDArticulo.Size = New System.Drawing.Size(60, 13)
        Me.lblIDArticulo.TabIndex = 0
        Me.lblIDArticulo.Text = "Artículo"
        '
        'txtIDArticulo
        '
        Me.txtIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDArticulo.Enabled = False
        Me.txtIDArticulo.Location = New System.Drawing.Point(76, 18)
        Me.txtIDArticulo.Name = "txtIDArticulo"
        Me.txtIDArticulo.Size = New System.Drawing.Size(110, 21)
        Me.txtIDArticulo.TabIndex = 1
        '
        'txtDescArticulo
        '
        Me.txtDescArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescArticulo.Enabled = False
        Me.txtDescArticulo.Location = New System.Drawing.Point(192, 18)
        Me.txtDescArticulo.Name = "txtDescArticulo"
        Me.txtDescArticulo.Size = New System.Drawing.Size(356, 21)
        Me.txtDescArticulo.TabIndex = 2
        '
        'lblImporte
        '
        Me.lblImporte.Location = New System.Drawing.Point(10, 48)
        Me.lblImporte.Name = "lblImporte"
        Me.lblImporte.Size = New System.Drawing.Size(60, 13)
        Me.lblImporte.TabIndex = 3
        Me.lblImporte.Text = "Importe"
        '
        'ntxImporte
        '
        Me.ntxImporte.DisabledBackColor = System.Drawing.Color.White
        Me.ntxImporte.Enabled = False
        Me.ntxImporte.FormatString = "#,##0.00"
        Me.ntxImporte.Location = New System.Drawing.Point(76, 44)
        Me.ntxImporte.Name = "ntxImporte"
        Me.ntxImporte.Size = New System.Drawing.Size(110, 21)
        Me.ntxImporte.TabIndex = 4
        '
        'lblMonedaTitulo
        '
        Me.lblMonedaTitulo.Location = New System.Drawing.Point(196, 48)
        Me.lblMonedaTitulo.Name = "lblMonedaTitulo"
        Me.lblMonedaTitulo.Size = New System.Drawing.Size(50, 13)
        Me.lblMonedaTitulo.TabIndex = 5
        Me.lblMonedaTitulo.Text = "Moneda"
        '
        'lblMoneda
        '
        Me.lblMoneda.Location = New System.Drawing.Point(250, 44)
        Me.lblMoneda.Name = "lblMoneda"
        Me.lblMoneda.Size = New System.Drawing.Size(70, 21)
        Me.lblMoneda.TabIndex = 6
        '
        'lblFechaTitulo
        '
        Me.lblFechaTitulo.Location = New System.Drawing.Point(330, 48)
        Me.lblFechaTitulo.Name = "lblFechaTitulo"
        Me.lblFechaTitulo.Size = New System.Drawing.Size(44, 13)
        Me.lblFechaTitulo.TabIndex = 7
        Me.lblFechaTitulo.Text = "Fecha"
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(378, 44)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(90, 21)
        Me.lblFecha.TabIndex = 8
        '
        'pnlBotones
        '
        Me.pnlBotones.Controls.Add(Me.lblPorcentajeTitulo)
        Me.pnlBotones.Controls.Add(Me.lblPorcentajeAsignado)
        Me.pnlBotones.Controls.Add(Me.btnAceptar)
        Me.pnlBotones.Controls.Add(Me.btnCancelar)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Location = New System.Drawing.Point(0, 318)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(560, 44)
        Me.pnlBotones.TabIndex = 2
        '
        'lblPorcentajeTitulo
        '
        Me.lblPorcentajeTitulo.Location = New System.Drawing.Point(10, 16)
        Me.lblPorcentajeTitulo.Name = "lblPorcentajeTitulo"
        Me.lblPorcentajeTitulo.Size = New System.Drawing.Size(130, 13)
        Me.lblPorcentajeTitulo.TabIndex = 0
        Me.lblPorcentajeTitulo.Text = "Porcentaje asignado:"
        '
        'lblPorcentajeAsignado
        '
        Me.lblPorcentajeAsignado.Location = New System.Drawing.Point(142, 16)
        Me.lblPorcentajeAsignado.Name = "lblPorcentajeAsignado"
        Me.lblPorcentajeAsignado.Size = New System.Drawing.Size(90, 13)
        Me.lblPorcentajeAsignado.TabIndex = 1
        Me.lblPorcentajeAsignado.Text = "0,00 %"
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(356, 8)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(90, 28)
        Me.btnAceptar.TabIndex = 2
        Me.btnAceptar.Text = "Aceptar"
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(458, 8)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(90, 28)
        Me.btnCancelar.TabIndex = 3
        Me.btnCancelar.Text = "Cancelar"
        '
        'jngAnalitica
        '
        jngAnalitica_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true"">" & _
            "<Column0 ID=""IDCentroCoste""><Caption>Centro Coste</Caption><DataMember>IDCentroCoste</DataMember><Key>IDCentroCoste</Key><Position>0</Position><Width>110</Width></Column0>" & _
            "<Column1 ID=""DescCentroCoste""><Caption>Descripción</Caption><DataMember>DescCentroCoste</DataMember><EditType>NoEdit</EditType><Key>DescCentroCoste</Key><Position>1</Position><Width>220</Width></Column1>" & _
            "<Column2 ID=""Porcentaje""><Caption>Porcentaje</Caption><DataMember>Porcentaje</DataMember><FormatString>#,##0.00</FormatString><Key>Porcentaje</Key><Position>2</Position><TextAlignment>Far</TextAlignment><HeaderAlignment>Far</HeaderAlignment><Width>80</Width></Column2>" & _
            "<Column3 ID=""Importe""><Caption>Importe</Caption><DataMember>Importe</DataMember><FormatString>#,##0.00</FormatString><Key>Importe</Key><Position>3</Position><TextAlignment>Far</TextAlignment><HeaderAlignment>Far</HeaderAlignment><Width>100</Width></Column3>" & _
            "<Column4 ID=""ImporteA""><Caption>Importe A</Caption><DataMember>ImporteA</DataMember><EditType>NoEdit</EditType><FormatString>#,##0.00</FormatString><Key>ImporteA</Key><Position>4</Position><Visible>False</Visible></Column4>" & _
            "<Column5 ID=""ImporteB""><Caption>Importe B</Caption><DataMember>ImporteB</DataMember><EditType>NoEdit</EditType><FormatString>#,##0.00</FormatString><Key>ImporteB</Key><Position>5</Position><Visible>False</Visible></Column5>" & _
            "</Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.jngAnalitica.DesignTimeLayout = jngAnalitica_DesignTimeLayout
        Me.jngAnalitica.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCentroCoste", "CentroCosteAnalitica", "IDCentroCoste", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCentroCoste", "DescCentroCoste")}))})
        Me.jngAnalitica.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngAnalitica.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngAnalitica.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngAnalitica.Location = New System.Drawing.Point(0, 74)
        Me.jngAnalitica.Name = "jngAnalitica"
        Me.jngAnalitica.Size = New System.Drawing.Size(560, 244)
        Me.jngAnalitica.TabIndex = 1
        '
        'Analitica
        '
        Me.CancelButton = Me.btnCancelar
        Me.TryDataBinding(Me.txtIDArticulo, New System.Windows.Forms.Binding("Text", Me, "IDArticulo", True))
        Me.TryDataBinding(Me.txtDescArticulo, New System.Windows.Forms.Binding("Text", Me, "DescArticulo", True))
        Me.TryDataBinding(Me.ntxImporte, New System.Windows.Forms.Binding("Value", Me, "Importe", True))
        Me.ClientSize = New System.Drawing.Size(560, 362)
        Me.Controls.Add(Me.jngAnalitica)
        Me.Controls.Add(Me.pnlBotones)
        Me.Controls.Add(Me.frmLinea)
        Me.Name = "Analitica"
        Me.Text = "Desglose Analítico"
        Me.frmLinea.ResumeLayout(False)
        Me.pnlBotones.ResumeLayout(False)
        CType(Me.jngAnalitica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents frmLinea As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblIDArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtDescArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblImporte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxImporte As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblMonedaTitulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblMoneda As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblFechaTitulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFecha As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents pnlBotones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblPorcentajeTitulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblPorcentajeAsignado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents jngAnalitica As Cyrinex.Expertis.Engine.UI.Grid
End Class
