Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPresupuestoCentro
    Inherits frmPresupuestoBase
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents fwiCentro As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiCentro As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiCentro As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents FwiDescCContable As Cyrinex.Expertis.Engine.UI.TextBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.fwiCentro = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiCentro = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiCentro = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FwiDescCContable = New Cyrinex.Expertis.Engine.UI.TextBox
        CType(Me.jngPresupuesto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdAplicar
        '
        Me.cmdAplicar.Location = New System.Drawing.Point(626, 315)
        Me.cmdAplicar.Name = "cmdAplicar"
        Me.cmdAplicar.Size = New System.Drawing.Size(92, 27)
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(526, 315)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(92, 27)
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(428, 315)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(92, 27)
        '
        'jngPresupuesto
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""""><Bound" & _
            ">False</Bound><Position>0</Position><TextAlignment>Near</TextAlignment></Column0" & _
            "><Column1 ID=""""><Bound>False</Bound><Position>1</Position><TextAlignment>Near<" & _
            "/TextAlignment></Column1></Columns><GroupCondition ID="""" /><SortKeys Collection" & _
            "=""true""><SortKey0 ID=""SortKey0""><ColIndex>1</ColIndex></SortKey0></SortKeys></" & _
            "RootTable></GridEXLayoutData>"
        Me.jngPresupuesto.DesignTimeLayout = GridEXLayout1
        Me.jngPresupuesto.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jngPresupuesto.Location = New System.Drawing.Point(7, 79)
        Me.jngPresupuesto.Name = "jngPresupuesto"
        Me.jngPresupuesto.Size = New System.Drawing.Size(711, 217)
        '
        'lblfwiEjercicio
        '
        Me.lblfwiEjercicio.Location = New System.Drawing.Point(14, 13)
        Me.lblfwiEjercicio.Name = "lblfwiEjercicio"
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.lblcfwiCentro)
        Me.Frame1.Controls.Add(Me.fwiCentro)
        Me.Frame1.Controls.Add(Me.lblfwiCentro)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(711, 72)
        Me.Frame1.Controls.SetChildIndex(Me.fwiEjercicio, 0)
        Me.Frame1.Controls.SetChildIndex(Me.lblfwiEjercicio, 0)
        Me.Frame1.Controls.SetChildIndex(Me.lblcfwiEjercicio, 0)
        Me.Frame1.Controls.SetChildIndex(Me.lblfwiCentro, 0)
        Me.Frame1.Controls.SetChildIndex(Me.fwiCentro, 0)
        Me.Frame1.Controls.SetChildIndex(Me.lblcfwiCentro, 0)
        '
        'fwiEjercicio
        '
        Me.fwiEjercicio.Location = New System.Drawing.Point(141, 13)
        Me.fwiEjercicio.Name = "fwiEjercicio"
        Me.fwiEjercicio.Size = New System.Drawing.Size(107, 21)
        '
        'fwiDescCentroGestion
        '
        Me.fwiDescCentroGestion.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.fwiDescCentroGestion.Location = New System.Drawing.Point(9, 301)
        Me.fwiDescCentroGestion.Name = "fwiDescCentroGestion"
        Me.fwiDescCentroGestion.Size = New System.Drawing.Size(411, 21)
        '
        'lblcfwiEjercicio
        '
        Me.lblcfwiEjercicio.Location = New System.Drawing.Point(248, 13)
        Me.lblcfwiEjercicio.Name = "lblcfwiEjercicio"
        Me.lblcfwiEjercicio.Size = New System.Drawing.Size(274, 21)
        '
        'fwiCentro
        '
        Me.fwiCentro.Anchor = (CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles))
        Me.fwiCentro.Enabled = False
        Me.fwiCentro.Location = New System.Drawing.Point(141, 43)
        Me.fwiCentro.Name = "fwiCentro"
        Me.fwiCentro.Size = New System.Drawing.Size(107, 21)
        Me.fwiCentro.TabIndex = 22
        '
        'lblfwiCentro
        '
        Me.lblfwiCentro.Anchor = (CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles))
        Me.lblfwiCentro.Location = New System.Drawing.Point(14, 43)
        Me.lblfwiCentro.Name = "lblfwiCentro"
        Me.lblfwiCentro.Size = New System.Drawing.Size(78, 17)
        Me.lblfwiCentro.TabIndex = 21
        Me.lblfwiCentro.Text = "Centro Coste"
        '
        'lblcfwiCentro
        '
        Me.lblcfwiCentro.Location = New System.Drawing.Point(248, 40)
        Me.lblcfwiCentro.Name = "lblcfwiCentro"
        Me.lblcfwiCentro.Size = New System.Drawing.Size(272, 24)
        Me.lblcfwiCentro.TabIndex = 23
        '
        'FwiDescCContable
        '
        Me.FwiDescCContable.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.FwiDescCContable.Enabled = False
        Me.FwiDescCContable.Location = New System.Drawing.Point(9, 326)
        Me.FwiDescCContable.Name = "FwiDescCContable"
        Me.FwiDescCContable.ReadOnly = True
        Me.FwiDescCContable.Size = New System.Drawing.Size(411, 21)
        Me.FwiDescCContable.TabIndex = 16
        Me.FwiDescCContable.Visible = False
        '
        'frmPresupuestoCentro
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(722, 351)
        Me.Controls.Add(Me.FwiDescCContable)
        Me.Name = "frmPresupuestoCentro"
        Me.Text = ""
        Me.Controls.SetChildIndex(Me.cmdAceptar, 0)
        Me.Controls.SetChildIndex(Me.cmdCancelar, 0)
        Me.Controls.SetChildIndex(Me.cmdAplicar, 0)
        Me.Controls.SetChildIndex(Me.jngPresupuesto, 0)
        Me.Controls.SetChildIndex(Me.Frame1, 0)
        Me.Controls.SetChildIndex(Me.fwiDescCentroGestion, 0)
        Me.Controls.SetChildIndex(Me.FwiDescCContable, 0)
        CType(Me.jngPresupuesto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
