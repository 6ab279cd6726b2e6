Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
    Partial Public Class frmPresupuestoAgrupacion

        'Form reemplaza a Dispose para limpiar la lista de componentes.
        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        'Requerido por el Diseñador de Windows Forms
        Private components As System.ComponentModel.IContainer

        Friend WithEvents lblfwiAgrupacion As Cyrinex.Expertis.Engine.UI.Label
        Friend WithEvents lblcfwiAgrupacion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Friend WithEvents fwiAgrupacion As Cyrinex.Expertis.Engine.UI.TextBox
        Friend WithEvents FwiDescCCoste As Cyrinex.Expertis.Engine.UI.TextBox
        'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
        'Puede modificarse utilizando el Diseñador de Windows Forms.  
        'No lo modifique con el editor de código.
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Dim layout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
            Me.lblcfwiAgrupacion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
            Me.fwiAgrupacion = New Cyrinex.Expertis.Engine.UI.TextBox
            Me.lblfwiAgrupacion = New Cyrinex.Expertis.Engine.UI.Label
            Me.FwiDescCCoste = New Cyrinex.Expertis.Engine.UI.TextBox
            Me.Frame1.SuspendLayout()
            CType(Me.jngPresupuesto, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'fwiEjercicio
            '
            Me.fwiEjercicio.Location = New System.Drawing.Point(132, 13)
            Me.fwiEjercicio.Name = "fwiEjercicio"
            '
            'lblfwiEjercicio
            '
            Me.lblfwiEjercicio.Location = New System.Drawing.Point(13, 13)
            Me.lblfwiEjercicio.Name = "lblfwiEjercicio"
            '
            'cmdAceptar
            '
            Me.cmdAceptar.Name = "cmdAceptar"
            '
            'cmdCancelar
            '
            Me.cmdCancelar.Name = "cmdCancelar"
            '
            'Frame1
            '
            Me.Frame1.Controls.Add(Me.lblcfwiAgrupacion)
            Me.Frame1.Controls.Add(Me.fwiAgrupacion)
            Me.Frame1.Controls.Add(Me.lblfwiAgrupacion)
            Me.Frame1.Name = "Frame1"
            Me.Frame1.Size = New System.Drawing.Size(664, 72)
            Me.Frame1.Controls.SetChildIndex(Me.fwiEjercicio, 0)
            Me.Frame1.Controls.SetChildIndex(Me.lblfwiEjercicio, 0)
            Me.Frame1.Controls.SetChildIndex(Me.lblcfwiEjercicio, 0)
            Me.Frame1.Controls.SetChildIndex(Me.lblfwiAgrupacion, 0)
            Me.Frame1.Controls.SetChildIndex(Me.fwiAgrupacion, 0)
            Me.Frame1.Controls.SetChildIndex(Me.lblcfwiAgrupacion, 0)
            '
            'cmdAplicar
            '
            Me.cmdAplicar.Name = "cmdAplicar"
            '
            'fwiDescCentroGestion
            '
            Me.fwiDescCentroGestion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)), System.Windows.Forms.AnchorStyles)
            Me.fwiDescCentroGestion.Location = New System.Drawing.Point(8, 273)
            Me.fwiDescCentroGestion.Name = "fwiDescCentroGestion"
            '
            'jngPresupuesto
            '
            layout.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
            Me.jngPresupuesto.DesignTimeLayout = layout
            Me.jngPresupuesto.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
            Me.jngPresupuesto.Location = New System.Drawing.Point(7, 74)
            Me.jngPresupuesto.Name = "jngPresupuesto"
            Me.jngPresupuesto.Size = New System.Drawing.Size(664, 196)
            '
            'lblcfwiEjercicio
            '
            Me.lblcfwiEjercicio.Location = New System.Drawing.Point(232, 13)
            Me.lblcfwiEjercicio.Name = "lblcfwiEjercicio"
            '
            'lblcfwiAgrupacion
            '
            Me.lblcfwiAgrupacion.Location = New System.Drawing.Point(232, 44)
            Me.lblcfwiAgrupacion.Name = "lblcfwiAgrupacion"
            Me.lblcfwiAgrupacion.Size = New System.Drawing.Size(256, 21)
            Me.lblcfwiAgrupacion.TabIndex = 26
            '
            'fwiAgrupacion
            '
            Me.fwiAgrupacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.fwiAgrupacion.Enabled = False
            Me.fwiAgrupacion.Location = New System.Drawing.Point(132, 44)
            Me.fwiAgrupacion.Name = "fwiAgrupacion"
            Me.fwiAgrupacion.Size = New System.Drawing.Size(100, 21)
            Me.fwiAgrupacion.TabIndex = 25
            '
            'lblfwiAgrupacion
            '
            Me.lblfwiAgrupacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.lblfwiAgrupacion.Location = New System.Drawing.Point(13, 44)
            Me.lblfwiAgrupacion.Name = "lblfwiAgrupacion"
            Me.lblfwiAgrupacion.Size = New System.Drawing.Size(68, 17)
            Me.lblfwiAgrupacion.TabIndex = 24
            Me.lblfwiAgrupacion.Text = "Agrupación"
            '
            'FwiDescCCoste
            '
            Me.FwiDescCCoste.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)), System.Windows.Forms.AnchorStyles)
            Me.FwiDescCCoste.Enabled = False
            Me.FwiDescCCoste.Location = New System.Drawing.Point(8, 296)
            Me.FwiDescCCoste.Name = "FwiDescCCoste"
            Me.FwiDescCCoste.ReadOnly = True
            Me.FwiDescCCoste.Size = New System.Drawing.Size(384, 21)
            Me.FwiDescCCoste.TabIndex = 16
            Me.FwiDescCCoste.Visible = False
            '
            'frmPresupuestoAgrupacion
            '
            Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
            Me.ClientSize = New System.Drawing.Size(674, 319)
            Me.Controls.Add(Me.FwiDescCCoste)
            Me.Name = "frmPresupuestoAgrupacion"
            Me.Text = ""
            Me.Controls.SetChildIndex(Me.cmdAceptar, 0)
            Me.Controls.SetChildIndex(Me.cmdCancelar, 0)
            Me.Controls.SetChildIndex(Me.cmdAplicar, 0)
            Me.Controls.SetChildIndex(Me.jngPresupuesto, 0)
            Me.Controls.SetChildIndex(Me.Frame1, 0)
            Me.Controls.SetChildIndex(Me.fwiDescCentroGestion, 0)
            Me.Controls.SetChildIndex(Me.FwiDescCCoste, 0)
            Me.Frame1.ResumeLayout(False)
            CType(Me.jngPresupuesto, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub
    End Class
End Namespace
