Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Class MntoEjercicioCont
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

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

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PicFicha = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lbltxtIDEjercicio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.chkTributario = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.txtUltimoMesCerrado = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblTributario = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblfwiUltimoMesCerrado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvTributario = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.chkEjercicioCerrado = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.chkVisibleDiario = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.cbxFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.chkPredeterminado = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.lbltxtFechaHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lbltxtDescEjercicio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.txtDescEjercicio = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lbltxtFechaDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtIDEjercicio = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.FraConsolidacion = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblEjercicioEliminacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvEjEliminacion = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.chkEliminacion = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.chkConsolidacion = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.Panel3 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.Frame2 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lbltxtIDEjercicioAnterior = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblcadvIDEjercicioAnterior = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.advIDEjercicioAnterior = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lbltxtDigitosPresupuestos = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtDigitosPresupuestos = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lbltxtMonedaA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblctxtMonedaA = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.txtMonedaA = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lbltxtMonedaB = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblctxtMonedaB = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.txtMonedaB = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lbltxtNAsiento = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtNAsiento = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lbltxtDigitosAuxiliar = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtDigitosAuxiliar = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.Panel4 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.Frame3 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.chkMayor3 = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.chkMayor4 = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.chkMayor5 = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.chkMayor6 = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.chkMayor1 = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.chkMayor2 = New Cyrinex.Expertis.Engine.UI.CheckBox()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.PicFicha.suspendlayout()
        Me.Panel1.suspendlayout()
        Me.Frame1.SuspendLayout()
        Me.pnlTop.suspendlayout()
        Me.FraConsolidacion.SuspendLayout()
        Me.Panel2.suspendlayout()
        Me.Panel3.suspendlayout()
        Me.Frame2.SuspendLayout()
        Me.Panel4.suspendlayout()
        Me.Frame3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(721, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.PicFicha)
        Me.MainPanel.Size = New System.Drawing.Size(748, 543)
        '
        'PicFicha
        '
        Me.PicFicha.Controls.Add(Me.Panel1)
        Me.PicFicha.Controls.Add(Me.Panel2)
        Me.PicFicha.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicFicha.Location = New System.Drawing.Point(0, 0)
        Me.PicFicha.Name = "PicFicha"
        Me.PicFicha.Size = New System.Drawing.Size(748, 543)
        Me.PicFicha.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Frame1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(748, 310)
        Me.Panel1.TabIndex = 28
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.pnlTop)
        Me.Frame1.Controls.Add(Me.FraConsolidacion)
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame1.Location = New System.Drawing.Point(0, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(748, 310)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.lbltxtIDEjercicio)
        Me.pnlTop.Controls.Add(Me.chkTributario)
        Me.pnlTop.Controls.Add(Me.txtUltimoMesCerrado)
        Me.pnlTop.Controls.Add(Me.lblTributario)
        Me.pnlTop.Controls.Add(Me.lblfwiUltimoMesCerrado)
        Me.pnlTop.Controls.Add(Me.AdvTributario)
        Me.pnlTop.Controls.Add(Me.chkEjercicioCerrado)
        Me.pnlTop.Controls.Add(Me.chkVisibleDiario)
        Me.pnlTop.Controls.Add(Me.cbxFechaHasta)
        Me.pnlTop.Controls.Add(Me.chkPredeterminado)
        Me.pnlTop.Controls.Add(Me.lbltxtFechaHasta)
        Me.pnlTop.Controls.Add(Me.lbltxtDescEjercicio)
        Me.pnlTop.Controls.Add(Me.cbxFechaDesde)
        Me.pnlTop.Controls.Add(Me.txtDescEjercicio)
        Me.pnlTop.Controls.Add(Me.lbltxtFechaDesde)
        Me.pnlTop.Controls.Add(Me.txtIDEjercicio)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTop.Location = New System.Drawing.Point(3, 17)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(742, 230)
        Me.pnlTop.TabIndex = 0
        '
        'lbltxtIDEjercicio
        '
        Me.lbltxtIDEjercicio.Location = New System.Drawing.Point(28, 13)
        Me.lbltxtIDEjercicio.Name = "lbltxtIDEjercicio"
        Me.lbltxtIDEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.lbltxtIDEjercicio.TabIndex = 0
        Me.lbltxtIDEjercicio.Text = "Ejercicio"
        '
        'chkTributario
        '
        Me.TryDataBinding(Me.chkTributario, New System.Windows.Forms.Binding("BindableValue", Me, "EjercicioTributario", True))
        Me.chkTributario.Location = New System.Drawing.Point(453, 121)
        Me.chkTributario.Name = "chkTributario"
        Me.chkTributario.Size = New System.Drawing.Size(123, 16)
        Me.chkTributario.TabIndex = 11
        Me.chkTributario.Text = "Tributario"
        '
        'txtUltimoMesCerrado
        '
        Me.TryDataBinding(Me.txtUltimoMesCerrado, New System.Windows.Forms.Binding("Text", Me, "UltimoMesCerrado", True))
        Me.txtUltimoMesCerrado.DisabledBackColor = System.Drawing.Color.White
        Me.txtUltimoMesCerrado.Location = New System.Drawing.Point(156, 175)
        Me.txtUltimoMesCerrado.Name = "txtUltimoMesCerrado"
        Me.txtUltimoMesCerrado.Size = New System.Drawing.Size(33, 21)
        Me.txtUltimoMesCerrado.TabIndex = 15
        '
        'lblTributario
        '
        Me.lblTributario.Location = New System.Drawing.Point(450, 147)
        Me.lblTributario.Name = "lblTributario"
        Me.lblTributario.Size = New System.Drawing.Size(113, 13)
        Me.lblTributario.TabIndex = 12
        Me.lblTributario.Text = "Ejercicio Tributario"
        Me.lblTributario.UseMnemonic = False
        '
        'lblfwiUltimoMesCerrado
        '
        Me.lblfwiUltimoMesCerrado.Location = New System.Drawing.Point(28, 179)
        Me.lblfwiUltimoMesCerrado.Name = "lblfwiUltimoMesCerrado"
        Me.lblfwiUltimoMesCerrado.Size = New System.Drawing.Size(120, 13)
        Me.lblfwiUltimoMesCerrado.TabIndex = 14
        Me.lblfwiUltimoMesCerrado.Text = "Último Mes Cerrado"
        '
        'AdvTributario
        '
        Me.TryDataBinding(Me.AdvTributario, New System.Windows.Forms.Binding("Text", Me, "IDEjercicioTributario", True))
        Me.AdvTributario.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTributario.EntityName = "EjercicioContable"
        Me.AdvTributario.Location = New System.Drawing.Point(573, 142)
        Me.AdvTributario.Name = "AdvTributario"
        Me.AdvTributario.PrimaryDataFields = "IDEjercicioTributario"
        Me.AdvTributario.SecondaryDataFields = "IDEjercicio"
        Me.AdvTributario.Size = New System.Drawing.Size(102, 23)
        Me.AdvTributario.TabIndex = 13
        Me.AdvTributario.ViewName = "tbMaestroEjercicio"
        '
        'chkEjercicioCerrado
        '
        Me.TryDataBinding(Me.chkEjercicioCerrado, New System.Windows.Forms.Binding("BindableValue", Me, "EjercicioCerrado", True))
        Me.chkEjercicioCerrado.Location = New System.Drawing.Point(32, 144)
        Me.chkEjercicioCerrado.Name = "chkEjercicioCerrado"
        Me.chkEjercicioCerrado.Size = New System.Drawing.Size(128, 25)
        Me.chkEjercicioCerrado.TabIndex = 10
        Me.chkEjercicioCerrado.Text = "Ejercicio Cerrado"
        '
        'chkVisibleDiario
        '
        Me.TryDataBinding(Me.chkVisibleDiario, New System.Windows.Forms.Binding("BindableValue", Me, "VisibleDiario", True))
        Me.chkVisibleDiario.Location = New System.Drawing.Point(268, 121)
        Me.chkVisibleDiario.Name = "chkVisibleDiario"
        Me.chkVisibleDiario.Size = New System.Drawing.Size(123, 16)
        Me.chkVisibleDiario.TabIndex = 9
        Me.chkVisibleDiario.Text = "Visible en Diario"
        '
        'cbxFechaHasta
        '
        Me.TryDataBinding(Me.cbxFechaHasta, New System.Windows.Forms.Binding("BindableValue", Me, "FechaHasta", True))
        Me.cbxFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHasta.Location = New System.Drawing.Point(156, 93)
        Me.cbxFechaHasta.Name = "cbxFechaHasta"
        Me.cbxFechaHasta.Size = New System.Drawing.Size(102, 21)
        Me.cbxFechaHasta.TabIndex = 7
        '
        'chkPredeterminado
        '
        Me.TryDataBinding(Me.chkPredeterminado, New System.Windows.Forms.Binding("BindableValue", Me, "Predeterminado", True))
        Me.chkPredeterminado.Location = New System.Drawing.Point(32, 121)
        Me.chkPredeterminado.Name = "chkPredeterminado"
        Me.chkPredeterminado.Size = New System.Drawing.Size(123, 16)
        Me.chkPredeterminado.TabIndex = 8
        Me.chkPredeterminado.Text = "Predeterminado"
        '
        'lbltxtFechaHasta
        '
        Me.lbltxtFechaHasta.Location = New System.Drawing.Point(28, 97)
        Me.lbltxtFechaHasta.Name = "lbltxtFechaHasta"
        Me.lbltxtFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.lbltxtFechaHasta.TabIndex = 6
        Me.lbltxtFechaHasta.Text = "Fecha Hasta"
        '
        'lbltxtDescEjercicio
        '
        Me.lbltxtDescEjercicio.Location = New System.Drawing.Point(28, 41)
        Me.lbltxtDescEjercicio.Name = "lbltxtDescEjercicio"
        Me.lbltxtDescEjercicio.Size = New System.Drawing.Size(125, 13)
        Me.lbltxtDescEjercicio.TabIndex = 2
        Me.lbltxtDescEjercicio.Text = "Descripción Ejercicio"
        '
        'cbxFechaDesde
        '
        Me.TryDataBinding(Me.cbxFechaDesde, New System.Windows.Forms.Binding("BindableValue", Me, "FechaDesde", True))
        Me.cbxFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaDesde.Location = New System.Drawing.Point(156, 65)
        Me.cbxFechaDesde.Name = "cbxFechaDesde"
        Me.cbxFechaDesde.Size = New System.Drawing.Size(102, 21)
        Me.cbxFechaDesde.TabIndex = 5
        '
        'txtDescEjercicio
        '
        Me.TryDataBinding(Me.txtDescEjercicio, New System.Windows.Forms.Binding("Text", Me, "DescEjercicio", True))
        Me.txtDescEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescEjercicio.Location = New System.Drawing.Point(156, 37)
        Me.txtDescEjercicio.Name = "txtDescEjercicio"
        Me.txtDescEjercicio.Size = New System.Drawing.Size(523, 21)
        Me.txtDescEjercicio.TabIndex = 3
        '
        'lbltxtFechaDesde
        '
        Me.lbltxtFechaDesde.Location = New System.Drawing.Point(28, 69)
        Me.lbltxtFechaDesde.Name = "lbltxtFechaDesde"
        Me.lbltxtFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lbltxtFechaDesde.TabIndex = 4
        Me.lbltxtFechaDesde.Text = "Fecha Desde"
        '
        'txtIDEjercicio
        '
        Me.TryDataBinding(Me.txtIDEjercicio, New System.Windows.Forms.Binding("Text", Me, "IDEjercicio", True))
        Me.txtIDEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDEjercicio.Location = New System.Drawing.Point(156, 9)
        Me.txtIDEjercicio.Name = "txtIDEjercicio"
        Me.txtIDEjercicio.Size = New System.Drawing.Size(102, 21)
        Me.txtIDEjercicio.TabIndex = 1
        '
        'FraConsolidacion
        '
        Me.FraConsolidacion.Controls.Add(Me.lblEjercicioEliminacion)
        Me.FraConsolidacion.Controls.Add(Me.AdvEjEliminacion)
        Me.FraConsolidacion.Controls.Add(Me.chkEliminacion)
        Me.FraConsolidacion.Controls.Add(Me.chkConsolidacion)
        Me.FraConsolidacion.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraConsolidacion.Location = New System.Drawing.Point(3, 247)
        Me.FraConsolidacion.Name = "FraConsolidacion"
        Me.FraConsolidacion.Size = New System.Drawing.Size(742, 60)
        Me.FraConsolidacion.TabIndex = 1
        Me.FraConsolidacion.TabStop = False
        Me.FraConsolidacion.Text = "Consolidación"
        '
        'lblEjercicioEliminacion
        '
        Me.lblEjercicioEliminacion.Location = New System.Drawing.Point(450, 25)
        Me.lblEjercicioEliminacion.Name = "lblEjercicioEliminacion"
        Me.lblEjercicioEliminacion.Size = New System.Drawing.Size(123, 13)
        Me.lblEjercicioEliminacion.TabIndex = 2
        Me.lblEjercicioEliminacion.Text = "Ejercicio Eliminación"
        Me.lblEjercicioEliminacion.UseMnemonic = False
        '
        'AdvEjEliminacion
        '
        Me.TryDataBinding(Me.AdvEjEliminacion, New System.Windows.Forms.Binding("Text", Me, "IDEjercicioEliminacion", True))
        Me.AdvEjEliminacion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvEjEliminacion.EntityName = "EjercicioContable"
        Me.AdvEjEliminacion.Location = New System.Drawing.Point(573, 20)
        Me.AdvEjEliminacion.Name = "AdvEjEliminacion"
        Me.AdvEjEliminacion.PrimaryDataFields = "IDEjercicioEliminacion"
        Me.AdvEjEliminacion.SecondaryDataFields = "IDEjercicio"
        Me.AdvEjEliminacion.Size = New System.Drawing.Size(102, 23)
        Me.AdvEjEliminacion.TabIndex = 3
        Me.AdvEjEliminacion.ViewName = "tbMaestroEjercicio"
        '
        'chkEliminacion
        '
        Me.TryDataBinding(Me.chkEliminacion, New System.Windows.Forms.Binding("BindableValue", Me, "Eliminacion", True))
        Me.chkEliminacion.Location = New System.Drawing.Point(268, 27)
        Me.chkEliminacion.Name = "chkEliminacion"
        Me.chkEliminacion.Size = New System.Drawing.Size(123, 16)
        Me.chkEliminacion.TabIndex = 1
        Me.chkEliminacion.Text = "Eliminación"
        '
        'chkConsolidacion
        '
        Me.TryDataBinding(Me.chkConsolidacion, New System.Windows.Forms.Binding("BindableValue", Me, "Consolidacion", True))
        Me.chkConsolidacion.Location = New System.Drawing.Point(28, 27)
        Me.chkConsolidacion.Name = "chkConsolidacion"
        Me.chkConsolidacion.Size = New System.Drawing.Size(123, 16)
        Me.chkConsolidacion.TabIndex = 0
        Me.chkConsolidacion.Text = "Consolidación"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 310)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(748, 233)
        Me.Panel2.TabIndex = 29
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Frame2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(524, 233)
        Me.Panel3.TabIndex = 29
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.lbltxtIDEjercicioAnterior)
        Me.Frame2.Controls.Add(Me.lblcadvIDEjercicioAnterior)
        Me.Frame2.Controls.Add(Me.advIDEjercicioAnterior)
        Me.Frame2.Controls.Add(Me.lbltxtDigitosPresupuestos)
        Me.Frame2.Controls.Add(Me.txtDigitosPresupuestos)
        Me.Frame2.Controls.Add(Me.lbltxtMonedaA)
        Me.Frame2.Controls.Add(Me.lblctxtMonedaA)
        Me.Frame2.Controls.Add(Me.txtMonedaA)
        Me.Frame2.Controls.Add(Me.lbltxtMonedaB)
        Me.Frame2.Controls.Add(Me.lblctxtMonedaB)
        Me.Frame2.Controls.Add(Me.txtMonedaB)
        Me.Frame2.Controls.Add(Me.lbltxtNAsiento)
        Me.Frame2.Controls.Add(Me.txtNAsiento)
        Me.Frame2.Controls.Add(Me.lbltxtDigitosAuxiliar)
        Me.Frame2.Controls.Add(Me.txtDigitosAuxiliar)
        Me.Frame2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame2.Location = New System.Drawing.Point(0, 0)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(524, 233)
        Me.Frame2.TabIndex = 0
        Me.Frame2.TabStop = False
        '
        'lbltxtIDEjercicioAnterior
        '
        Me.lbltxtIDEjercicioAnterior.Location = New System.Drawing.Point(16, 95)
        Me.lbltxtIDEjercicioAnterior.Name = "lbltxtIDEjercicioAnterior"
        Me.lbltxtIDEjercicioAnterior.Size = New System.Drawing.Size(105, 13)
        Me.lbltxtIDEjercicioAnterior.TabIndex = 4
        Me.lbltxtIDEjercicioAnterior.Text = "Ejercicio Anterior"
        '
        'lblcadvIDEjercicioAnterior
        '
        Me.TryDataBinding(Me.lblcadvIDEjercicioAnterior, New System.Windows.Forms.Binding("Text", Me.advIDEjercicioAnterior, "DescEjercicio", True))
        Me.lblcadvIDEjercicioAnterior.Location = New System.Drawing.Point(267, 90)
        Me.lblcadvIDEjercicioAnterior.Name = "lblcadvIDEjercicioAnterior"
        Me.lblcadvIDEjercicioAnterior.Size = New System.Drawing.Size(192, 21)
        Me.lblcadvIDEjercicioAnterior.TabIndex = 6
        Me.lblcadvIDEjercicioAnterior.UseMnemonic = False
        '
        'advIDEjercicioAnterior
        '
        Me.TryDataBinding(Me.advIDEjercicioAnterior, New System.Windows.Forms.Binding("Text", Me, "IDEjercicioAnterior", True))
        Me.advIDEjercicioAnterior.DisabledBackColor = System.Drawing.Color.White
        Me.advIDEjercicioAnterior.EntityName = "EjercicioContable"
        Me.advIDEjercicioAnterior.Location = New System.Drawing.Point(159, 89)
        Me.advIDEjercicioAnterior.Name = "advIDEjercicioAnterior"
        Me.advIDEjercicioAnterior.PrimaryDataFields = "IDEjercicioAnterior"
        Me.advIDEjercicioAnterior.SecondaryDataFields = "IDEjercicio"
        Me.advIDEjercicioAnterior.Size = New System.Drawing.Size(102, 23)
        Me.advIDEjercicioAnterior.TabIndex = 5
        Me.advIDEjercicioAnterior.ViewName = "tbMaestroEjercicio"
        '
        'lbltxtDigitosPresupuestos
        '
        Me.lbltxtDigitosPresupuestos.Location = New System.Drawing.Point(16, 122)
        Me.lbltxtDigitosPresupuestos.Name = "lbltxtDigitosPresupuestos"
        Me.lbltxtDigitosPresupuestos.Size = New System.Drawing.Size(120, 13)
        Me.lbltxtDigitosPresupuestos.TabIndex = 7
        Me.lbltxtDigitosPresupuestos.Text = "Dígitos Presupuesto"
        '
        'txtDigitosPresupuestos
        '
        Me.TryDataBinding(Me.txtDigitosPresupuestos, New System.Windows.Forms.Binding("Text", Me, "DigitosPresupuestos", True))
        Me.txtDigitosPresupuestos.DisabledBackColor = System.Drawing.Color.White
        Me.txtDigitosPresupuestos.Location = New System.Drawing.Point(159, 118)
        Me.txtDigitosPresupuestos.Name = "txtDigitosPresupuestos"
        Me.txtDigitosPresupuestos.Size = New System.Drawing.Size(102, 21)
        Me.txtDigitosPresupuestos.TabIndex = 8
        Me.txtDigitosPresupuestos.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'lbltxtMonedaA
        '
        Me.lbltxtMonedaA.Location = New System.Drawing.Point(16, 150)
        Me.lbltxtMonedaA.Name = "lbltxtMonedaA"
        Me.lbltxtMonedaA.Size = New System.Drawing.Size(63, 13)
        Me.lbltxtMonedaA.TabIndex = 9
        Me.lbltxtMonedaA.Text = "Moneda A"
        '
        'lblctxtMonedaA
        '
        Me.TryDataBinding(Me.lblctxtMonedaA, New System.Windows.Forms.Binding("Text", Me, "DescMonedaA", True))
        Me.lblctxtMonedaA.Location = New System.Drawing.Point(267, 146)
        Me.lblctxtMonedaA.Name = "lblctxtMonedaA"
        Me.lblctxtMonedaA.Size = New System.Drawing.Size(192, 21)
        Me.lblctxtMonedaA.TabIndex = 11
        Me.lblctxtMonedaA.UseMnemonic = False
        '
        'txtMonedaA
        '
        Me.TryDataBinding(Me.txtMonedaA, New System.Windows.Forms.Binding("Text", Me, "MonedaA", True))
        Me.txtMonedaA.DisabledBackColor = System.Drawing.Color.White
        Me.txtMonedaA.Enabled = False
        Me.txtMonedaA.Location = New System.Drawing.Point(159, 146)
        Me.txtMonedaA.Name = "txtMonedaA"
        Me.txtMonedaA.Size = New System.Drawing.Size(102, 21)
        Me.txtMonedaA.TabIndex = 10
        '
        'lbltxtMonedaB
        '
        Me.lbltxtMonedaB.Location = New System.Drawing.Point(16, 179)
        Me.lbltxtMonedaB.Name = "lbltxtMonedaB"
        Me.lbltxtMonedaB.Size = New System.Drawing.Size(63, 13)
        Me.lbltxtMonedaB.TabIndex = 12
        Me.lbltxtMonedaB.Text = "Moneda B"
        '
        'lblctxtMonedaB
        '
        Me.TryDataBinding(Me.lblctxtMonedaB, New System.Windows.Forms.Binding("Text", Me, "DescMonedaB", True))
        Me.lblctxtMonedaB.Location = New System.Drawing.Point(267, 175)
        Me.lblctxtMonedaB.Name = "lblctxtMonedaB"
        Me.lblctxtMonedaB.Size = New System.Drawing.Size(192, 21)
        Me.lblctxtMonedaB.TabIndex = 14
        Me.lblctxtMonedaB.UseMnemonic = False
        '
        'txtMonedaB
        '
        Me.TryDataBinding(Me.txtMonedaB, New System.Windows.Forms.Binding("Text", Me, "MonedaB", True))
        Me.txtMonedaB.DisabledBackColor = System.Drawing.Color.White
        Me.txtMonedaB.Enabled = False
        Me.txtMonedaB.Location = New System.Drawing.Point(159, 175)
        Me.txtMonedaB.Name = "txtMonedaB"
        Me.txtMonedaB.Size = New System.Drawing.Size(102, 21)
        Me.txtMonedaB.TabIndex = 13
        '
        'lbltxtNAsiento
        '
        Me.lbltxtNAsiento.Location = New System.Drawing.Point(16, 40)
        Me.lbltxtNAsiento.Name = "lbltxtNAsiento"
        Me.lbltxtNAsiento.Size = New System.Drawing.Size(98, 13)
        Me.lbltxtNAsiento.TabIndex = 0
        Me.lbltxtNAsiento.Text = "Número Asiento"
        '
        'txtNAsiento
        '
        Me.TryDataBinding(Me.txtNAsiento, New System.Windows.Forms.Binding("Text", Me, "NAsiento", True))
        Me.txtNAsiento.DisabledBackColor = System.Drawing.Color.White
        Me.txtNAsiento.Location = New System.Drawing.Point(159, 36)
        Me.txtNAsiento.Name = "txtNAsiento"
        Me.txtNAsiento.Size = New System.Drawing.Size(102, 21)
        Me.txtNAsiento.TabIndex = 1
        Me.txtNAsiento.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'lbltxtDigitosAuxiliar
        '
        Me.lbltxtDigitosAuxiliar.Location = New System.Drawing.Point(16, 67)
        Me.lbltxtDigitosAuxiliar.Name = "lbltxtDigitosAuxiliar"
        Me.lbltxtDigitosAuxiliar.Size = New System.Drawing.Size(93, 13)
        Me.lbltxtDigitosAuxiliar.TabIndex = 2
        Me.lbltxtDigitosAuxiliar.Text = "Dígitos Auxiliar"
        '
        'txtDigitosAuxiliar
        '
        Me.TryDataBinding(Me.txtDigitosAuxiliar, New System.Windows.Forms.Binding("Text", Me, "DigitosAuxiliar", True))
        Me.txtDigitosAuxiliar.DisabledBackColor = System.Drawing.Color.White
        Me.txtDigitosAuxiliar.Location = New System.Drawing.Point(159, 63)
        Me.txtDigitosAuxiliar.Name = "txtDigitosAuxiliar"
        Me.txtDigitosAuxiliar.Size = New System.Drawing.Size(102, 21)
        Me.txtDigitosAuxiliar.TabIndex = 3
        Me.txtDigitosAuxiliar.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Frame3)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(524, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(224, 233)
        Me.Panel4.TabIndex = 30
        '
        'Frame3
        '
        Me.Frame3.Controls.Add(Me.chkMayor3)
        Me.Frame3.Controls.Add(Me.chkMayor4)
        Me.Frame3.Controls.Add(Me.chkMayor5)
        Me.Frame3.Controls.Add(Me.chkMayor6)
        Me.Frame3.Controls.Add(Me.chkMayor1)
        Me.Frame3.Controls.Add(Me.chkMayor2)
        Me.Frame3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame3.Location = New System.Drawing.Point(0, 0)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(224, 233)
        Me.Frame3.TabIndex = 0
        Me.Frame3.TabStop = False
        '
        'chkMayor3
        '
        Me.TryDataBinding(Me.chkMayor3, New System.Windows.Forms.Binding("BindableValue", Me, "DigitosMayor3", True))
        Me.chkMayor3.Location = New System.Drawing.Point(52, 90)
        Me.chkMayor3.Name = "chkMayor3"
        Me.chkMayor3.Size = New System.Drawing.Size(128, 21)
        Me.chkMayor3.TabIndex = 2
        Me.chkMayor3.Text = "Dígitos Mayor 3"
        '
        'chkMayor4
        '
        Me.TryDataBinding(Me.chkMayor4, New System.Windows.Forms.Binding("BindableValue", Me, "DigitosMayor4", True))
        Me.chkMayor4.Location = New System.Drawing.Point(52, 117)
        Me.chkMayor4.Name = "chkMayor4"
        Me.chkMayor4.Size = New System.Drawing.Size(128, 21)
        Me.chkMayor4.TabIndex = 3
        Me.chkMayor4.Text = "Dígitos Mayor 4"
        '
        'chkMayor5
        '
        Me.TryDataBinding(Me.chkMayor5, New System.Windows.Forms.Binding("BindableValue", Me, "DigitosMayor5", True))
        Me.chkMayor5.Location = New System.Drawing.Point(52, 145)
        Me.chkMayor5.Name = "chkMayor5"
        Me.chkMayor5.Size = New System.Drawing.Size(128, 21)
        Me.chkMayor5.TabIndex = 4
        Me.chkMayor5.Text = "Dígitos Mayor 5"
        '
        'chkMayor6
        '
        Me.TryDataBinding(Me.chkMayor6, New System.Windows.Forms.Binding("BindableValue", Me, "DigitosMayor6", True))
        Me.chkMayor6.Location = New System.Drawing.Point(52, 174)
        Me.chkMayor6.Name = "chkMayor6"
        Me.chkMayor6.Size = New System.Drawing.Size(128, 21)
        Me.chkMayor6.TabIndex = 5
        Me.chkMayor6.Text = "Dígitos Mayor 6"
        '
        'chkMayor1
        '
        Me.TryDataBinding(Me.chkMayor1, New System.Windows.Forms.Binding("BindableValue", Me, "DigitosMayor1", True))
        Me.chkMayor1.Location = New System.Drawing.Point(52, 35)
        Me.chkMayor1.Name = "chkMayor1"
        Me.chkMayor1.Size = New System.Drawing.Size(128, 21)
        Me.chkMayor1.TabIndex = 0
        Me.chkMayor1.Text = "Dígitos Mayor 1"
        '
        'chkMayor2
        '
        Me.TryDataBinding(Me.chkMayor2, New System.Windows.Forms.Binding("BindableValue", Me, "DigitosMayor2", True))
        Me.chkMayor2.Location = New System.Drawing.Point(52, 63)
        Me.chkMayor2.Name = "chkMayor2"
        Me.chkMayor2.Size = New System.Drawing.Size(128, 21)
        Me.chkMayor2.TabIndex = 1
        Me.chkMayor2.Text = "Dígitos Mayor 2"
        '
        'MntoEjercicioCont
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(756, 616)
        Me.EntityName = "EjercicioContable"
        Me.Name = "MntoEjercicioCont"
        Me.NavigationFields = "IDEjercicio"
        Me.ViewName = "frmMntoEjerCont"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.PicFicha.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        Me.FraConsolidacion.ResumeLayout(False)
        Me.FraConsolidacion.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PicFicha As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents lblfwiUltimoMesCerrado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtUltimoMesCerrado As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Panel2 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents Panel3 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Panel4 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents Frame3 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Frame2 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents chkConsolidacion As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents lblcadvIDEjercicioAnterior As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents advIDEjercicioAnterior As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents txtDigitosPresupuestos As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblctxtMonedaA As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents txtMonedaA As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblctxtMonedaB As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents txtMonedaB As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtNAsiento As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtDigitosAuxiliar As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents chkVisibleDiario As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkPredeterminado As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents lbltxtDescEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtDescEjercicio As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lbltxtIDEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtIDEjercicio As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lbltxtFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lbltxtFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents chkEjercicioCerrado As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkMayor3 As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkMayor4 As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkMayor5 As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkMayor6 As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkMayor1 As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkMayor2 As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents lbltxtIDEjercicioAnterior As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lbltxtDigitosPresupuestos As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lbltxtMonedaA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lbltxtMonedaB As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lbltxtNAsiento As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblTributario As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvTributario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents chkTributario As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents FraConsolidacion As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblEjercicioEliminacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvEjEliminacion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents chkEliminacion As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents pnlTop As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents lbltxtDigitosAuxiliar As Cyrinex.Expertis.Engine.UI.Label
End Class
End Namespace
