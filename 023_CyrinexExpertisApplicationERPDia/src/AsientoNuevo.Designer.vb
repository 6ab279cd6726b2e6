Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
	Partial Public Class AsientoNuevo
		Inherits Cyrinex.Expertis.Engine.UI.FormBase

		<System.Diagnostics.DebuggerStepThrough()> _
		Private Sub InitializeComponent()
			Me.components = New System.ComponentModel.Container
			Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AsientoNuevo))
			Dim jngDescuadres_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
			Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
			Dim Grid_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column5.ButtonImage")
			Dim Grid_DesignTimeLayout_Reference_1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column11.ButtonImage")
			Dim Grid_DesignTimeLayout_Reference_2 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
			Me.UiCommandManager1 = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
			Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
			Me.UiCommandBar1 = New Janus.Windows.UI.CommandBars.UICommandBar
			Me.Print1 = New Janus.Windows.UI.CommandBars.UICommand("Print")
			Me.IncrementarNAsiento1 = New Janus.Windows.UI.CommandBars.UICommand("IncrementarNAsiento")
			Me.Aceptar1 = New Janus.Windows.UI.CommandBars.UICommand("Aceptar")
			Me.Actions1 = New Janus.Windows.UI.CommandBars.UICommand("Actions")
			Me.Print = New Janus.Windows.UI.CommandBars.UICommand("Print")
			Me.IncrementarNAsiento = New Janus.Windows.UI.CommandBars.UICommand("IncrementarNAsiento")
			Me.Aceptar = New Janus.Windows.UI.CommandBars.UICommand("Aceptar")
			Me.Actions = New Janus.Windows.UI.CommandBars.UICommand("Actions")
			Me.ImportarAsiento1 = New Janus.Windows.UI.CommandBars.UICommand("ImportarAsiento")
			Me.ImportarAsiento = New Janus.Windows.UI.CommandBars.UICommand("ImportarAsiento")
			Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
			Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
			Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
			Me.FraCriterios = New Cyrinex.Expertis.Engine.UI.Frame
			Me.fwiTotalDebeB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
			Me.fwiTotalHaberB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
			Me.fwiTotalDescuadreB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
			Me.jngDescuadres = New Cyrinex.Expertis.Engine.UI.Grid
			Me.lblfwiSaldoCuenta = New Cyrinex.Expertis.Engine.UI.Label
			Me.fwiDescCContable = New Cyrinex.Expertis.Engine.UI.TextBox
			Me.lblfwiTotalDebe = New Cyrinex.Expertis.Engine.UI.Label
			Me.fwiTotalDebe = New Cyrinex.Expertis.Engine.UI.NumericTextBox
			Me.lblfwiTotalHaber = New Cyrinex.Expertis.Engine.UI.Label
			Me.fwiTotalHaber = New Cyrinex.Expertis.Engine.UI.NumericTextBox
			Me.lblfwiTotalDescuadre = New Cyrinex.Expertis.Engine.UI.Label
			Me.fwiTotalDescuadre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
			Me.lblfwiDescCContable = New Cyrinex.Expertis.Engine.UI.Label
			Me.fwiSaldoCuenta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
			Me.Grid = New Cyrinex.Expertis.Engine.UI.Grid
			Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
			CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
			CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
			CType(Me.UiCommandBar1, System.ComponentModel.ISupportInitialize).BeginInit()
			CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
			CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
			CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
			Me.TopRebar1.SuspendLayout()
			Me.FraCriterios.SuspendLayout()
			CType(Me.jngDescuadres, System.ComponentModel.ISupportInitialize).BeginInit()
			CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
			Me.SuspendLayout()
			'
			'UiCommandManager1
			'
			Me.UiCommandManager1.BottomRebar = Me.BottomRebar1
			Me.UiCommandManager1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.UiCommandBar1})
			Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Print, Me.IncrementarNAsiento, Me.Aceptar, Me.Actions, Me.ImportarAsiento})
			Me.UiCommandManager1.ContainerControl = Me
			Me.UiCommandManager1.Id = New System.Guid("938f1870-2a72-48c3-b659-7eec2e141282")
			Me.UiCommandManager1.LeftRebar = Me.LeftRebar1
			Me.UiCommandManager1.RightRebar = Me.RightRebar1
			Me.UiCommandManager1.TopRebar = Me.TopRebar1
			'
			'BottomRebar1
			'
			Me.BottomRebar1.CommandManager = Me.UiCommandManager1
			Me.BottomRebar1.Dock = System.Windows.Forms.DockStyle.Bottom
			Me.BottomRebar1.Location = New System.Drawing.Point(0, 0)
			Me.BottomRebar1.Name = "BottomRebar1"
			Me.BottomRebar1.Size = New System.Drawing.Size(0, 0)
			Me.BottomRebar1.Visible = False
			'
			'UiCommandBar1
			'
			Me.UiCommandBar1.CommandManager = Me.UiCommandManager1
			Me.UiCommandBar1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Print1, Me.IncrementarNAsiento1, Me.Aceptar1, Me.Actions1})
			Me.UiCommandBar1.Key = "Toolbar"
			Me.UiCommandBar1.Location = New System.Drawing.Point(0, 0)
			Me.UiCommandBar1.Name = "UiCommandBar1"
			Me.UiCommandBar1.RowIndex = 0
			Me.UiCommandBar1.Size = New System.Drawing.Size(126, 28)
			Me.UiCommandBar1.Text = "CommandBar1"
			Me.UiCommandBar1.Visible = False
			'
			'Print1
			'
			Me.Print1.Key = "Print"
			Me.Print1.Name = "Print1"
			'
			'IncrementarNAsiento1
			'
			Me.IncrementarNAsiento1.Key = "IncrementarNAsiento"
			Me.IncrementarNAsiento1.Name = "IncrementarNAsiento1"
			'
			'Aceptar1
			'
			Me.Aceptar1.Key = "Aceptar"
			Me.Aceptar1.Name = "Aceptar1"
			'
			'Actions1
			'
			Me.Actions1.Key = "Actions"
			Me.Actions1.Name = "Actions1"
			'
			'Print
			'
			Me.Print.Image = CType(resources.GetObject("Print.Image"), System.Drawing.Image)
			Me.Print.Key = "Print"
			Me.Print.Name = "Print"
			Me.Print.ToolTipText = "Imprimir"
			'
			'IncrementarNAsiento
			'
			Me.IncrementarNAsiento.Image = CType(resources.GetObject("IncrementarNAsiento.Image"), System.Drawing.Image)
			Me.IncrementarNAsiento.Key = "IncrementarNAsiento"
			Me.IncrementarNAsiento.Name = "IncrementarNAsiento"
			Me.IncrementarNAsiento.ToolTipText = "Nuevo Asiento"
			'
			'Aceptar
			'
			Me.Aceptar.Image = CType(resources.GetObject("Aceptar.Image"), System.Drawing.Image)
			Me.Aceptar.Key = "Aceptar"
			Me.Aceptar.Name = "Aceptar"
			Me.Aceptar.Shortcut = System.Windows.Forms.Shortcut.F9
			Me.Aceptar.ToolTipText = "Aceptar"
			'
			'Actions
			'
			Me.Actions.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.ImportarAsiento1})
			Me.Actions.Image = CType(resources.GetObject("Actions.Image"), System.Drawing.Image)
			Me.Actions.Key = "Actions"
			Me.Actions.Name = "Actions"
			'
			'ImportarAsiento1
			'
			Me.ImportarAsiento1.Key = "ImportarAsiento"
			Me.ImportarAsiento1.Name = "ImportarAsiento1"
			'
			'ImportarAsiento
			'
			Me.ImportarAsiento.Image = CType(resources.GetObject("ImportarAsiento.Image"), System.Drawing.Image)
			Me.ImportarAsiento.Key = "ImportarAsiento"
			Me.ImportarAsiento.Name = "ImportarAsiento"
			Me.ImportarAsiento.Text = "Importar  Asiento"
			'
			'LeftRebar1
			'
			Me.LeftRebar1.CommandManager = Me.UiCommandManager1
			Me.LeftRebar1.Dock = System.Windows.Forms.DockStyle.Left
			Me.LeftRebar1.Location = New System.Drawing.Point(0, 0)
			Me.LeftRebar1.Name = "LeftRebar1"
			Me.LeftRebar1.Size = New System.Drawing.Size(0, 0)
			'
			'RightRebar1
			'
			Me.RightRebar1.CommandManager = Me.UiCommandManager1
			Me.RightRebar1.Dock = System.Windows.Forms.DockStyle.Right
			Me.RightRebar1.Location = New System.Drawing.Point(0, 0)
			Me.RightRebar1.Name = "RightRebar1"
			Me.RightRebar1.Size = New System.Drawing.Size(0, 0)
			'
			'TopRebar1
			'
			Me.TopRebar1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.UiCommandBar1})
			Me.TopRebar1.CommandManager = Me.UiCommandManager1
			Me.TopRebar1.Controls.Add(Me.UiCommandBar1)
			Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
			Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
			Me.TopRebar1.Name = "TopRebar1"
			Me.TopRebar1.Size = New System.Drawing.Size(648, 28)
			'
			'FraCriterios
			'
			Me.FraCriterios.Controls.Add(Me.fwiTotalDebeB)
			Me.FraCriterios.Controls.Add(Me.fwiTotalHaberB)
			Me.FraCriterios.Controls.Add(Me.fwiTotalDescuadreB)
			Me.FraCriterios.Controls.Add(Me.jngDescuadres)
			Me.FraCriterios.Controls.Add(Me.lblfwiSaldoCuenta)
			Me.FraCriterios.Controls.Add(Me.fwiDescCContable)
			Me.FraCriterios.Controls.Add(Me.lblfwiTotalDebe)
			Me.FraCriterios.Controls.Add(Me.fwiTotalDebe)
			Me.FraCriterios.Controls.Add(Me.lblfwiTotalHaber)
			Me.FraCriterios.Controls.Add(Me.fwiTotalHaber)
			Me.FraCriterios.Controls.Add(Me.lblfwiTotalDescuadre)
			Me.FraCriterios.Controls.Add(Me.fwiTotalDescuadre)
			Me.FraCriterios.Controls.Add(Me.lblfwiDescCContable)
			Me.FraCriterios.Controls.Add(Me.fwiSaldoCuenta)
			Me.FraCriterios.Dock = System.Windows.Forms.DockStyle.Bottom
			Me.FraCriterios.Location = New System.Drawing.Point(0, 258)
			Me.FraCriterios.Name = "FraCriterios"
			Me.FraCriterios.Size = New System.Drawing.Size(648, 179)
			Me.FraCriterios.TabIndex = 5
			Me.FraCriterios.TabStop = False
			'
			'fwiTotalDebeB
			'
			Me.fwiTotalDebeB.DisabledBackColor = System.Drawing.Color.White
			Me.fwiTotalDebeB.Enabled = False
			Me.fwiTotalDebeB.Location = New System.Drawing.Point(331, 58)
			Me.fwiTotalDebeB.Name = "fwiTotalDebeB"
			Me.fwiTotalDebeB.ReadOnly = True
			Me.fwiTotalDebeB.Size = New System.Drawing.Size(96, 21)
			Me.fwiTotalDebeB.TabIndex = 18
			'
			'fwiTotalHaberB
			'
			Me.fwiTotalHaberB.DisabledBackColor = System.Drawing.Color.White
			Me.fwiTotalHaberB.Enabled = False
			Me.fwiTotalHaberB.Location = New System.Drawing.Point(437, 58)
			Me.fwiTotalHaberB.Name = "fwiTotalHaberB"
			Me.fwiTotalHaberB.ReadOnly = True
			Me.fwiTotalHaberB.Size = New System.Drawing.Size(96, 21)
			Me.fwiTotalHaberB.TabIndex = 17
			'
			'fwiTotalDescuadreB
			'
			Me.fwiTotalDescuadreB.DisabledBackColor = System.Drawing.Color.White
			Me.fwiTotalDescuadreB.Enabled = False
			Me.fwiTotalDescuadreB.Location = New System.Drawing.Point(545, 58)
			Me.fwiTotalDescuadreB.Name = "fwiTotalDescuadreB"
			Me.fwiTotalDescuadreB.ReadOnly = True
			Me.fwiTotalDescuadreB.Size = New System.Drawing.Size(96, 21)
			Me.fwiTotalDescuadreB.TabIndex = 16
			'
			'jngDescuadres
			'
			Me.jngDescuadres.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
			Me.jngDescuadres.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
			Me.jngDescuadres.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
			jngDescuadres_DesignTimeLayout.LayoutString = resources.GetString("jngDescuadres_DesignTimeLayout.LayoutString")
			Me.jngDescuadres.DesignTimeLayout = jngDescuadres_DesignTimeLayout
			Me.jngDescuadres.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
			Me.jngDescuadres.EntityName = Nothing
			Me.jngDescuadres.Location = New System.Drawing.Point(331, 87)
			Me.jngDescuadres.Name = "jngDescuadres"
			Me.jngDescuadres.PrimaryDataFields = Nothing
			Me.jngDescuadres.SecondaryDataFields = Nothing
			Me.jngDescuadres.Size = New System.Drawing.Size(310, 86)
			Me.jngDescuadres.TabIndex = 15
			Me.jngDescuadres.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
			Me.jngDescuadres.ViewName = Nothing
			'
			'lblfwiSaldoCuenta
			'
			Me.lblfwiSaldoCuenta.Location = New System.Drawing.Point(10, 26)
			Me.lblfwiSaldoCuenta.Name = "lblfwiSaldoCuenta"
			Me.lblfwiSaldoCuenta.Size = New System.Drawing.Size(39, 13)
			Me.lblfwiSaldoCuenta.TabIndex = 3
			Me.lblfwiSaldoCuenta.Text = "Saldo"
			'
			'fwiDescCContable
			'
			Me.fwiDescCContable.DisabledBackColor = System.Drawing.Color.White
			Me.fwiDescCContable.Enabled = False
			Me.fwiDescCContable.Location = New System.Drawing.Point(83, 48)
			Me.fwiDescCContable.Name = "fwiDescCContable"
			Me.fwiDescCContable.ReadOnly = True
			Me.fwiDescCContable.Size = New System.Drawing.Size(244, 21)
			Me.fwiDescCContable.TabIndex = 8
			'
			'lblfwiTotalDebe
			'
			Me.lblfwiTotalDebe.Location = New System.Drawing.Point(331, 12)
			Me.lblfwiTotalDebe.Name = "lblfwiTotalDebe"
			Me.lblfwiTotalDebe.Size = New System.Drawing.Size(37, 13)
			Me.lblfwiTotalDebe.TabIndex = 11
			Me.lblfwiTotalDebe.Text = "Debe"
			'
			'fwiTotalDebe
			'
			Me.fwiTotalDebe.DisabledBackColor = System.Drawing.Color.White
			Me.fwiTotalDebe.Enabled = False
			Me.fwiTotalDebe.Location = New System.Drawing.Point(331, 31)
			Me.fwiTotalDebe.Name = "fwiTotalDebe"
			Me.fwiTotalDebe.ReadOnly = True
			Me.fwiTotalDebe.Size = New System.Drawing.Size(96, 21)
			Me.fwiTotalDebe.TabIndex = 6
			'
			'lblfwiTotalHaber
			'
			Me.lblfwiTotalHaber.Location = New System.Drawing.Point(437, 12)
			Me.lblfwiTotalHaber.Name = "lblfwiTotalHaber"
			Me.lblfwiTotalHaber.Size = New System.Drawing.Size(41, 13)
			Me.lblfwiTotalHaber.TabIndex = 12
			Me.lblfwiTotalHaber.Text = "Haber"
			'
			'fwiTotalHaber
			'
			Me.fwiTotalHaber.DisabledBackColor = System.Drawing.Color.White
			Me.fwiTotalHaber.Enabled = False
			Me.fwiTotalHaber.Location = New System.Drawing.Point(437, 31)
			Me.fwiTotalHaber.Name = "fwiTotalHaber"
			Me.fwiTotalHaber.ReadOnly = True
			Me.fwiTotalHaber.Size = New System.Drawing.Size(96, 21)
			Me.fwiTotalHaber.TabIndex = 5
			'
			'lblfwiTotalDescuadre
			'
			Me.lblfwiTotalDescuadre.Location = New System.Drawing.Point(545, 12)
			Me.lblfwiTotalDescuadre.Name = "lblfwiTotalDescuadre"
			Me.lblfwiTotalDescuadre.Size = New System.Drawing.Size(68, 13)
			Me.lblfwiTotalDescuadre.TabIndex = 13
			Me.lblfwiTotalDescuadre.Text = "Descuadre"
			'
			'fwiTotalDescuadre
			'
			Me.fwiTotalDescuadre.DisabledBackColor = System.Drawing.Color.White
			Me.fwiTotalDescuadre.Enabled = False
			Me.fwiTotalDescuadre.Location = New System.Drawing.Point(545, 31)
			Me.fwiTotalDescuadre.Name = "fwiTotalDescuadre"
			Me.fwiTotalDescuadre.ReadOnly = True
			Me.fwiTotalDescuadre.Size = New System.Drawing.Size(96, 21)
			Me.fwiTotalDescuadre.TabIndex = 4
			'
			'lblfwiDescCContable
			'
			Me.lblfwiDescCContable.Location = New System.Drawing.Point(10, 50)
			Me.lblfwiDescCContable.Name = "lblfwiDescCContable"
			Me.lblfwiDescCContable.Size = New System.Drawing.Size(71, 13)
			Me.lblfwiDescCContable.TabIndex = 14
			Me.lblfwiDescCContable.Text = "C.Contable"
			'
			'fwiSaldoCuenta
			'
			Me.fwiSaldoCuenta.DisabledBackColor = System.Drawing.Color.White
			Me.fwiSaldoCuenta.Enabled = False
			Me.fwiSaldoCuenta.Location = New System.Drawing.Point(83, 24)
			Me.fwiSaldoCuenta.Name = "fwiSaldoCuenta"
			Me.fwiSaldoCuenta.ReadOnly = True
			Me.fwiSaldoCuenta.Size = New System.Drawing.Size(136, 21)
			Me.fwiSaldoCuenta.TabIndex = 3
			'
			'Grid
			'
			Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCContable", "PlanContable", "IDCContable", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Analitica", "CuentaAnalitica")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NObra", "ObraCabecera", "NObra", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDObra", "IDObra")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDIngresoGasto", "EstadoIngresoGasto", "IDEstadoIngresoGasto"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDPatrimonio", "CambioPatrimonio", "IDCambioPatrimonio"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDMoneda", "Moneda", "IDMoneda")})
			Grid_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
			Grid_DesignTimeLayout_Reference_1.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_1.Instance"), Object)
			Grid_DesignTimeLayout_Reference_2.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_2.Instance"), Object)
			Grid_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {Grid_DesignTimeLayout_Reference_0, Grid_DesignTimeLayout_Reference_1, Grid_DesignTimeLayout_Reference_2})
			Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
			Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
			Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
			Me.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
			Me.Grid.EntityName = "DiarioContable"
			Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
			Me.Grid.ImageList = Me.ImgList
			Me.Grid.KeyField = "IdApunte"
			Me.Grid.Location = New System.Drawing.Point(0, 28)
			Me.Grid.Name = "Grid"
			Me.Grid.PrimaryDataFields = ""
			Me.Grid.SecondaryDataFields = ""
			Me.Grid.Size = New System.Drawing.Size(648, 230)
			Me.Grid.TabIndex = 1
			Me.Grid.ViewName = "vFrmAsientoNuevo"
			'
			'ImgList
			'
			Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
			Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
			Me.ImgList.Images.SetKeyName(0, "folder.ico")
			Me.ImgList.Images.SetKeyName(1, "folder_view.ico")
			Me.ImgList.Images.SetKeyName(2, "folder_delete.ico")
			Me.ImgList.Images.SetKeyName(3, "xObservaciones.ico")
			'
			'AsientoNuevo
			'
			Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
			Me.ClientSize = New System.Drawing.Size(648, 437)
			Me.Controls.Add(Me.Grid)
			Me.Controls.Add(Me.FraCriterios)
			Me.Controls.Add(Me.TopRebar1)
			Me.Name = "AsientoNuevo"
			Me.NavigationFields = ""
			CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.UiCommandBar1, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
			Me.TopRebar1.ResumeLayout(False)
			Me.FraCriterios.ResumeLayout(False)
			Me.FraCriterios.PerformLayout()
			CType(Me.jngDescuadres, System.ComponentModel.ISupportInitialize).EndInit()
			CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
			Me.ResumeLayout(False)

		End Sub

	End Class
End Namespace
