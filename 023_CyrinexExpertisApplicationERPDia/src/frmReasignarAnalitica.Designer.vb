Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReasignarAnalitica
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GrdCentros_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReasignarAnalitica))
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmFiltros = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ULblDescCentro = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvPeriodoHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblPeriodoHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvPeriodoDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblPeriodoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCentroOrigen = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblCentroOrigen = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmCentros = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdCentros = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ULblDescMesCierreDesde = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ULblDescMesCierreHasta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.PnlButtons.SuspendLayout()
        Me.FrmFiltros.SuspendLayout()
        Me.FrmCentros.SuspendLayout()
        CType(Me.GrdCentros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 323)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(531, 50)
        Me.PnlButtons.TabIndex = 0
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(274, 8)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(87, 34)
        Me.BtnCancelar.TabIndex = 1
        Me.BtnCancelar.Text = "Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(169, 8)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(87, 34)
        Me.BtnAceptar.TabIndex = 0
        Me.BtnAceptar.Text = "Aceptar"
        '
        'FrmFiltros
        '
        Me.FrmFiltros.Controls.Add(Me.ULblDescMesCierreHasta)
        Me.FrmFiltros.Controls.Add(Me.ULblDescMesCierreDesde)
        Me.FrmFiltros.Controls.Add(Me.ULblDescCentro)
        Me.FrmFiltros.Controls.Add(Me.AdvPeriodoHasta)
        Me.FrmFiltros.Controls.Add(Me.LblPeriodoHasta)
        Me.FrmFiltros.Controls.Add(Me.AdvPeriodoDesde)
        Me.FrmFiltros.Controls.Add(Me.LblPeriodoDesde)
        Me.FrmFiltros.Controls.Add(Me.AdvCentroOrigen)
        Me.FrmFiltros.Controls.Add(Me.LblCentroOrigen)
        Me.FrmFiltros.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmFiltros.Location = New System.Drawing.Point(0, 0)
        Me.FrmFiltros.Name = "FrmFiltros"
        Me.FrmFiltros.Size = New System.Drawing.Size(531, 114)
        Me.FrmFiltros.TabIndex = 1
        Me.FrmFiltros.TabStop = False
        Me.FrmFiltros.Text = "Filtrado"
        '
        'ULblDescCentro
        '
        Me.ULblDescCentro.Location = New System.Drawing.Point(221, 20)
        Me.ULblDescCentro.Name = "ULblDescCentro"
        Me.ULblDescCentro.Size = New System.Drawing.Size(298, 23)
        Me.ULblDescCentro.TabIndex = 6
        '
        'AdvPeriodoHasta
        '
        Me.AdvPeriodoHasta.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescMesCierre", Me.ULblDescMesCierreHasta)})
        Me.AdvPeriodoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvPeriodoHasta.EntityName = "Cierre"
        Me.AdvPeriodoHasta.Location = New System.Drawing.Point(115, 77)
        Me.AdvPeriodoHasta.Name = "AdvPeriodoHasta"
        Me.AdvPeriodoHasta.SecondaryDataFields = "IDMesCierre"
        Me.AdvPeriodoHasta.Size = New System.Drawing.Size(100, 23)
        Me.AdvPeriodoHasta.TabIndex = 5
        '
        'LblPeriodoHasta
        '
        Me.LblPeriodoHasta.Location = New System.Drawing.Point(12, 82)
        Me.LblPeriodoHasta.Name = "LblPeriodoHasta"
        Me.LblPeriodoHasta.Size = New System.Drawing.Size(86, 13)
        Me.LblPeriodoHasta.TabIndex = 4
        Me.LblPeriodoHasta.Text = "Período Hasta"
        '
        'AdvPeriodoDesde
        '
        Me.AdvPeriodoDesde.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescMesCierre", Me.ULblDescMesCierreDesde)})
        Me.AdvPeriodoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.AdvPeriodoDesde.EntityName = "Cierre"
        Me.AdvPeriodoDesde.Location = New System.Drawing.Point(115, 48)
        Me.AdvPeriodoDesde.Name = "AdvPeriodoDesde"
        Me.AdvPeriodoDesde.SecondaryDataFields = "IDMesCierre"
        Me.AdvPeriodoDesde.Size = New System.Drawing.Size(100, 23)
        Me.AdvPeriodoDesde.TabIndex = 3
        '
        'LblPeriodoDesde
        '
        Me.LblPeriodoDesde.Location = New System.Drawing.Point(12, 53)
        Me.LblPeriodoDesde.Name = "LblPeriodoDesde"
        Me.LblPeriodoDesde.Size = New System.Drawing.Size(90, 13)
        Me.LblPeriodoDesde.TabIndex = 2
        Me.LblPeriodoDesde.Text = "Período Desde"
        '
        'AdvCentroOrigen
        '
        Me.AdvCentroOrigen.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCentroCoste", Me.ULblDescCentro)})
        Me.AdvCentroOrigen.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCentroOrigen.EntityName = "CentroCosteAnalitica"
        Me.AdvCentroOrigen.Location = New System.Drawing.Point(115, 20)
        Me.AdvCentroOrigen.Name = "AdvCentroOrigen"
        Me.AdvCentroOrigen.SecondaryDataFields = "IDCentroCoste"
        Me.AdvCentroOrigen.Size = New System.Drawing.Size(100, 23)
        Me.AdvCentroOrigen.TabIndex = 1
        '
        'LblCentroOrigen
        '
        Me.LblCentroOrigen.Location = New System.Drawing.Point(12, 20)
        Me.LblCentroOrigen.Name = "LblCentroOrigen"
        Me.LblCentroOrigen.Size = New System.Drawing.Size(88, 13)
        Me.LblCentroOrigen.TabIndex = 0
        Me.LblCentroOrigen.Text = "Centro Origen"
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
        Me.GrdCentros.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCentroCoste", "CentroCosteAnalitica", "IDCentroCoste", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCentroCoste", "DescCentroCoste")}))})
        GrdCentros_DesignTimeLayout.LayoutString = resources.GetString("GrdCentros_DesignTimeLayout.LayoutString")
        Me.GrdCentros.DesignTimeLayout = GrdCentros_DesignTimeLayout
        Me.GrdCentros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdCentros.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdCentros.EntityName = Nothing
        Me.GrdCentros.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdCentros.Location = New System.Drawing.Point(3, 17)
        Me.GrdCentros.Name = "GrdCentros"
        Me.GrdCentros.PrimaryDataFields = Nothing
        Me.GrdCentros.SecondaryDataFields = Nothing
        Me.GrdCentros.Size = New System.Drawing.Size(525, 189)
        Me.GrdCentros.TabIndex = 0
        Me.GrdCentros.ViewName = Nothing
        '
        'ULblDescMesCierreDesde
        '
        Me.ULblDescMesCierreDesde.Location = New System.Drawing.Point(221, 48)
        Me.ULblDescMesCierreDesde.Name = "ULblDescMesCierreDesde"
        Me.ULblDescMesCierreDesde.Size = New System.Drawing.Size(298, 23)
        Me.ULblDescMesCierreDesde.TabIndex = 7
        '
        'ULblDescMesCierreHasta
        '
        Me.ULblDescMesCierreHasta.Location = New System.Drawing.Point(221, 77)
        Me.ULblDescMesCierreHasta.Name = "ULblDescMesCierreHasta"
        Me.ULblDescMesCierreHasta.Size = New System.Drawing.Size(298, 23)
        Me.ULblDescMesCierreHasta.TabIndex = 8
        '
        'frmReasignarAnalitica
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(531, 373)
        Me.Controls.Add(Me.FrmCentros)
        Me.Controls.Add(Me.FrmFiltros)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReasignarAnalitica"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reasignar Analítica"
        Me.PnlButtons.ResumeLayout(False)
        Me.FrmFiltros.ResumeLayout(False)
        Me.FrmFiltros.PerformLayout()
        Me.FrmCentros.ResumeLayout(False)
        CType(Me.GrdCentros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmFiltros As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmCentros As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GrdCentros As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents AdvPeriodoHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblPeriodoHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvPeriodoDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblPeriodoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCentroOrigen As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblCentroOrigen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblDescCentro As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ULblDescMesCierreHasta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ULblDescMesCierreDesde As Cyrinex.Expertis.Engine.UI.UnderLineLabel
End Class
End Namespace
