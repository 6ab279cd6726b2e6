Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVerErroresValidacion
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
		Dim GridPermisos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVerErroresValidacion))
		Dim GridCentroCoste_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
		Dim GridCentroGestion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
		Dim GridEjercicios_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
		Dim GridPlanContable_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
		Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
		Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
		Me.FraPermisosUsuario = New Cyrinex.Expertis.Engine.UI.Frame
		Me.GridPermisos = New Cyrinex.Expertis.Engine.UI.Grid
		Me.FraCentrosCoste = New Cyrinex.Expertis.Engine.UI.Frame
		Me.GridCentroCoste = New Cyrinex.Expertis.Engine.UI.Grid
		Me.FraCentrosGestion = New Cyrinex.Expertis.Engine.UI.Frame
		Me.GridCentroGestion = New Cyrinex.Expertis.Engine.UI.Grid
		Me.FraEjercicios = New Cyrinex.Expertis.Engine.UI.Frame
		Me.GridEjercicios = New Cyrinex.Expertis.Engine.UI.Grid
		Me.pnlCentros = New Cyrinex.Expertis.Engine.UI.Panel
		Me.FraPlanContable = New Cyrinex.Expertis.Engine.UI.Frame
		Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
		Me.GridPlanContable = New Cyrinex.Expertis.Engine.UI.Grid
		Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
		Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
		Me.pnlBottom.suspendlayout()
		Me.FraPermisosUsuario.SuspendLayout()
		CType(Me.GridPermisos, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.FraCentrosCoste.SuspendLayout()
		CType(Me.GridCentroCoste, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.FraCentrosGestion.SuspendLayout()
		CType(Me.GridCentroGestion, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.FraEjercicios.SuspendLayout()
		CType(Me.GridEjercicios, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.pnlCentros.suspendlayout()
		Me.FraPlanContable.SuspendLayout()
		CType(Me.GridPlanContable, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'pnlBottom
		'
		Me.pnlBottom.Controls.Add(Me.cmdAceptar)
		Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.pnlBottom.Location = New System.Drawing.Point(0, 529)
		Me.pnlBottom.Name = "pnlBottom"
		Me.pnlBottom.Size = New System.Drawing.Size(864, 64)
		Me.pnlBottom.TabIndex = 0
		'
		'cmdAceptar
		'
		Me.cmdAceptar.Location = New System.Drawing.Point(348, 12)
		Me.cmdAceptar.Name = "cmdAceptar"
		Me.cmdAceptar.Size = New System.Drawing.Size(163, 41)
		Me.cmdAceptar.TabIndex = 0
		Me.cmdAceptar.Text = "Aceptar"
		'
		'FraPermisosUsuario
		'
		Me.FraPermisosUsuario.Controls.Add(Me.GridPermisos)
		Me.FraPermisosUsuario.Dock = System.Windows.Forms.DockStyle.Top
		Me.FraPermisosUsuario.Location = New System.Drawing.Point(0, 0)
		Me.FraPermisosUsuario.Name = "FraPermisosUsuario"
		Me.FraPermisosUsuario.Size = New System.Drawing.Size(864, 100)
		Me.FraPermisosUsuario.TabIndex = 1
		Me.FraPermisosUsuario.TabStop = False
		Me.FraPermisosUsuario.Text = "Permisos Usuario"
		'
		'GridPermisos
		'
		Me.GridPermisos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
		Me.GridPermisos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
		Me.GridPermisos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
		GridPermisos_DesignTimeLayout.LayoutString = resources.GetString("GridPermisos_DesignTimeLayout.LayoutString")
		Me.GridPermisos.DesignTimeLayout = GridPermisos_DesignTimeLayout
		Me.GridPermisos.Dock = System.Windows.Forms.DockStyle.Fill
		Me.GridPermisos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
		Me.GridPermisos.EntityName = Nothing
		Me.GridPermisos.Location = New System.Drawing.Point(3, 17)
		Me.GridPermisos.Name = "GridPermisos"
		Me.GridPermisos.PrimaryDataFields = Nothing
		Me.GridPermisos.SecondaryDataFields = Nothing
		Me.GridPermisos.Size = New System.Drawing.Size(858, 80)
		Me.GridPermisos.TabIndex = 0
		Me.GridPermisos.ViewName = Nothing
		'
		'FraCentrosCoste
		'
		Me.FraCentrosCoste.Controls.Add(Me.GridCentroCoste)
		Me.FraCentrosCoste.Controls.Add(Me.Label2)
		Me.FraCentrosCoste.Dock = System.Windows.Forms.DockStyle.Left
		Me.FraCentrosCoste.Location = New System.Drawing.Point(0, 0)
		Me.FraCentrosCoste.Name = "FraCentrosCoste"
		Me.FraCentrosCoste.Size = New System.Drawing.Size(430, 142)
		Me.FraCentrosCoste.TabIndex = 4
		Me.FraCentrosCoste.TabStop = False
		Me.FraCentrosCoste.Text = "Centros Coste (Faltan en el Ejercicio de Eliminación/Consolidación)"
		'
		'GridCentroCoste
		'
		Me.GridCentroCoste.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
		Me.GridCentroCoste.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
		Me.GridCentroCoste.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
		GridCentroCoste_DesignTimeLayout.LayoutString = resources.GetString("GridCentroCoste_DesignTimeLayout.LayoutString")
		Me.GridCentroCoste.DesignTimeLayout = GridCentroCoste_DesignTimeLayout
		Me.GridCentroCoste.Dock = System.Windows.Forms.DockStyle.Fill
		Me.GridCentroCoste.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
		Me.GridCentroCoste.EntityName = Nothing
		Me.GridCentroCoste.Location = New System.Drawing.Point(3, 16)
		Me.GridCentroCoste.Name = "GridCentroCoste"
		Me.GridCentroCoste.PrimaryDataFields = Nothing
		Me.GridCentroCoste.SecondaryDataFields = Nothing
		Me.GridCentroCoste.Size = New System.Drawing.Size(424, 110)
		Me.GridCentroCoste.TabIndex = 1
		Me.GridCentroCoste.ViewName = Nothing
		'
		'FraCentrosGestion
		'
		Me.FraCentrosGestion.Controls.Add(Me.GridCentroGestion)
		Me.FraCentrosGestion.Controls.Add(Me.Label3)
		Me.FraCentrosGestion.Dock = System.Windows.Forms.DockStyle.Right
		Me.FraCentrosGestion.Location = New System.Drawing.Point(433, 0)
		Me.FraCentrosGestion.Name = "FraCentrosGestion"
		Me.FraCentrosGestion.Size = New System.Drawing.Size(431, 142)
		Me.FraCentrosGestion.TabIndex = 5
		Me.FraCentrosGestion.TabStop = False
		Me.FraCentrosGestion.Text = "Centros Gestión (Faltan en el Ejercicio de Eliminación/Consolidación)"
		'
		'GridCentroGestion
		'
		Me.GridCentroGestion.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
		Me.GridCentroGestion.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
		Me.GridCentroGestion.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
		GridCentroGestion_DesignTimeLayout.LayoutString = resources.GetString("GridCentroGestion_DesignTimeLayout.LayoutString")
		Me.GridCentroGestion.DesignTimeLayout = GridCentroGestion_DesignTimeLayout
		Me.GridCentroGestion.Dock = System.Windows.Forms.DockStyle.Fill
		Me.GridCentroGestion.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
		Me.GridCentroGestion.EntityName = Nothing
		Me.GridCentroGestion.Location = New System.Drawing.Point(3, 16)
		Me.GridCentroGestion.Name = "GridCentroGestion"
		Me.GridCentroGestion.PrimaryDataFields = Nothing
		Me.GridCentroGestion.SecondaryDataFields = Nothing
		Me.GridCentroGestion.Size = New System.Drawing.Size(425, 110)
		Me.GridCentroGestion.TabIndex = 1
		Me.GridCentroGestion.ViewName = Nothing
		'
		'FraEjercicios
		'
		Me.FraEjercicios.Controls.Add(Me.GridEjercicios)
		Me.FraEjercicios.Dock = System.Windows.Forms.DockStyle.Top
		Me.FraEjercicios.Location = New System.Drawing.Point(0, 100)
		Me.FraEjercicios.Name = "FraEjercicios"
		Me.FraEjercicios.Size = New System.Drawing.Size(864, 100)
		Me.FraEjercicios.TabIndex = 6
		Me.FraEjercicios.TabStop = False
		Me.FraEjercicios.Text = "Ejercicios"
		'
		'GridEjercicios
		'
		Me.GridEjercicios.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
		Me.GridEjercicios.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
		Me.GridEjercicios.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
		GridEjercicios_DesignTimeLayout.LayoutString = resources.GetString("GridEjercicios_DesignTimeLayout.LayoutString")
		Me.GridEjercicios.DesignTimeLayout = GridEjercicios_DesignTimeLayout
		Me.GridEjercicios.Dock = System.Windows.Forms.DockStyle.Fill
		Me.GridEjercicios.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
		Me.GridEjercicios.EntityName = Nothing
		Me.GridEjercicios.Location = New System.Drawing.Point(3, 17)
		Me.GridEjercicios.Name = "GridEjercicios"
		Me.GridEjercicios.PrimaryDataFields = Nothing
		Me.GridEjercicios.SecondaryDataFields = Nothing
		Me.GridEjercicios.Size = New System.Drawing.Size(858, 80)
		Me.GridEjercicios.TabIndex = 1
		Me.GridEjercicios.ViewName = Nothing
		'
		'pnlCentros
		'
		Me.pnlCentros.Controls.Add(Me.FraCentrosCoste)
		Me.pnlCentros.Controls.Add(Me.FraCentrosGestion)
		Me.pnlCentros.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.pnlCentros.Location = New System.Drawing.Point(0, 387)
		Me.pnlCentros.Name = "pnlCentros"
		Me.pnlCentros.Size = New System.Drawing.Size(864, 142)
		Me.pnlCentros.TabIndex = 7
		'
		'FraPlanContable
		'
		Me.FraPlanContable.Controls.Add(Me.GridPlanContable)
		Me.FraPlanContable.Controls.Add(Me.Label1)
		Me.FraPlanContable.Dock = System.Windows.Forms.DockStyle.Fill
		Me.FraPlanContable.Location = New System.Drawing.Point(0, 200)
		Me.FraPlanContable.Name = "FraPlanContable"
		Me.FraPlanContable.Size = New System.Drawing.Size(864, 187)
		Me.FraPlanContable.TabIndex = 8
		Me.FraPlanContable.TabStop = False
		Me.FraPlanContable.Text = "Plan Contable (Cuentas que faltan en el Ejercicio de Eliminación/Consolidación)"
		'
		'Label1
		'
		Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.Label1.Location = New System.Drawing.Point(3, 171)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(168, 13)
		Me.Label1.TabIndex = 2
		Me.Label1.Text = "** Se crearán en el Proceso"
		'
		'GridPlanContable
		'
		Me.GridPlanContable.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
		Me.GridPlanContable.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
		Me.GridPlanContable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
		GridPlanContable_DesignTimeLayout.LayoutString = resources.GetString("GridPlanContable_DesignTimeLayout.LayoutString")
		Me.GridPlanContable.DesignTimeLayout = GridPlanContable_DesignTimeLayout
		Me.GridPlanContable.Dock = System.Windows.Forms.DockStyle.Fill
		Me.GridPlanContable.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
		Me.GridPlanContable.EntityName = Nothing
		Me.GridPlanContable.Location = New System.Drawing.Point(3, 17)
		Me.GridPlanContable.Name = "GridPlanContable"
		Me.GridPlanContable.PrimaryDataFields = Nothing
		Me.GridPlanContable.SecondaryDataFields = Nothing
		Me.GridPlanContable.Size = New System.Drawing.Size(858, 154)
		Me.GridPlanContable.TabIndex = 3
		Me.GridPlanContable.ViewName = Nothing
		'
		'Label2
		'
		Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.Label2.Location = New System.Drawing.Point(3, 126)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(168, 13)
		Me.Label2.TabIndex = 3
		Me.Label2.Text = "** Se crearán en el Proceso"
		'
		'Label3
		'
		Me.Label3.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.Label3.Location = New System.Drawing.Point(3, 126)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(168, 13)
		Me.Label3.TabIndex = 4
		Me.Label3.Text = "** Se crearán en el Proceso"
		'
		'frmVerErroresValidacion
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(864, 593)
		Me.Controls.Add(Me.FraPlanContable)
		Me.Controls.Add(Me.pnlCentros)
		Me.Controls.Add(Me.FraEjercicios)
		Me.Controls.Add(Me.FraPermisosUsuario)
		Me.Controls.Add(Me.pnlBottom)
		Me.Name = "frmVerErroresValidacion"
		Me.Text = "Ver Errores Validación"
		Me.pnlBottom.ResumeLayout(False)
		Me.FraPermisosUsuario.ResumeLayout(False)
		CType(Me.GridPermisos, System.ComponentModel.ISupportInitialize).EndInit()
		Me.FraCentrosCoste.ResumeLayout(False)
		Me.FraCentrosCoste.PerformLayout()
		CType(Me.GridCentroCoste, System.ComponentModel.ISupportInitialize).EndInit()
		Me.FraCentrosGestion.ResumeLayout(False)
		Me.FraCentrosGestion.PerformLayout()
		CType(Me.GridCentroGestion, System.ComponentModel.ISupportInitialize).EndInit()
		Me.FraEjercicios.ResumeLayout(False)
		CType(Me.GridEjercicios, System.ComponentModel.ISupportInitialize).EndInit()
		Me.pnlCentros.ResumeLayout(False)
		Me.FraPlanContable.ResumeLayout(False)
		Me.FraPlanContable.PerformLayout()
		CType(Me.GridPlanContable, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
	Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
	Friend WithEvents FraPermisosUsuario As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraCentrosCoste As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraCentrosGestion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraEjercicios As Cyrinex.Expertis.Engine.UI.Frame
	Friend WithEvents pnlCentros As Cyrinex.Expertis.Engine.UI.Panel
	Friend WithEvents FraPlanContable As Cyrinex.Expertis.Engine.UI.Frame
	Friend WithEvents GridPermisos As Cyrinex.Expertis.Engine.UI.Grid
	Friend WithEvents GridCentroCoste As Cyrinex.Expertis.Engine.UI.Grid
	Friend WithEvents GridCentroGestion As Cyrinex.Expertis.Engine.UI.Grid
	Friend WithEvents GridEjercicios As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents GridPlanContable As Cyrinex.Expertis.Engine.UI.Grid
End Class
End Namespace
