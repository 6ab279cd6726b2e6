<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReasignarAnalitica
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
        Dim GrdCentros_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmFiltros = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblCentroOrigen = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCentroOrigen = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblDescCentro = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblPeriodoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvPeriodoDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblDescMesCierreDesde = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblPeriodoHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvPeriodoHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblDescMesCierreHasta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FrmCentros = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdCentros = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlButtons.SuspendLayout()
        Me.FrmFiltros.SuspendLayout()
        Me.FrmCentros.SuspendLayout()
        CType(Me.GrdCentros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 323)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(531, 50)
        Me.PnlButtons.TabIndex = 0
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(169, 8)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(87, 34)
        Me.BtnAceptar.TabIndex = 0
        Me.BtnAceptar.Text = "Aceptar"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(274, 8)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(87, 34)
        Me.BtnCancelar.TabIndex = 1
        Me.BtnCancelar.Text = "Cancelar"
        '
        'FrmFiltros
        '
        Me.FrmFiltros.Controls.Add(Me.LblCentroOrigen)
        Me.FrmFiltros.Controls.Add(Me.AdvCentroOrigen)
        Me.FrmFiltros.Controls.Add(Me.ULblDescCentro)
        Me.FrmFiltros.Controls.Add(Me.LblPeriodoDesde)
        Me.FrmFiltros.Controls.Add(Me.AdvPeriodoDesde)
        Me.FrmFiltros.Controls.Add(Me.ULblDescMesCierreDesde)
        Me.FrmFiltros.Controls.Add(Me.LblPeriodoHasta)
        Me.FrmFiltros.Controls.Add(Me.AdvPeriodoHasta)
        Me.FrmFiltros.Controls.Add(Me.ULblDescMesCierreHasta)
        Me.FrmFiltros.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmFiltros.Location = New System.Drawing.Point(0, 0)
        Me.FrmFiltros.Name = "FrmFiltros"
        Me.FrmFiltros.Size = New System.Drawing.Size(531, 114)
        Me.FrmFiltros.TabIndex = 1
        Me.FrmFiltros.TabStop = False
        Me.FrmFiltros.Text = "Filtrado"
        '
        'LblCentroOrigen
        '
        Me.LblCentroOrigen.Location = New System.Drawing.Point(12, 24)
        Me.LblCentroOrigen.Name = "LblCentroOrigen"
        Me.LblCentroOrigen.Size = New System.Drawing.Size(95, 13)
        Me.LblCentroOrigen.TabIndex = 0
        Me.LblCentroOrigen.Text = "Centro Origen"
        '
        'AdvCentroOrigen
        '
        Me.AdvCentroOrigen.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCentroCoste", Me.ULblDescCentro)})
        Me.AdvCentroOrigen.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCentroOrigen.EntityName = "CentroCosteAnalitica"
        Me.AdvCentroOrigen.SecondaryDataFields = "IDCentroCoste"
        Me.AdvCentroOrigen.Location = New System.Drawing.Point(115, 20)
        Me.AdvCentroOrigen.Name = "AdvCentroOrigen"
        Me.AdvCentroOrigen.Size = New System.Drawing.Size(100, 23)
        Me.AdvCentroOrigen.TabIndex = 1
        '
        'ULblDescCentro
        '
        Me.ULblDescCentro.Location = New System.Drawing.Point(221, 20)
        Me.ULblDescCentro.Name = "ULblDescCentro"
        Me.ULblDescCentro.Size = New System.Drawing.Size(298, 23)
        Me.ULblDescCentro.TabIndex = 6
        '
        'LblPeriodoDesde
        '
        Me.LblPeriodoDesde.Location = New System.Drawing.Point(12, 53)
        Me.LblPeriodoDesde.Name = "LblPeriodoDesde"
        Me.LblPeriodoDesde.Size = New System.Drawing.Size(95, 13)
        Me.LblPeriodoDesde.TabIndex = 2
        Me.LblPeriodoDesde.Text = "Período Desde"
        '
        'AdvPeriodoDesde
        '
        Me.AdvPeriodoDesde.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescMesCierre", Me.ULblDescMesCierreDesde)})
        Me.AdvPeriodoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.AdvPeriodoDesde.EntityName = "Cierre"
        Me.AdvPeriodoDesde.SecondaryDataFields = "IDMesCierre"
        Me.AdvPeriodoDesde.Location = New System.Drawing.Point(115, 48)
        Me.AdvPeriodoDesde.Name = "AdvPeriodoDesde"
        Me.AdvPeriodoDesde.Size = New System.Drawing.Size(100, 23)
        Me.AdvPeriodoDesde.TabIndex = 3
        '
        'ULblDescMesCierreDesde
        '
        Me.ULblDescMesCierreDesde.Location = New System.Drawing.Point(221, 48)
        Me.ULblDescMesCierreDesde.Name = "ULblDescMesCierreDesde"
        Me.ULblDescMesCierreDesde.Size = New System.Drawing.Size(298, 23)
        Me.ULblDescMesCierreDesde.TabIndex = 7
        '
        'LblPeriodoHasta
        '
        Me.LblPeriodoHasta.Location = New System.Drawing.Point(12, 82)
        Me.LblPeriodoHasta.Name = "LblPeriodoHasta"
        Me.LblPeriodoHasta.Size = New System.Drawing.Size(95, 13)
        Me.LblPeriodoHasta.TabIndex = 4
        Me.LblPeriodoHasta.Text = "Período Hasta"
        '
        'AdvPeriodoHasta
        '
        Me.AdvPeriodoHasta.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescMesCierre", Me.ULblDescMesCierreHasta)})
        Me.AdvPeriodoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvPeriodoHasta.EntityName = "Cierre"
        Me.AdvPeriodoHasta.SecondaryDataFields = "IDMesCierre"
        Me.AdvPeriodoHasta.Location = New System.Drawing.Point(115, 77)
        Me.AdvPeriodoHasta.Name = "AdvPeriodoHasta"
        Me.AdvPeriodoHasta.Size = New System.Drawing.Size(100, 23)
        Me.AdvPeriodoHasta.TabIndex = 5
        '
        'ULblDescMesCierreHasta
        '
        Me.ULblDescMesCierreHasta.Location = New System.Drawing.Point(221, 77)
        Me.ULblDescMesCierreHasta.Name = "ULblDescMesCierreHasta"
        Me.ULblDescMesCierreHasta.Size = New System.Drawing.Size(298, 23)
        Me.ULblDescMesCierreHasta.TabIndex = 8
        '
        'FrmCentros
        '
        Me.FrmCentros.Controls.Add(Me.GrdCentros)
        Me.FrmCentros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmCentros.Location = New System.Drawing.Point(0, 114)
        Me.FrmCentros.Name = "FrmCentros"
        Me.FrmCentros.Size = New System.Drawing.Size(531, 209)
        Me.FrmCentros.TabIndex = 2
        Me.FrmCentros.TabStop = False
        Me.FrmCentros.Text = "Centros Destino"
        '
        'GrdCentros
        '
        GrdCentros_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true"">" & _
            "<Column0 ID=""IDCentroCoste""><Caption>Centro Coste</Caption><DataMember>IDCentroCoste</DataMember><Key>IDCentroCoste</Key><Position>0</Position><Width>120</Width></Column0>" & _
            "<Column1 ID=""DescCentroCoste""><Caption>Descripción</Caption><DataMember>DescCentroCoste</DataMember><EditType>NoEdit</EditType><Key>DescCentroCoste</Key><Position>1</Position><Width>260</Width></Column1>" & _
            "<Column2 ID=""PorcenReparto""><Caption>% Reparto</Caption><DataMember>PorcenReparto</DataMember><FormatString>#,##0.00</FormatString><Key>PorcenReparto</Key><Position>2</Position><TextAlignment>Far</TextAlignment><HeaderAlignment>Far</HeaderAlignment><Width>90</Width></Column2>" & _
            "</Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.GrdCentros.DesignTimeLayout = GrdCentros_DesignTimeLayout
        Me.GrdCentros.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCentroCoste", "CentroCosteAnalitica", "IDCentroCoste", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCentroCoste", "DescCentroCoste")}))})
        Me.GrdCentros.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GrdCentros.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GrdCentros.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdCentros.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdCentros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdCentros.Location = New System.Drawing.Point(3, 17)
        Me.GrdCentros.Name = "GrdCentros"
        Me.GrdCentros.Size = New System.Drawing.Size(525, 189)
        Me.GrdCentros.TabIndex = 0
        '
        'frmReasignarAnalitica
        '
        Me.CancelButton = Me.BtnCancelar
        Me.ClientSize = New System.Drawing.Size(531, 373)
        Me.Controls.Add(Me.FrmCentros)
        Me.Controls.Add(Me.FrmFiltros)
        Me.Controls.Add(Me.PnlButtons)
        Me.Name = "frmReasignarAnalitica"
        Me.Text = "Reasignar Analítica"
        Me.PnlButtons.ResumeLayout(False)
        Me.FrmFiltros.ResumeLayout(False)
        Me.FrmCentros.ResumeLayout(False)
        CType(Me.GrdCentros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmFiltros As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblCentroOrigen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCentroOrigen As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ULblDescCentro As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblPeriodoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvPeriodoDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ULblDescMesCierreDesde As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblPeriodoHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvPeriodoHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ULblDescMesCierreHasta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents FrmCentros As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GrdCentros As Cyrinex.Expertis.Engine.UI.Grid
End Class
