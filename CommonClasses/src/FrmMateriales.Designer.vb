<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMateriales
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
        Dim jngMateriales_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.frmDatos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblPreventivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDPreventivo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDescPreventivo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblActivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDActivo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDescActivo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.pnlBotones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.jngMateriales = New Cyrinex.Expertis.Engine.UI.Grid
        Me.frmDatos.SuspendLayout()
        Me.pnlBotones.SuspendLayout()
        CType(Me.jngMateriales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frmDatos
        '
        Me.frmDatos.Controls.Add(Me.lblPreventivo)
        Me.frmDatos.Controls.Add(Me.txtIDPreventivo)
        Me.frmDatos.Controls.Add(Me.lblDescPreventivo)
        Me.frmDatos.Controls.Add(Me.lblActivo)
        Me.frmDatos.Controls.Add(Me.txtIDActivo)
        Me.frmDatos.Controls.Add(Me.lblDescActivo)
        Me.frmDatos.Dock = System.Windows.Forms.DockStyle.Top
        Me.frmDatos.Location = New System.Drawing.Point(0, 0)
        Me.frmDatos.Name = "frmDatos"
        Me.frmDatos.Size = New System.Drawing.Size(520, 76)
        Me.frmDatos.TabIndex = 0
        Me.frmDatos.TabStop = False
        Me.frmDatos.Text = "Preventivo"
        '
        'lblPreventivo
        '
        Me.lblPreventivo.Location = New System.Drawing.Point(10, 22)
        Me.lblPreventivo.Name = "lblPreventivo"
        Me.lblPreventivo.Size = New System.Drawing.Size(80, 13)
        Me.lblPreventivo.TabIndex = 0
        Me.lblPreventivo.Text = "Preventivo"
        '
        'txtIDPreventivo
        '
        Me.txtIDPreventivo.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDPreventivo.Enabled = False
        Me.txtIDPreventivo.Location = New System.Drawing.Point(94, 18)
        Me.txtIDPreventivo.Name = "txtIDPreventivo"
        Me.txtIDPreventivo.Size = New System.Drawing.Size(100, 21)
        Me.txtIDPreventivo.TabIndex = 1
        '
        'lblDescPreventivo
        '
        Me.lblDescPreventivo.Location = New System.Drawing.Point(200, 18)
        Me.lblDescPreventivo.Name = "lblDescPreventivo"
        Me.lblDescPreventivo.Size = New System.Drawing.Size(308, 21)
        Me.lblDescPreventivo.TabIndex = 2
        '
        'lblActivo
        '
        Me.lblActivo.Location = New System.Drawing.Point(10, 48)
        Me.lblActivo.Name = "lblActivo"
        Me.lblActivo.Size = New System.Drawing.Size(80, 13)
        Me.lblActivo.TabIndex = 3
        Me.lblActivo.Text = "Activo"
        '
        'txtIDActivo
        '
        Me.txtIDActivo.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDActivo.Enabled = False
        Me.txtIDActivo.Location = New System.Drawing.Point(94, 44)
        Me.txtIDActivo.Name = "txtIDActivo"
        Me.txtIDActivo.Size = New System.Drawing.Size(100, 21)
        Me.txtIDActivo.TabIndex = 4
        '
        'lblDescActivo
        '
        Me.lblDescActivo.Location = New System.Drawing.Point(200, 44)
        Me.lblDescActivo.Name = "lblDescActivo"
        Me.lblDescActivo.Size = New System.Drawing.Size(308, 21)
        Me.lblDescActivo.TabIndex = 5
        '
        'pnlBotones
        '
        Me.pnlBotones.Controls.Add(Me.btnAceptar)
        Me.pnlBotones.Controls.Add(Me.btnCancelar)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Location = New System.Drawing.Point(0, 316)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(520, 44)
        Me.pnlBotones.TabIndex = 2
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(160, 8)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(90, 28)
        Me.btnAceptar.TabIndex = 0
        Me.btnAceptar.Text = "Aceptar"
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(270, 8)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(90, 28)
        Me.btnCancelar.TabIndex = 1
        Me.btnCancelar.Text = "Cancelar"
        '
        'jngMateriales
        '
        jngMateriales_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true"">" & _
            "<Column0 ID=""IDArticulo""><Caption>Artículo</Caption><DataMember>IDArticulo</DataMember><Key>IDArticulo</Key><Position>0</Position><Width>120</Width></Column0>" & _
            "<Column1 ID=""DescArticulo""><Caption>Descripción</Caption><DataMember>DescArticulo</DataMember><EditType>NoEdit</EditType><Key>DescArticulo</Key><Position>1</Position><Width>260</Width></Column1>" & _
            "<Column2 ID=""QCantidad""><Caption>Cantidad</Caption><DataMember>QCantidad</DataMember><FormatString>#,##0.00</FormatString><Key>QCantidad</Key><Position>2</Position><TextAlignment>Far</TextAlignment><HeaderAlignment>Far</HeaderAlignment><Width>90</Width></Column2>" & _
            "</Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.jngMateriales.DesignTimeLayout = jngMateriales_DesignTimeLayout
        Me.jngMateriales.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo")}))})
        Me.jngMateriales.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.jngMateriales.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.jngMateriales.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngMateriales.EntityName = "PreventivoMaterial"
        Me.jngMateriales.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngMateriales.PrimaryDataFields = "IDLineaActivo"
        Me.jngMateriales.SecondaryDataFields = "IDLineaActivo"
        Me.jngMateriales.ViewName = "vFrmMntoPreventivoMaterial"
        Me.jngMateriales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngMateriales.Location = New System.Drawing.Point(0, 76)
        Me.jngMateriales.Name = "jngMateriales"
        Me.jngMateriales.Size = New System.Drawing.Size(520, 240)
        Me.jngMateriales.TabIndex = 1
        '
        'FrmMateriales
        '
        Me.CancelButton = Me.btnCancelar
        Me.EntityName = "PreventivoActivo"
        Me.ViewName = "tbPreventivoActivo"
        Me.ClientSize = New System.Drawing.Size(520, 360)
        Me.Controls.Add(Me.jngMateriales)
        Me.Controls.Add(Me.pnlBotones)
        Me.Controls.Add(Me.frmDatos)
        Me.Name = "FrmMateriales"
        Me.Text = "Materiales"
        Me.frmDatos.ResumeLayout(False)
        Me.pnlBotones.ResumeLayout(False)
        CType(Me.jngMateriales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents frmDatos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblPreventivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDPreventivo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDescPreventivo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblActivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDActivo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDescActivo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents pnlBotones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents jngMateriales As Cyrinex.Expertis.Engine.UI.Grid
End Class
