<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIBusquedaCaracteristicas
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
        Me.lblCaracteristica1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCaracteristica1 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblDescCaracteristica1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCaracteristica2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCaracteristica2 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblDescCaracteristica2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCaracteristica3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCaracteristica3 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblDescCaracteristica3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCaracteristica4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCaracteristica4 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblDescCaracteristica4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCaracteristica5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCaracteristica5 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblDescCaracteristica5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDescArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDescArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.btnBuscar = New Cyrinex.Expertis.Engine.UI.Button
        Me.pnlFiltros = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridArticulos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlBotones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.btnAnadirArticulo = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnCerrar = New Cyrinex.Expertis.Engine.UI.Button
        Me.pnlFiltros.SuspendLayout()
        CType(Me.GridArticulos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblCaracteristica1
        '
        Me.lblCaracteristica1.Location = New System.Drawing.Point(12, 16)
        Me.lblCaracteristica1.Name = "lblCaracteristica1"
        Me.lblCaracteristica1.Size = New System.Drawing.Size(100, 13)
        Me.lblCaracteristica1.Text = "Característica 1"
        '
        'AdvCaracteristica1
        '
        Me.AdvCaracteristica1.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCaracteristica1", Me.lblDescCaracteristica1)})
        Me.AdvCaracteristica1.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCaracteristica1.DisplayField = "IDCaracteristica1"
        Me.AdvCaracteristica1.EntityName = "CaracteristicaArticulo1"
        Me.AdvCaracteristica1.Location = New System.Drawing.Point(116, 12)
        Me.AdvCaracteristica1.Name = "AdvCaracteristica1"
        Me.AdvCaracteristica1.PrimaryDataFields = "IDCaracteristica1"
        Me.AdvCaracteristica1.SecondaryDataFields = "IDCaracteristica1"
        Me.AdvCaracteristica1.Size = New System.Drawing.Size(90, 21)
        Me.AdvCaracteristica1.TabIndex = 0
        Me.AdvCaracteristica1.ViewName = "tbCaracteristicaArticulo1"
        '
        'lblDescCaracteristica1
        '
        Me.lblDescCaracteristica1.Location = New System.Drawing.Point(212, 16)
        Me.lblDescCaracteristica1.Name = "lblDescCaracteristica1"
        Me.lblDescCaracteristica1.Size = New System.Drawing.Size(250, 13)
        '
        'lblCaracteristica2
        '
        Me.lblCaracteristica2.Location = New System.Drawing.Point(12, 43)
        Me.lblCaracteristica2.Name = "lblCaracteristica2"
        Me.lblCaracteristica2.Size = New System.Drawing.Size(100, 13)
        Me.lblCaracteristica2.Text = "Característica 2"
        '
        'AdvCaracteristica2
        '
        Me.AdvCaracteristica2.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCaracteristica2", Me.lblDescCaracteristica2)})
        Me.AdvCaracteristica2.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCaracteristica2.DisplayField = "IDCaracteristica2"
        Me.AdvCaracteristica2.EntityName = "CaracteristicaArticulo2"
        Me.AdvCaracteristica2.Location = New System.Drawing.Point(116, 39)
        Me.AdvCaracteristica2.Name = "AdvCaracteristica2"
        Me.AdvCaracteristica2.PrimaryDataFields = "IDCaracteristica2"
        Me.AdvCaracteristica2.SecondaryDataFields = "IDCaracteristica2"
        Me.AdvCaracteristica2.Size = New System.Drawing.Size(90, 21)
        Me.AdvCaracteristica2.TabIndex = 1
        Me.AdvCaracteristica2.ViewName = "tbCaracteristicaArticulo2"
        '
        'lblDescCaracteristica2
        '
        Me.lblDescCaracteristica2.Location = New System.Drawing.Point(212, 43)
        Me.lblDescCaracteristica2.Name = "lblDescCaracteristica2"
        Me.lblDescCaracteristica2.Size = New System.Drawing.Size(250, 13)
        '
        'lblCaracteristica3
        '
        Me.lblCaracteristica3.Location = New System.Drawing.Point(12, 70)
        Me.lblCaracteristica3.Name = "lblCaracteristica3"
        Me.lblCaracteristica3.Size = New System.Drawing.Size(100, 13)
        Me.lblCaracteristica3.Text = "Característica 3"
        '
        'AdvCaracteristica3
        '
        Me.AdvCaracteristica3.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCaracteristica3", Me.lblDescCaracteristica3)})
        Me.AdvCaracteristica3.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCaracteristica3.DisplayField = "IDCaracteristica3"
        Me.AdvCaracteristica3.EntityName = "CaracteristicaArticulo3"
        Me.AdvCaracteristica3.Location = New System.Drawing.Point(116, 66)
        Me.AdvCaracteristica3.Name = "AdvCaracteristica3"
        Me.AdvCaracteristica3.PrimaryDataFields = "IDCaracteristica3"
        Me.AdvCaracteristica3.SecondaryDataFields = "IDCaracteristica3"
        Me.AdvCaracteristica3.Size = New System.Drawing.Size(90, 21)
        Me.AdvCaracteristica3.TabIndex = 2
        Me.AdvCaracteristica3.ViewName = "tbCaracteristicaArticulo3"
        '
        'lblDescCaracteristica3
        '
        Me.lblDescCaracteristica3.Location = New System.Drawing.Point(212, 70)
        Me.lblDescCaracteristica3.Name = "lblDescCaracteristica3"
        Me.lblDescCaracteristica3.Size = New System.Drawing.Size(250, 13)
        '
        'lblCaracteristica4
        '
        Me.lblCaracteristica4.Location = New System.Drawing.Point(12, 97)
        Me.lblCaracteristica4.Name = "lblCaracteristica4"
        Me.lblCaracteristica4.Size = New System.Drawing.Size(100, 13)
        Me.lblCaracteristica4.Text = "Característica 4"
        '
        'AdvCaracteristica4
        '
        Me.AdvCaracteristica4.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCaracteristica4", Me.lblDescCaracteristica4)})
        Me.AdvCaracteristica4.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCaracteristica4.DisplayField = "IDCaracteristica4"
        Me.AdvCaracteristica4.EntityName = "CaracteristicaArticulo4"
        Me.AdvCaracteristica4.Location = New System.Drawing.Point(116, 93)
        Me.AdvCaracteristica4.Name = "AdvCaracteristica4"
        Me.AdvCaracteristica4.PrimaryDataFields = "IDCaracteristica4"
        Me.AdvCaracteristica4.SecondaryDataFields = "IDCaracteristica4"
        Me.AdvCaracteristica4.Size = New System.Drawing.Size(90, 21)
        Me.AdvCaracteristica4.TabIndex = 3
        Me.AdvCaracteristica4.ViewName = "tbCaracteristicaArticulo4"
        '
        'lblDescCaracteristica4
        '
        Me.lblDescCaracteristica4.Location = New System.Drawing.Point(212, 97)
        Me.lblDescCaracteristica4.Name = "lblDescCaracteristica4"
        Me.lblDescCaracteristica4.Size = New System.Drawing.Size(250, 13)
        '
        'lblCaracteristica5
        '
        Me.lblCaracteristica5.Location = New System.Drawing.Point(12, 124)
        Me.lblCaracteristica5.Name = "lblCaracteristica5"
        Me.lblCaracteristica5.Size = New System.Drawing.Size(100, 13)
        Me.lblCaracteristica5.Text = "Característica 5"
        '
        'AdvCaracteristica5
        '
        Me.AdvCaracteristica5.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCaracteristica5", Me.lblDescCaracteristica5)})
        Me.AdvCaracteristica5.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCaracteristica5.DisplayField = "IDCaracteristica5"
        Me.AdvCaracteristica5.EntityName = "CaracteristicaArticulo5"
        Me.AdvCaracteristica5.Location = New System.Drawing.Point(116, 120)
        Me.AdvCaracteristica5.Name = "AdvCaracteristica5"
        Me.AdvCaracteristica5.PrimaryDataFields = "IDCaracteristica5"
        Me.AdvCaracteristica5.SecondaryDataFields = "IDCaracteristica5"
        Me.AdvCaracteristica5.Size = New System.Drawing.Size(90, 21)
        Me.AdvCaracteristica5.TabIndex = 4
        Me.AdvCaracteristica5.ViewName = "tbCaracteristicaArticulo5"
        '
        'lblDescCaracteristica5
        '
        Me.lblDescCaracteristica5.Location = New System.Drawing.Point(212, 124)
        Me.lblDescCaracteristica5.Name = "lblDescCaracteristica5"
        Me.lblDescCaracteristica5.Size = New System.Drawing.Size(250, 13)
        '
        'lblDescArticulo
        '
        Me.lblDescArticulo.Location = New System.Drawing.Point(12, 151)
        Me.lblDescArticulo.Name = "lblDescArticulo"
        Me.lblDescArticulo.Size = New System.Drawing.Size(100, 13)
        Me.lblDescArticulo.Text = "Descripción"
        '
        'txtDescArticulo
        '
        Me.txtDescArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescArticulo.Location = New System.Drawing.Point(116, 147)
        Me.txtDescArticulo.Name = "txtDescArticulo"
        Me.txtDescArticulo.Size = New System.Drawing.Size(346, 21)
        Me.txtDescArticulo.TabIndex = 5
        '
        'btnBuscar
        '
        Me.btnBuscar.Location = New System.Drawing.Point(480, 145)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(102, 26)
        Me.btnBuscar.TabIndex = 6
        Me.btnBuscar.Text = "Buscar"
        '
        'pnlFiltros
        '
        Me.pnlFiltros.Controls.Add(Me.lblCaracteristica1)
        Me.pnlFiltros.Controls.Add(Me.AdvCaracteristica1)
        Me.pnlFiltros.Controls.Add(Me.lblDescCaracteristica1)
        Me.pnlFiltros.Controls.Add(Me.lblCaracteristica2)
        Me.pnlFiltros.Controls.Add(Me.AdvCaracteristica2)
        Me.pnlFiltros.Controls.Add(Me.lblDescCaracteristica2)
        Me.pnlFiltros.Controls.Add(Me.lblCaracteristica3)
        Me.pnlFiltros.Controls.Add(Me.AdvCaracteristica3)
        Me.pnlFiltros.Controls.Add(Me.lblDescCaracteristica3)
        Me.pnlFiltros.Controls.Add(Me.lblCaracteristica4)
        Me.pnlFiltros.Controls.Add(Me.AdvCaracteristica4)
        Me.pnlFiltros.Controls.Add(Me.lblDescCaracteristica4)
        Me.pnlFiltros.Controls.Add(Me.lblCaracteristica5)
        Me.pnlFiltros.Controls.Add(Me.AdvCaracteristica5)
        Me.pnlFiltros.Controls.Add(Me.lblDescCaracteristica5)
        Me.pnlFiltros.Controls.Add(Me.lblDescArticulo)
        Me.pnlFiltros.Controls.Add(Me.txtDescArticulo)
        Me.pnlFiltros.Controls.Add(Me.btnBuscar)
        Me.pnlFiltros.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFiltros.Location = New System.Drawing.Point(0, 0)
        Me.pnlFiltros.Name = "pnlFiltros"
        Me.pnlFiltros.Size = New System.Drawing.Size(600, 181)
        Me.pnlFiltros.TabIndex = 0
        '
        'GridArticulos
        '
        Me.GridArticulos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridArticulos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridArticulos.EntityName = Nothing
        Me.GridArticulos.Location = New System.Drawing.Point(0, 181)
        Me.GridArticulos.Name = "GridArticulos"
        Me.GridArticulos.PrimaryDataFields = Nothing
        Me.GridArticulos.SecondaryDataFields = Nothing
        Me.GridArticulos.Size = New System.Drawing.Size(600, 220)
        Me.GridArticulos.TabIndex = 1
        Me.GridArticulos.ViewName = Nothing
        '
        'pnlBotones
        '
        Me.pnlBotones.Controls.Add(Me.btnCerrar)
        Me.pnlBotones.Controls.Add(Me.btnAnadirArticulo)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Location = New System.Drawing.Point(0, 401)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(600, 40)
        Me.pnlBotones.TabIndex = 2
        '
        'btnAnadirArticulo
        '
        Me.btnAnadirArticulo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnadirArticulo.Location = New System.Drawing.Point(362, 6)
        Me.btnAnadirArticulo.Name = "btnAnadirArticulo"
        Me.btnAnadirArticulo.Size = New System.Drawing.Size(120, 28)
        Me.btnAnadirArticulo.TabIndex = 0
        Me.btnAnadirArticulo.Text = "Añadir Artículo"
        Me.btnAnadirArticulo.Visible = False
        '
        'btnCerrar
        '
        Me.btnCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCerrar.Location = New System.Drawing.Point(488, 6)
        Me.btnCerrar.Name = "btnCerrar"
        Me.btnCerrar.Size = New System.Drawing.Size(102, 28)
        Me.btnCerrar.TabIndex = 1
        Me.btnCerrar.Text = "Cerrar"
        '
        'CIBusquedaCaracteristicas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 441)
        Me.Controls.Add(Me.GridArticulos)
        Me.Controls.Add(Me.pnlBotones)
        Me.Controls.Add(Me.pnlFiltros)
        Me.MinimizeBox = False
        Me.Name = "CIBusquedaCaracteristicas"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Búsqueda de Artículos por Características"
        CType(Me.GridArticulos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFiltros.ResumeLayout(False)
        Me.pnlBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblCaracteristica1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCaracteristica1 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblDescCaracteristica1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCaracteristica2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCaracteristica2 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblDescCaracteristica2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCaracteristica3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCaracteristica3 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblDescCaracteristica3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCaracteristica4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCaracteristica4 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblDescCaracteristica4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCaracteristica5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCaracteristica5 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblDescCaracteristica5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDescArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDescArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents btnBuscar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents pnlFiltros As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GridArticulos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnlBotones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents btnAnadirArticulo As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnCerrar As Cyrinex.Expertis.Engine.UI.Button
End Class
