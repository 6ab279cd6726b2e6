Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
	<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
	Partial Class frmExtracto
		Inherits Cyrinex.Expertis.Engine.UI.FormBase

		'Form overrides dispose to clean up the component list.
		<System.Diagnostics.DebuggerNonUserCode()> _
		Protected Overrides Sub Dispose(ByVal disposing As Boolean)
			If disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
			MyBase.Dispose(disposing)
		End Sub

		Private components As System.ComponentModel.IContainer

		Public WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
		Public WithEvents Frame2 As Cyrinex.Expertis.Engine.UI.Frame
		Public WithEvents Frame3 As Cyrinex.Expertis.Engine.UI.Frame
		Public WithEvents Frame4 As Cyrinex.Expertis.Engine.UI.Frame
		Public WithEvents lblfwiFechaHasta As Cyrinex.Expertis.Engine.UI.Label
		Public WithEvents fwiFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
		Public WithEvents lblfwiFechaDesde As Cyrinex.Expertis.Engine.UI.Label
		Public WithEvents fwiFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
		Public WithEvents lblfwiCuentaHasta As Cyrinex.Expertis.Engine.UI.Label
		Public WithEvents lblcfwiCuentaDesde As Cyrinex.Expertis.Engine.UI.UnderLineLabel
		Public WithEvents fwiCuentaHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
		Public WithEvents lblfwiCuentaDesde As Cyrinex.Expertis.Engine.UI.Label
		Public WithEvents fwiCuentaDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
		Public WithEvents lblcfwiCuentaHasta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
		Public WithEvents fwiMonedaB As Cyrinex.Expertis.Engine.UI.RadioButton
		Public WithEvents fwiMonedaA As Cyrinex.Expertis.Engine.UI.RadioButton
		Public WithEvents fwiOrdenarAsiento As Cyrinex.Expertis.Engine.UI.RadioButton
		Public WithEvents fwiOrdenarDocumento As Cyrinex.Expertis.Engine.UI.RadioButton
		Public WithEvents fwiOmitirNoOficial As Cyrinex.Expertis.Engine.UI.CheckBox
		Public WithEvents fwiCuentaPagina As Cyrinex.Expertis.Engine.UI.CheckBox
		Public WithEvents fwiSaldoCero As Cyrinex.Expertis.Engine.UI.CheckBox
		Public WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
		Public WithEvents cmbImprimir As Cyrinex.Expertis.Engine.UI.Button
		Public WithEvents ChkEjercicioNIIF As Cyrinex.Expertis.Engine.UI.CheckBox
		Friend WithEvents Frame5 As Cyrinex.Expertis.Engine.UI.Frame
		Friend WithEvents chkGenerarExcel As Cyrinex.Expertis.Engine.UI.CheckBox
		Public WithEvents FwiAliasInforme As Cyrinex.Expertis.Engine.UI.TextBox

		<System.Diagnostics.DebuggerStepThrough()> _
		Private Sub InitializeComponent()
			Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
			Me.FwiAliasInforme = New Cyrinex.Expertis.Engine.UI.TextBox
			Me.lblfwiFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
			Me.fwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
			Me.lblfwiFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
			Me.fwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
			Me.Frame2 = New Cyrinex.Expertis.Engine.UI.Frame
			Me.lblfwiCuentaHasta = New Cyrinex.Expertis.Engine.UI.Label
			Me.lblcfwiCuentaDesde = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
			Me.fwiCuentaHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
			Me.lblcfwiCuentaHasta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
			Me.lblfwiCuentaDesde = New Cyrinex.Expertis.Engine.UI.Label
			Me.fwiCuentaDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
			Me.Frame3 = New Cyrinex.Expertis.Engine.UI.Frame
			Me.ChkEjercicioNIIF = New Cyrinex.Expertis.Engine.UI.CheckBox
			Me.fwiOmitirNoOficial = New Cyrinex.Expertis.Engine.UI.CheckBox
			Me.fwiCuentaPagina = New Cyrinex.Expertis.Engine.UI.CheckBox
			Me.fwiSaldoCero = New Cyrinex.Expertis.Engine.UI.CheckBox
			Me.fwiOrdenarAsiento = New Cyrinex.Expertis.Engine.UI.RadioButton
			Me.fwiOrdenarDocumento = New Cyrinex.Expertis.Engine.UI.RadioButton
			Me.Frame4 = New Cyrinex.Expertis.Engine.UI.Frame
			Me.fwiMonedaB = New Cyrinex.Expertis.Engine.UI.RadioButton
			Me.fwiMonedaA = New Cyrinex.Expertis.Engine.UI.RadioButton
			Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
			Me.cmbImprimir = New Cyrinex.Expertis.Engine.UI.Button
			Me.Frame5 = New Cyrinex.Expertis.Engine.UI.Frame
			Me.chkGenerarExcel = New Cyrinex.Expertis.Engine.UI.CheckBox
			Me.Frame1.SuspendLayout()
			Me.Frame2.SuspendLayout()
			Me.Frame3.SuspendLayout()
			Me.Frame4.SuspendLayout()
			Me.Frame5.SuspendLayout()
			Me.SuspendLayout()
			'
			'Frame1
			'
			Me.Frame1.Controls.Add(Me.FwiAliasInforme)
			Me.Frame1.Controls.Add(Me.lblfwiFechaHasta)
			Me.Frame1.Controls.Add(Me.fwiFechaHasta)
			Me.Frame1.Controls.Add(Me.lblfwiFechaDesde)
			Me.Frame1.Controls.Add(Me.fwiFechaDesde)
			Me.Frame1.Location = New System.Drawing.Point(8, 3)
			Me.Frame1.Name = "Frame1"
			Me.Frame1.Size = New System.Drawing.Size(304, 72)
			Me.Frame1.TabIndex = 0
			Me.Frame1.TabStop = False
			'
			'FwiAliasInforme
			'
			Me.FwiAliasInforme.DisabledBackColor = System.Drawing.Color.White
			Me.FwiAliasInforme.Location = New System.Drawing.Point(10, 10)
			Me.FwiAliasInforme.Name = "FwiAliasInforme"
			Me.FwiAliasInforme.Size = New System.Drawing.Size(87, 21)
			Me.FwiAliasInforme.TabIndex = 0
			Me.FwiAliasInforme.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
			Me.FwiAliasInforme.Visible = False
			'
			'lblfwiFechaHasta
			'
			Me.lblfwiFechaHasta.Location = New System.Drawing.Point(52, 49)
			Me.lblfwiFechaHasta.Name = "lblfwiFechaHasta"
			Me.lblfwiFechaHasta.Size = New System.Drawing.Size(76, 13)
			Me.lblfwiFechaHasta.TabIndex = 3
			Me.lblfwiFechaHasta.Text = "Fecha Hasta"
			'
			'fwiFechaHasta
			'
			Me.fwiFechaHasta.DisabledBackColor = System.Drawing.Color.White
			Me.fwiFechaHasta.Location = New System.Drawing.Point(139, 45)
			Me.fwiFechaHasta.Name = "fwiFechaHasta"
			Me.fwiFechaHasta.Size = New System.Drawing.Size(96, 21)
			Me.fwiFechaHasta.TabIndex = 4
			'
			'lblfwiFechaDesde
			'
			Me.lblfwiFechaDesde.Location = New System.Drawing.Point(52, 18)
			Me.lblfwiFechaDesde.Name = "lblfwiFechaDesde"
			Me.lblfwiFechaDesde.Size = New System.Drawing.Size(80, 13)
			Me.lblfwiFechaDesde.TabIndex = 1
			Me.lblfwiFechaDesde.Text = "Fecha Desde"
			'
			'fwiFechaDesde
			'
			Me.fwiFechaDesde.DisabledBackColor = System.Drawing.Color.White
			Me.fwiFechaDesde.Location = New System.Drawing.Point(139, 14)
			Me.fwiFechaDesde.Name = "fwiFechaDesde"
			Me.fwiFechaDesde.Size = New System.Drawing.Size(96, 21)
			Me.fwiFechaDesde.TabIndex = 2
			'
			'Frame2
			'
			Me.Frame2.Controls.Add(Me.lblfwiCuentaHasta)
			Me.Frame2.Controls.Add(Me.lblcfwiCuentaDesde)
			Me.Frame2.Controls.Add(Me.fwiCuentaHasta)
			Me.Frame2.Controls.Add(Me.lblfwiCuentaDesde)
			Me.Frame2.Controls.Add(Me.fwiCuentaDesde)
			Me.Frame2.Controls.Add(Me.lblcfwiCuentaHasta)
			Me.Frame2.Location = New System.Drawing.Point(8, 74)
			Me.Frame2.Name = "Frame2"
			Me.Frame2.Size = New System.Drawing.Size(304, 112)
			Me.Frame2.TabIndex = 1
			Me.Frame2.TabStop = False
			'
			'lblfwiCuentaHasta
			'
			Me.lblfwiCuentaHasta.Location = New System.Drawing.Point(16, 61)
			Me.lblfwiCuentaHasta.Name = "lblfwiCuentaHasta"
			Me.lblfwiCuentaHasta.Size = New System.Drawing.Size(84, 13)
			Me.lblfwiCuentaHasta.TabIndex = 3
			Me.lblfwiCuentaHasta.Text = "Cuenta Hasta"
			'
			'lblcfwiCuentaDesde
			'
			Me.lblcfwiCuentaDesde.ForeColor = System.Drawing.Color.FromArgb(96, 96, 80)
			Me.lblcfwiCuentaDesde.Location = New System.Drawing.Point(132, 32)
			Me.lblcfwiCuentaDesde.Name = "lblcfwiCuentaDesde"
			Me.lblcfwiCuentaDesde.Size = New System.Drawing.Size(159, 21)
			Me.lblcfwiCuentaDesde.TabIndex = 2
			Me.lblcfwiCuentaDesde.UseMnemonic = False
			'
			'fwiCuentaHasta
			'
			Me.fwiCuentaHasta.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCContable", Me.lblcfwiCuentaHasta)})
			Me.fwiCuentaHasta.DisabledBackColor = System.Drawing.Color.White
			Me.fwiCuentaHasta.DisplayField = "IDCContable"
			Me.fwiCuentaHasta.EntityName = "PlanContable"
			Me.fwiCuentaHasta.Location = New System.Drawing.Point(16, 80)
			Me.fwiCuentaHasta.Name = "fwiCuentaHasta"
			Me.fwiCuentaHasta.SecondaryDataFields = "IDCContable"
			Me.fwiCuentaHasta.Size = New System.Drawing.Size(115, 23)
			Me.fwiCuentaHasta.TabIndex = 4
			'
			'lblcfwiCuentaHasta
			'
			Me.lblcfwiCuentaHasta.ForeColor = System.Drawing.Color.FromArgb(96, 96, 80)
			Me.lblcfwiCuentaHasta.Location = New System.Drawing.Point(132, 80)
			Me.lblcfwiCuentaHasta.Name = "lblcfwiCuentaHasta"
			Me.lblcfwiCuentaHasta.Size = New System.Drawing.Size(159, 21)
			Me.lblcfwiCuentaHasta.TabIndex = 5
			Me.lblcfwiCuentaHasta.UseMnemonic = False
			'
			'lblfwiCuentaDesde
			'
			Me.lblfwiCuentaDesde.Location = New System.Drawing.Point(16, 13)
			Me.lblfwiCuentaDesde.Name = "lblfwiCuentaDesde"
			Me.lblfwiCuentaDesde.Size = New System.Drawing.Size(88, 13)
			Me.lblfwiCuentaDesde.TabIndex = 0
			Me.lblfwiCuentaDesde.Text = "Cuenta Desde"
			'
			'fwiCuentaDesde
			'
			Me.fwiCuentaDesde.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCContable", Me.lblcfwiCuentaDesde)})
			Me.fwiCuentaDesde.DisabledBackColor = System.Drawing.Color.White
			Me.fwiCuentaDesde.DisplayField = "IDCContable"
			Me.fwiCuentaDesde.EntityName = "PlanContable"
			Me.fwiCuentaDesde.Location = New System.Drawing.Point(16, 32)
			Me.fwiCuentaDesde.Name = "fwiCuentaDesde"
			Me.fwiCuentaDesde.SecondaryDataFields = "IDCContable"
			Me.fwiCuentaDesde.Size = New System.Drawing.Size(115, 23)
			Me.fwiCuentaDesde.TabIndex = 1
			'
			'Frame3
			'
			Me.Frame3.Controls.Add(Me.ChkEjercicioNIIF)
			Me.Frame3.Controls.Add(Me.fwiOmitirNoOficial)
			Me.Frame3.Controls.Add(Me.fwiCuentaPagina)
			Me.Frame3.Controls.Add(Me.fwiSaldoCero)
			Me.Frame3.Controls.Add(Me.fwiOrdenarAsiento)
			Me.Frame3.Controls.Add(Me.fwiOrdenarDocumento)
			Me.Frame3.Location = New System.Drawing.Point(8, 186)
			Me.Frame3.Name = "Frame3"
			Me.Frame3.Size = New System.Drawing.Size(304, 162)
			Me.Frame3.TabIndex = 2
			Me.Frame3.TabStop = False
			'
			'ChkEjercicioNIIF
			'
			Me.ChkEjercicioNIIF.Location = New System.Drawing.Point(11, 132)
			Me.ChkEjercicioNIIF.Name = "ChkEjercicioNIIF"
			Me.ChkEjercicioNIIF.Size = New System.Drawing.Size(280, 23)
			Me.ChkEjercicioNIIF.TabIndex = 5
			Me.ChkEjercicioNIIF.Text = "Con Ejercicio NIIF"
			'
			'fwiOmitirNoOficial
			'
			Me.fwiOmitirNoOficial.Location = New System.Drawing.Point(11, 87)
			Me.fwiOmitirNoOficial.Name = "fwiOmitirNoOficial"
			Me.fwiOmitirNoOficial.Size = New System.Drawing.Size(283, 18)
			Me.fwiOmitirNoOficial.TabIndex = 3
			Me.fwiOmitirNoOficial.Text = "Omitir Asientos No Oficiales"
			'
			'fwiCuentaPagina
			'
			Me.fwiCuentaPagina.Location = New System.Drawing.Point(11, 109)
			Me.fwiCuentaPagina.Name = "fwiCuentaPagina"
			Me.fwiCuentaPagina.Size = New System.Drawing.Size(283, 18)
			Me.fwiCuentaPagina.TabIndex = 4
			Me.fwiCuentaPagina.Text = "Salto de página por Cuenta Contable"
			'
			'fwiSaldoCero
			'
			Me.fwiSaldoCero.Location = New System.Drawing.Point(11, 63)
			Me.fwiSaldoCero.Name = "fwiSaldoCero"
			Me.fwiSaldoCero.Size = New System.Drawing.Size(283, 18)
			Me.fwiSaldoCero.TabIndex = 2
			Me.fwiSaldoCero.Text = "Omitir cuentas con saldo cero"
			'
			'fwiOrdenarAsiento
			'
			Me.fwiOrdenarAsiento.Location = New System.Drawing.Point(11, 40)
			Me.fwiOrdenarAsiento.Name = "fwiOrdenarAsiento"
			Me.fwiOrdenarAsiento.Size = New System.Drawing.Size(283, 21)
			Me.fwiOrdenarAsiento.TabIndex = 1
			Me.fwiOrdenarAsiento.Text = "Ordenado por cuenta, fecha, asiento"
			'
			'fwiOrdenarDocumento
			'
			Me.fwiOrdenarDocumento.Location = New System.Drawing.Point(11, 16)
			Me.fwiOrdenarDocumento.Name = "fwiOrdenarDocumento"
			Me.fwiOrdenarDocumento.Size = New System.Drawing.Size(283, 21)
			Me.fwiOrdenarDocumento.TabIndex = 0
			Me.fwiOrdenarDocumento.Text = "Ordenado por cuenta, documento (para IVA)"
			'
			'Frame4
			'
			Me.Frame4.Controls.Add(Me.fwiMonedaB)
			Me.Frame4.Controls.Add(Me.fwiMonedaA)
			Me.Frame4.Location = New System.Drawing.Point(8, 396)
			Me.Frame4.Name = "Frame4"
			Me.Frame4.Size = New System.Drawing.Size(120, 62)
			Me.Frame4.TabIndex = 4
			Me.Frame4.TabStop = False
			'
			'fwiMonedaB
			'
			Me.fwiMonedaB.Location = New System.Drawing.Point(15, 39)
			Me.fwiMonedaB.Name = "fwiMonedaB"
			Me.fwiMonedaB.Size = New System.Drawing.Size(81, 19)
			Me.fwiMonedaB.TabIndex = 1
			Me.fwiMonedaB.Text = "Moneda B"
			'
			'fwiMonedaA
			'
			Me.fwiMonedaA.Location = New System.Drawing.Point(15, 14)
			Me.fwiMonedaA.Name = "fwiMonedaA"
			Me.fwiMonedaA.Size = New System.Drawing.Size(81, 19)
			Me.fwiMonedaA.TabIndex = 0
			Me.fwiMonedaA.Text = "Moneda A"
			'
			'cmbCancelar
			'
			Me.cmbCancelar.Location = New System.Drawing.Point(244, 429)
			Me.cmbCancelar.Name = "cmbCancelar"
			Me.cmbCancelar.Size = New System.Drawing.Size(69, 25)
			Me.cmbCancelar.TabIndex = 6
			Me.cmbCancelar.Text = "Cancelar"
			'
			'cmbImprimir
			'
			Me.cmbImprimir.Location = New System.Drawing.Point(159, 429)
			Me.cmbImprimir.Name = "cmbImprimir"
			Me.cmbImprimir.Size = New System.Drawing.Size(69, 25)
			Me.cmbImprimir.TabIndex = 5
			Me.cmbImprimir.Text = "Aceptar"
			'
			'Frame5
			'
			Me.Frame5.Controls.Add(Me.chkGenerarExcel)
			Me.Frame5.Location = New System.Drawing.Point(8, 354)
			Me.Frame5.Name = "Frame5"
			Me.Frame5.Size = New System.Drawing.Size(304, 36)
			Me.Frame5.TabIndex = 3
			Me.Frame5.TabStop = False
			'
			'chkGenerarExcel
			'
			Me.chkGenerarExcel.Location = New System.Drawing.Point(11, 11)
			Me.chkGenerarExcel.Name = "chkGenerarExcel"
			Me.chkGenerarExcel.Size = New System.Drawing.Size(284, 23)
			Me.chkGenerarExcel.TabIndex = 0
			Me.chkGenerarExcel.Text = "Generar fichero Excel"
			'
			'frmExtracto
			'
			Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
			Me.ClientSize = New System.Drawing.Size(325, 467)
			Me.Controls.Add(Me.Frame5)
			Me.Controls.Add(Me.cmbCancelar)
			Me.Controls.Add(Me.cmbImprimir)
			Me.Controls.Add(Me.Frame4)
			Me.Controls.Add(Me.Frame3)
			Me.Controls.Add(Me.Frame2)
			Me.Controls.Add(Me.Frame1)
			Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
			Me.HelpButton = False
			Me.MaximizeBox = False
			Me.MinimizeBox = False
			Me.Name = "frmExtracto"
			Me.Text = "Imprimir Extracto "
			Me.Frame1.ResumeLayout(False)
			Me.Frame1.PerformLayout()
			Me.Frame2.ResumeLayout(False)
			Me.Frame2.PerformLayout()
			Me.Frame3.ResumeLayout(False)
			Me.Frame4.ResumeLayout(False)
			Me.Frame5.ResumeLayout(False)
			Me.ResumeLayout(False)
		End Sub
	End Class
End Namespace
