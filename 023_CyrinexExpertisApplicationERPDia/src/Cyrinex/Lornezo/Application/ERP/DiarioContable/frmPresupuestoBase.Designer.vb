Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class frmPresupuestoBase
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Protected Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Protected Friend WithEvents cmdAplicar As Cyrinex.Expertis.Engine.UI.Button
    Protected Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Protected Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Protected Friend WithEvents jngPresupuesto As Cyrinex.Expertis.Engine.UI.Grid
    Protected Friend WithEvents lblfwiEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Protected Friend WithEvents fwiEjercicio As Cyrinex.Expertis.Engine.UI.TextBox
    Protected Friend WithEvents lblcfwiEjercicio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents SubGrid As Cyrinex.Expertis.Engine.UI.Grid
    Protected Friend WithEvents fwiDescCentroGestion As Cyrinex.Expertis.Engine.UI.TextBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPresupuestoBase))
        Dim jngPresupuesto_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim SubGrid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.cmdAplicar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.jngPresupuesto = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblcfwiEjercicio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblfwiEjercicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiEjercicio = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiDescCentroGestion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.SubGrid = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.jngPresupuesto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.SubGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdAplicar
        '
        Me.cmdAplicar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAplicar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdAplicar.Location = New System.Drawing.Point(585, 288)
        Me.cmdAplicar.Name = "cmdAplicar"
        Me.cmdAplicar.Size = New System.Drawing.Size(86, 27)
        Me.cmdAplicar.TabIndex = 11
        Me.cmdAplicar.Text = "Aplicar"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(491, 288)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(86, 27)
        Me.cmdCancelar.TabIndex = 10
        Me.cmdCancelar.Text = "Cancelar"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdAceptar.Location = New System.Drawing.Point(400, 288)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(86, 27)
        Me.cmdAceptar.TabIndex = 9
        Me.cmdAceptar.Text = "Aceptar"
        '
        'jngPresupuesto
        '
        Me.jngPresupuesto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        jngPresupuesto_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition /></RootTable></GridEXLayoutData>"
        Me.jngPresupuesto.DesignTimeLayout = jngPresupuesto_DesignTimeLayout
        Me.jngPresupuesto.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jngPresupuesto.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngPresupuesto.EntityName = "PresupuestoAnaliticoCont"
        Me.jngPresupuesto.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngPresupuesto.FrozenColumns = 1
        Me.jngPresupuesto.Location = New System.Drawing.Point(7, 104)
        Me.jngPresupuesto.Name = "jngPresupuesto"
        Me.jngPresupuesto.PrimaryDataFields = Nothing
        Me.jngPresupuesto.SecondaryDataFields = ""
        Me.jngPresupuesto.Size = New System.Drawing.Size(664, 176)
        Me.jngPresupuesto.TabIndex = 12
        Me.jngPresupuesto.ViewName = ""
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.SubGrid)
        Me.Frame1.Controls.Add(Me.lblcfwiEjercicio)
        Me.Frame1.Controls.Add(Me.lblfwiEjercicio)
        Me.Frame1.Controls.Add(Me.fwiEjercicio)
        Me.Frame1.Location = New System.Drawing.Point(7, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(664, 96)
        Me.Frame1.TabIndex = 13
        Me.Frame1.TabStop = False
        '
        'lblcfwiEjercicio
        '
        Me.lblcfwiEjercicio.Location = New System.Drawing.Point(232, 17)
        Me.lblcfwiEjercicio.Name = "lblcfwiEjercicio"
        Me.lblcfwiEjercicio.Size = New System.Drawing.Size(256, 21)
        Me.lblcfwiEjercicio.TabIndex = 18
        '
        'lblfwiEjercicio
        '
        Me.lblfwiEjercicio.Location = New System.Drawing.Point(13, 17)
        Me.lblfwiEjercicio.Name = "lblfwiEjercicio"
        Me.lblfwiEjercicio.Size = New System.Drawing.Size(110, 13)
        Me.lblfwiEjercicio.TabIndex = 17
        Me.lblfwiEjercicio.Text = "Ejercicio Contable"
        '
        'fwiEjercicio
        '
        Me.fwiEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.fwiEjercicio.Enabled = False
        Me.fwiEjercicio.Location = New System.Drawing.Point(132, 17)
        Me.fwiEjercicio.Name = "fwiEjercicio"
        Me.fwiEjercicio.Size = New System.Drawing.Size(100, 21)
        Me.fwiEjercicio.TabIndex = 16
        '
        'fwiDescCentroGestion
        '
        Me.fwiDescCentroGestion.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.fwiDescCentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDescCentroGestion.Enabled = False
        Me.fwiDescCentroGestion.Location = New System.Drawing.Point(8, 282)
        Me.fwiDescCentroGestion.Name = "fwiDescCentroGestion"
        Me.fwiDescCentroGestion.ReadOnly = True
        Me.fwiDescCentroGestion.Size = New System.Drawing.Size(384, 21)
        Me.fwiDescCentroGestion.TabIndex = 14
        Me.fwiDescCentroGestion.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "xPrevisionesComer.ico")
        '
        'SubGrid
        '
        Me.SubGrid.CellSelectionMode = Janus.Windows.GridEX.CellSelectionMode.SingleCell
        SubGrid_DesignTimeLayout.LayoutString = resources.GetString("SubGrid_DesignTimeLayout.LayoutString")
        Me.SubGrid.DesignTimeLayout = SubGrid_DesignTimeLayout
        Me.SubGrid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.SubGrid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.SubGrid.EntityName = Nothing
        Me.SubGrid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.SubGrid.Location = New System.Drawing.Point(499, 12)
        Me.SubGrid.Name = "SubGrid"
        Me.SubGrid.PrimaryDataFields = Nothing
        Me.SubGrid.ScrollBars = Janus.Windows.GridEX.ScrollBars.None
        Me.SubGrid.SecondaryDataFields = Nothing
        Me.SubGrid.Size = New System.Drawing.Size(165, 21)
        Me.SubGrid.TabIndex = 25
        Me.SubGrid.ViewName = Nothing
        Me.SubGrid.Visible = False
        '
        'frmPresupuestoBase
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(674, 319)
        Me.Controls.Add(Me.fwiDescCentroGestion)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.jngPresupuesto)
        Me.Controls.Add(Me.cmdAplicar)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdAceptar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPresupuestoBase"
        Me.Text = "Presupuestos por Cuenta y Centro de Coste"
        CType(Me.jngPresupuesto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.SubGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
