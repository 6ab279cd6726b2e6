<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDesgloseImportesTrabajo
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
        Dim jngDesglose_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.frmTrabajo = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtCodTrabajo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDescTrabajo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblImpTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxImpTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImpVentas = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxImpVentas = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblMargen = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxMargen = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.pnlBotones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.btnCerrar = New Cyrinex.Expertis.Engine.UI.Button
        Me.jngDesglose = New Cyrinex.Expertis.Engine.UI.Grid
        Me.frmTrabajo.SuspendLayout()
        Me.pnlBotones.SuspendLayout()
        CType(Me.jngDesglose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frmTrabajo
        '
        Me.frmTrabajo.Controls.Add(Me.txtCodTrabajo)
        Me.frmTrabajo.Controls.Add(Me.lblDescTrabajo)
        Me.frmTrabajo.Controls.Add(Me.lblImpTotal)
        Me.frmTrabajo.Controls.Add(Me.ntxImpTotal)
        Me.frmTrabajo.Controls.Add(Me.lblImpVentas)
        Me.frmTrabajo.Controls.Add(Me.ntxImpVentas)
        Me.frmTrabajo.Controls.Add(Me.lblMargen)
        Me.frmTrabajo.Controls.Add(Me.ntxMargen)
        Me.frmTrabajo.Dock = System.Windows.Forms.DockStyle.Top
        Me.frmTrabajo.Location = New System.Drawing.Point(0, 0)
        Me.frmTrabajo.Name = "frmTrabajo"
        Me.frmTrabajo.Size = New System.Drawing.Size(540, 76)
        Me.frmTrabajo.TabIndex = 0
        Me.frmTrabajo.TabStop = False
        Me.frmTrabajo.Text = "Trabajo"
        '
        'txtCodTrabajo
        '
        Me.txtCodTrabajo.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodTrabajo.Enabled = False
        Me.txtCodTrabajo.Location = New System.Drawing.Point(12, 18)
        Me.txtCodTrabajo.Name = "txtCodTrabajo"
        Me.txtCodTrabajo.Size = New System.Drawing.Size(110, 21)
        Me.txtCodTrabajo.TabIndex = 0
        '
        'lblDescTrabajo
        '
        Me.lblDescTrabajo.Location = New System.Drawing.Point(128, 18)
        Me.lblDescTrabajo.Name = "lblDescTrabajo"
        Me.lblDescTrabajo.Size = New System.Drawing.Size(400, 21)
        Me.lblDescTrabajo.TabIndex = 1
        '
        'lblImpTotal
        '
        Me.lblImpTotal.Location = New System.Drawing.Point(12, 48)
        Me.lblImpTotal.Name = "lblImpTotal"
        Me.lblImpTotal.Size = New System.Drawing.Size(40, 13)
        Me.lblImpTotal.TabIndex = 2
        Me.lblImpTotal.Text = "Coste"
        '
        'ntxImpTotal
        '
        Me.ntxImpTotal.DisabledBackColor = System.Drawing.Color.White
        Me.ntxImpTotal.Enabled = False
        Me.ntxImpTotal.FormatString = "#,##0.00"
        Me.ntxImpTotal.Location = New System.Drawing.Point(56, 44)
        Me.ntxImpTotal.Name = "ntxImpTotal"
        Me.ntxImpTotal.Size = New System.Drawing.Size(100, 21)
        Me.ntxImpTotal.TabIndex = 3
        '
        'lblImpVentas
        '
        Me.lblImpVentas.Location = New System.Drawing.Point(170, 48)
        Me.lblImpVentas.Name = "lblImpVentas"
        Me.lblImpVentas.Size = New System.Drawing.Size(40, 13)
        Me.lblImpVentas.TabIndex = 4
        Me.lblImpVentas.Text = "Venta"
        '
        'ntxImpVentas
        '
        Me.ntxImpVentas.DisabledBackColor = System.Drawing.Color.White
        Me.ntxImpVentas.Enabled = False
        Me.ntxImpVentas.FormatString = "#,##0.00"
        Me.ntxImpVentas.Location = New System.Drawing.Point(214, 44)
        Me.ntxImpVentas.Name = "ntxImpVentas"
        Me.ntxImpVentas.Size = New System.Drawing.Size(100, 21)
        Me.ntxImpVentas.TabIndex = 5
        '
        'lblMargen
        '
        Me.lblMargen.Location = New System.Drawing.Point(328, 48)
        Me.lblMargen.Name = "lblMargen"
        Me.lblMargen.Size = New System.Drawing.Size(60, 13)
        Me.lblMargen.TabIndex = 6
        Me.lblMargen.Text = "% Margen"
        '
        'ntxMargen
        '
        Me.ntxMargen.DisabledBackColor = System.Drawing.Color.White
        Me.ntxMargen.Enabled = False
        Me.ntxMargen.FormatString = "#,##0.00"
        Me.ntxMargen.Location = New System.Drawing.Point(392, 44)
        Me.ntxMargen.Name = "ntxMargen"
        Me.ntxMargen.Size = New System.Drawing.Size(80, 21)
        Me.ntxMargen.TabIndex = 7
        '
        'pnlBotones
        '
        Me.pnlBotones.Controls.Add(Me.btnCerrar)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Location = New System.Drawing.Point(0, 246)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(540, 44)
        Me.pnlBotones.TabIndex = 2
        '
        'btnCerrar
        '
        Me.btnCerrar.Location = New System.Drawing.Point(225, 8)
        Me.btnCerrar.Name = "btnCerrar"
        Me.btnCerrar.Size = New System.Drawing.Size(90, 28)
        Me.btnCerrar.TabIndex = 0
        Me.btnCerrar.Text = "Cerrar"
        '
        'jngDesglose
        '
        jngDesglose_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true"">" & _
            "<Column0 ID=""Concepto""><Caption>Concepto</Caption><DataMember>Concepto</DataMember><EditType>NoEdit</EditType><Key>Concepto</Key><Position>0</Position><Width>120</Width></Column0>" & _
            "<Column1 ID=""Coste""><Caption>Coste</Caption><DataMember>Coste</DataMember><EditType>NoEdit</EditType><FormatString>#,##0.00</FormatString><Key>Coste</Key><Position>1</Position><TextAlignment>Far</TextAlignment><HeaderAlignment>Far</HeaderAlignment><Width>95</Width></Column1>" & _
            "<Column2 ID=""PorcentajeCoste""><Caption>% Coste</Caption><DataMember>PorcentajeCoste</DataMember><EditType>NoEdit</EditType><FormatString>#,##0.00</FormatString><Key>PorcentajeCoste</Key><Position>2</Position><TextAlignment>Far</TextAlignment><HeaderAlignment>Far</HeaderAlignment><Width>65</Width></Column2>" & _
            "<Column3 ID=""Venta""><Caption>Venta</Caption><DataMember>Venta</DataMember><EditType>NoEdit</EditType><FormatString>#,##0.00</FormatString><Key>Venta</Key><Position>3</Position><TextAlignment>Far</TextAlignment><HeaderAlignment>Far</HeaderAlignment><Width>95</Width></Column3>" & _
            "<Column4 ID=""PorcentajeVenta""><Caption>% Venta</Caption><DataMember>PorcentajeVenta</DataMember><EditType>NoEdit</EditType><FormatString>#,##0.00</FormatString><Key>PorcentajeVenta</Key><Position>4</Position><TextAlignment>Far</TextAlignment><HeaderAlignment>Far</HeaderAlignment><Width>65</Width></Column4>" & _
            "<Column5 ID=""Margen""><Caption>% Margen</Caption><DataMember>Margen</DataMember><EditType>NoEdit</EditType><FormatString>#,##0.00</FormatString><Key>Margen</Key><Position>5</Position><TextAlignment>Far</TextAlignment><HeaderAlignment>Far</HeaderAlignment><Width>70</Width></Column5>" & _
            "</Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.jngDesglose.DesignTimeLayout = jngDesglose_DesignTimeLayout
        Me.jngDesglose.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.jngDesglose.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngDesglose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngDesglose.Location = New System.Drawing.Point(0, 76)
        Me.jngDesglose.Name = "jngDesglose"
        Me.jngDesglose.Size = New System.Drawing.Size(540, 170)
        Me.jngDesglose.TabIndex = 1
        '
        'frmDesgloseImportesTrabajo
        '
        Me.AcceptButton = Me.btnCerrar
        Me.CancelButton = Me.btnCerrar
        Me.ClientSize = New System.Drawing.Size(540, 290)
        Me.Controls.Add(Me.jngDesglose)
        Me.Controls.Add(Me.pnlBotones)
        Me.Controls.Add(Me.frmTrabajo)
        Me.Name = "frmDesgloseImportesTrabajo"
        Me.Text = "Desglose de Importes del Trabajo"
        Me.frmTrabajo.ResumeLayout(False)
        Me.pnlBotones.ResumeLayout(False)
        CType(Me.jngDesglose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents frmTrabajo As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents txtCodTrabajo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDescTrabajo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblImpTotal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxImpTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblImpVentas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxImpVentas As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblMargen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxMargen As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents pnlBotones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents btnCerrar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents jngDesglose As Cyrinex.Expertis.Engine.UI.Grid
End Class
