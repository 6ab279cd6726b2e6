Option Compare Text
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelGenAnalisis
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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
        Me.components = New System.ComponentModel.Container()
        Dim GrdOrigenAnalisis_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelGenAnalisis))
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.FrmOrigen = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.GrdOrigenAnalisis = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.PnlActionsGrid = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FrmFiltrado = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.BtnFiltrar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.TxtFilDescripcion = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.FrmSeleccion = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.BtnCheckAll = New Cyrinex.Expertis.Engine.UI.Button()
        Me.BtnUnCheckAll = New Cyrinex.Expertis.Engine.UI.Button()
        Me.PnlButtons.suspendlayout()
        Me.FrmOrigen.SuspendLayout()
        CType(Me.GrdOrigenAnalisis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlActionsGrid.suspendlayout()
        Me.FrmFiltrado.SuspendLayout()
        Me.FrmSeleccion.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 504)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(476, 53)
        Me.PnlButtons.TabIndex = 0
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(241, 9)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(85, 35)
        Me.BtnCancelar.TabIndex = 1
        Me.BtnCancelar.Text = "Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(150, 9)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(85, 35)
        Me.BtnAceptar.TabIndex = 0
        Me.BtnAceptar.Text = "Aceptar"
        '
        'FrmOrigen
        '
        Me.FrmOrigen.Controls.Add(Me.GrdOrigenAnalisis)
        Me.FrmOrigen.Controls.Add(Me.PnlActionsGrid)
        Me.FrmOrigen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmOrigen.Location = New System.Drawing.Point(0, 0)
        Me.FrmOrigen.Name = "FrmOrigen"
        Me.FrmOrigen.Size = New System.Drawing.Size(476, 504)
        Me.FrmOrigen.TabIndex = 1
        Me.FrmOrigen.TabStop = False
        Me.FrmOrigen.Text = "Listado de "
        '
        'GrdOrigenAnalisis
        '
        GrdOrigenAnalisis_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition /></RootTable></GridEXLayoutData>"
        Me.GrdOrigenAnalisis.DesignTimeLayout = GrdOrigenAnalisis_DesignTimeLayout
        Me.GrdOrigenAnalisis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdOrigenAnalisis.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdOrigenAnalisis.EntityName = Nothing
        Me.GrdOrigenAnalisis.Location = New System.Drawing.Point(3, 66)
        Me.GrdOrigenAnalisis.Name = "GrdOrigenAnalisis"
        Me.GrdOrigenAnalisis.PrimaryDataFields = Nothing
        Me.GrdOrigenAnalisis.SecondaryDataFields = Nothing
        Me.GrdOrigenAnalisis.Size = New System.Drawing.Size(470, 435)
        Me.GrdOrigenAnalisis.TabIndex = 0
        Me.GrdOrigenAnalisis.UseCheck = True
        Me.GrdOrigenAnalisis.ViewName = Nothing
        '
        'PnlActionsGrid
        '
        Me.PnlActionsGrid.Controls.Add(Me.FrmFiltrado)
        Me.PnlActionsGrid.Controls.Add(Me.FrmSeleccion)
        Me.PnlActionsGrid.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlActionsGrid.Location = New System.Drawing.Point(3, 17)
        Me.PnlActionsGrid.Name = "PnlActionsGrid"
        Me.PnlActionsGrid.Size = New System.Drawing.Size(470, 49)
        Me.PnlActionsGrid.TabIndex = 1
        '
        'FrmFiltrado
        '
        Me.FrmFiltrado.Controls.Add(Me.BtnFiltrar)
        Me.FrmFiltrado.Controls.Add(Me.TxtFilDescripcion)
        Me.FrmFiltrado.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmFiltrado.Location = New System.Drawing.Point(124, 0)
        Me.FrmFiltrado.Name = "FrmFiltrado"
        Me.FrmFiltrado.Size = New System.Drawing.Size(346, 49)
        Me.FrmFiltrado.TabIndex = 3
        Me.FrmFiltrado.TabStop = False
        Me.FrmFiltrado.Text = "Filtro Descripción"
        '
        'BtnFiltrar
        '
        Me.BtnFiltrar.Icon = CType(resources.GetObject("BtnFiltrar.Icon"), System.Drawing.Icon)
        Me.BtnFiltrar.Location = New System.Drawing.Point(286, 20)
        Me.BtnFiltrar.Name = "BtnFiltrar"
        Me.BtnFiltrar.Size = New System.Drawing.Size(51, 23)
        Me.BtnFiltrar.TabIndex = 1
        '
        'TxtFilDescripcion
        '
        Me.TxtFilDescripcion.DisabledBackColor = System.Drawing.Color.White
        Me.TxtFilDescripcion.Location = New System.Drawing.Point(6, 22)
        Me.TxtFilDescripcion.Name = "TxtFilDescripcion"
        Me.TxtFilDescripcion.Size = New System.Drawing.Size(274, 21)
        Me.TxtFilDescripcion.TabIndex = 0
        '
        'FrmSeleccion
        '
        Me.FrmSeleccion.Controls.Add(Me.BtnCheckAll)
        Me.FrmSeleccion.Controls.Add(Me.BtnUnCheckAll)
        Me.FrmSeleccion.Dock = System.Windows.Forms.DockStyle.Left
        Me.FrmSeleccion.Location = New System.Drawing.Point(0, 0)
        Me.FrmSeleccion.Name = "FrmSeleccion"
        Me.FrmSeleccion.Size = New System.Drawing.Size(124, 49)
        Me.FrmSeleccion.TabIndex = 2
        Me.FrmSeleccion.TabStop = False
        Me.FrmSeleccion.Text = "Selección"
        '
        'BtnCheckAll
        '
        Me.BtnCheckAll.Icon = CType(resources.GetObject("BtnCheckAll.Icon"), System.Drawing.Icon)
        Me.BtnCheckAll.Location = New System.Drawing.Point(6, 20)
        Me.BtnCheckAll.Name = "BtnCheckAll"
        Me.BtnCheckAll.Size = New System.Drawing.Size(51, 23)
        Me.BtnCheckAll.TabIndex = 0
        '
        'BtnUnCheckAll
        '
        Me.BtnUnCheckAll.Icon = CType(resources.GetObject("BtnUnCheckAll.Icon"), System.Drawing.Icon)
        Me.BtnUnCheckAll.Location = New System.Drawing.Point(63, 20)
        Me.BtnUnCheckAll.Name = "BtnUnCheckAll"
        Me.BtnUnCheckAll.Size = New System.Drawing.Size(51, 23)
        Me.BtnUnCheckAll.TabIndex = 1
        '
        'frmSelGenAnalisis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(476, 557)
        Me.Controls.Add(Me.FrmOrigen)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelGenAnalisis"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generación de Análisis"
        Me.PnlButtons.ResumeLayout(False)
        Me.FrmOrigen.ResumeLayout(False)
        CType(Me.GrdOrigenAnalisis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlActionsGrid.ResumeLayout(False)
        Me.FrmFiltrado.ResumeLayout(False)
        Me.FrmFiltrado.PerformLayout()
        Me.FrmSeleccion.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmOrigen As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GrdOrigenAnalisis As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents PnlActionsGrid As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnUnCheckAll As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCheckAll As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmFiltrado As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents TxtFilDescripcion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FrmSeleccion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents BtnFiltrar As Cyrinex.Expertis.Engine.UI.Button
End Class
