#Region "Imports"
Option Explicit On
Option Strict On

#End Region

#Region "Mantenimiento del Codigo"
#Const DEBUG_CODE = 0
#End Region
Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
  <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
  Partial Class frmPresupuestoCuenta
    Inherits Cyrinex.Expertis.Application.ERP.DiarioContable.frmPresupuestoBase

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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
      Dim jngPresupuesto_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
      Me.lblfwiCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
      Me.fwiCentroGestion = New Cyrinex.Expertis.Engine.UI.AdvSearch
      Me.cmdDistribuir = New Cyrinex.Expertis.Engine.UI.Button
      Me.lblfwiImporte = New Cyrinex.Expertis.Engine.UI.Label
      Me.fwiCuenta = New Cyrinex.Expertis.Engine.UI.TextBox
      Me.lblfwiCuenta = New Cyrinex.Expertis.Engine.UI.Label
      Me.lblcfwiCuenta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
      Me.FwiImporte = New Cyrinex.Expertis.Engine.UI.NumericTextBox
      Me.FwiDescCCoste = New Cyrinex.Expertis.Engine.UI.TextBox
      CType(Me.jngPresupuesto, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.Frame1.SuspendLayout()
      Me.SuspendLayout()
      '
      'cmdAplicar
      '
      Me.cmdAplicar.Location = New System.Drawing.Point(592, 350)
      Me.cmdAplicar.Name = "cmdAplicar"
      Me.cmdAplicar.Size = New System.Drawing.Size(87, 27)
      '
      'cmdCancelar
      '
      Me.cmdCancelar.Location = New System.Drawing.Point(497, 350)
      Me.cmdCancelar.Name = "cmdCancelar"
      Me.cmdCancelar.Size = New System.Drawing.Size(87, 27)
      '
      'cmdAceptar
      '
      Me.cmdAceptar.Location = New System.Drawing.Point(406, 350)
      Me.cmdAceptar.Name = "cmdAceptar"
      Me.cmdAceptar.Size = New System.Drawing.Size(87, 27)
      '
      'jngPresupuesto
      '
      jngPresupuesto_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""""><Bound>False</Bound><Position>0</Position><TextAlignment>Near</TextAlignment></Column0><Column1 ID=""""><Bound>False</Bound><Position>1</Position><TextAlignment>Near</TextAlignment></Column1></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
      Me.jngPresupuesto.DesignTimeLayout = jngPresupuesto_DesignTimeLayout
      Me.jngPresupuesto.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
      Me.jngPresupuesto.Location = New System.Drawing.Point(9, 130)
      Me.jngPresupuesto.Name = "jngPresupuesto"
      Me.jngPresupuesto.SecondaryDataFields = Nothing
      Me.jngPresupuesto.Size = New System.Drawing.Size(670, 202)
      '
      'lblfwiEjercicio
      '
      Me.lblfwiEjercicio.Location = New System.Drawing.Point(13, 21)
      Me.lblfwiEjercicio.Name = "lblfwiEjercicio"
      '
      'Frame1
      '
      Me.Frame1.Controls.Add(Me.FwiImporte)
      Me.Frame1.Controls.Add(Me.lblcfwiCuenta)
      Me.Frame1.Controls.Add(Me.lblfwiCuenta)
      Me.Frame1.Controls.Add(Me.fwiCuenta)
      Me.Frame1.Controls.Add(Me.lblfwiCentroGestion)
      Me.Frame1.Controls.Add(Me.fwiCentroGestion)
      Me.Frame1.Controls.Add(Me.cmdDistribuir)
      Me.Frame1.Controls.Add(Me.lblfwiImporte)
      Me.Frame1.Name = "Frame1"
      Me.Frame1.Size = New System.Drawing.Size(672, 120)
      Me.Frame1.Controls.SetChildIndex(Me.fwiEjercicio, 0)
      Me.Frame1.Controls.SetChildIndex(Me.lblfwiEjercicio, 0)
      Me.Frame1.Controls.SetChildIndex(Me.lblcfwiEjercicio, 0)
      Me.Frame1.Controls.SetChildIndex(Me.lblfwiImporte, 0)
      Me.Frame1.Controls.SetChildIndex(Me.cmdDistribuir, 0)
      Me.Frame1.Controls.SetChildIndex(Me.fwiCentroGestion, 0)
      Me.Frame1.Controls.SetChildIndex(Me.lblfwiCentroGestion, 0)
      Me.Frame1.Controls.SetChildIndex(Me.fwiCuenta, 0)
      Me.Frame1.Controls.SetChildIndex(Me.lblfwiCuenta, 0)
      Me.Frame1.Controls.SetChildIndex(Me.lblcfwiCuenta, 0)
      Me.Frame1.Controls.SetChildIndex(Me.FwiImporte, 0)
      '
      'fwiEjercicio
      '
      Me.fwiEjercicio.Location = New System.Drawing.Point(134, 21)
      Me.fwiEjercicio.Name = "fwiEjercicio"
      Me.fwiEjercicio.Size = New System.Drawing.Size(101, 21)
      '
      'fwiDescCentroGestion
      '
      Me.fwiDescCentroGestion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
      Me.fwiDescCentroGestion.Location = New System.Drawing.Point(8, 336)
      Me.fwiDescCentroGestion.Name = "fwiDescCentroGestion"
      Me.fwiDescCentroGestion.Size = New System.Drawing.Size(389, 21)
      '
      'lblcfwiEjercicio
      '
      Me.lblcfwiEjercicio.Location = New System.Drawing.Point(235, 21)
      Me.lblcfwiEjercicio.Name = "lblcfwiEjercicio"
      Me.lblcfwiEjercicio.Size = New System.Drawing.Size(259, 21)
      '
      'lblfwiCentroGestion
      '
      Me.lblfwiCentroGestion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.lblfwiCentroGestion.Location = New System.Drawing.Point(377, 88)
      Me.lblfwiCentroGestion.Name = "lblfwiCentroGestion"
      Me.lblfwiCentroGestion.Size = New System.Drawing.Size(89, 17)
      Me.lblfwiCentroGestion.TabIndex = 25
      Me.lblfwiCentroGestion.Text = "Centro Gestión"
      '
      'fwiCentroGestion
      '
      Me.fwiCentroGestion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.fwiCentroGestion.EntityName = "CentroGestion"
      Me.fwiCentroGestion.Location = New System.Drawing.Point(470, 88)
      Me.fwiCentroGestion.Name = "fwiCentroGestion"
      Me.fwiCentroGestion.SecondaryDataFields = "IDCentroGestion"
      Me.fwiCentroGestion.Size = New System.Drawing.Size(93, 21)
      Me.fwiCentroGestion.TabIndex = 35
      Me.fwiCentroGestion.ViewName = "tbMaestroCentroGestion"
      '
      'cmdDistribuir
      '
      Me.cmdDistribuir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.cmdDistribuir.Location = New System.Drawing.Point(584, 88)
      Me.cmdDistribuir.Name = "cmdDistribuir"
      Me.cmdDistribuir.Size = New System.Drawing.Size(81, 25)
      Me.cmdDistribuir.TabIndex = 37
      Me.cmdDistribuir.Text = "Distribuir"
      '
      'lblfwiImporte
      '
      Me.lblfwiImporte.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.lblfwiImporte.Location = New System.Drawing.Point(217, 88)
      Me.lblfwiImporte.Name = "lblfwiImporte"
      Me.lblfwiImporte.Size = New System.Drawing.Size(50, 17)
      Me.lblfwiImporte.TabIndex = 30
      Me.lblfwiImporte.Text = "Importe"
      '
      'fwiCuenta
      '
      Me.fwiCuenta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                  Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
      Me.fwiCuenta.Enabled = False
      Me.fwiCuenta.Location = New System.Drawing.Point(133, 52)
      Me.fwiCuenta.Name = "fwiCuenta"
      Me.fwiCuenta.ReadOnly = True
      Me.fwiCuenta.Size = New System.Drawing.Size(101, 21)
      Me.fwiCuenta.TabIndex = 31
      '
      'lblfwiCuenta
      '
      Me.lblfwiCuenta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                  Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
      Me.lblfwiCuenta.Location = New System.Drawing.Point(13, 52)
      Me.lblfwiCuenta.Name = "lblfwiCuenta"
      Me.lblfwiCuenta.Size = New System.Drawing.Size(44, 17)
      Me.lblfwiCuenta.TabIndex = 32
      Me.lblfwiCuenta.Text = "Cuenta"
      '
      'lblcfwiCuenta
      '
      Me.lblcfwiCuenta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                  Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
      Me.lblcfwiCuenta.Location = New System.Drawing.Point(234, 52)
      Me.lblcfwiCuenta.Name = "lblcfwiCuenta"
      Me.lblcfwiCuenta.Size = New System.Drawing.Size(258, 21)
      Me.lblcfwiCuenta.TabIndex = 33
      '
      'FwiImporte
      '
      Me.FwiImporte.Location = New System.Drawing.Point(273, 88)
      Me.FwiImporte.Name = "FwiImporte"
      Me.FwiImporte.Size = New System.Drawing.Size(95, 21)
      Me.FwiImporte.TabIndex = 34
      '
      'FwiDescCCoste
      '
      Me.FwiDescCCoste.Enabled = False
      Me.FwiDescCCoste.Location = New System.Drawing.Point(8, 360)
      Me.FwiDescCCoste.Name = "FwiDescCCoste"
      Me.FwiDescCCoste.ReadOnly = True
      Me.FwiDescCCoste.Size = New System.Drawing.Size(389, 21)
      Me.FwiDescCCoste.TabIndex = 15
      Me.FwiDescCCoste.Visible = False
      '
      'frmPresupuestoCuenta
      '
      Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
      Me.ClientSize = New System.Drawing.Size(682, 383)
      Me.Controls.Add(Me.FwiDescCCoste)
      Me.Name = "frmPresupuestoCuenta"
      Me.NavigationFields = ""
      Me.Text = ""
      Me.Controls.SetChildIndex(Me.FwiDescCCoste, 0)
      Me.Controls.SetChildIndex(Me.cmdAceptar, 0)
      Me.Controls.SetChildIndex(Me.cmdCancelar, 0)
      Me.Controls.SetChildIndex(Me.cmdAplicar, 0)
      Me.Controls.SetChildIndex(Me.jngPresupuesto, 0)
      Me.Controls.SetChildIndex(Me.Frame1, 0)
      Me.Controls.SetChildIndex(Me.fwiDescCentroGestion, 0)
      CType(Me.jngPresupuesto, System.ComponentModel.ISupportInitialize).EndInit()
      Me.Frame1.ResumeLayout(False)
      Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblfwiCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiCentroGestion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cmdDistribuir As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblfwiImporte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiCuenta As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiCuenta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiCuenta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents FwiImporte As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FwiDescCCoste As Cyrinex.Expertis.Engine.UI.TextBox
  End Class
End Namespace
