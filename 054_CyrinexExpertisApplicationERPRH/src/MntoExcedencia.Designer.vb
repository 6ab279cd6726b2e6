Partial Class MntoExcedencia
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    Friend WithEvents pnlTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblNExcedencia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtNExcedencia As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cmbIdExcedencia As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents txtEmpresaDestino As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblNIF As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulbDNI As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbDescEmpresa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIDOperarioSustituto As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulDescOperario As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIdOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIdOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIdExcedencia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDOperarioSustituto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblEmpresaDestino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblComentarios As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDiscapacidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulbDescDiscapacidad As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents FraPeriodoVigencia As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblFechaInicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaFinReal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaFinPrevista As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaFinPrevista As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaFinReal As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaInicio As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FraDatosContrato As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ulDescEmpresaContrato As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvIDEmpresaContrato As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulDescCategoria As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvIDCategoria As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulDescContratoSS As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvIDContratoSS As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulDescEstado As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIDEstado As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblEmpresaContrato As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDescCategoria As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaFinContrato As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaInicioContrato As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaInicioContrato As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaFinContrato As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipoContrato As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlComentarios As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtComentarios As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cbxFechaIngreso As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaIngreso As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents chkVigente As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents FraBaja As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents cbxFechaBajaContrato As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaBajaContrato As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxCausaBaja As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblCausaBaja As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxIDTipoBaja As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblTipoBaja As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescOperarioSustituto As Cyrinex.Expertis.Engine.UI.UnderLineLabel

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim cmbIdExcedencia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxIDTipoBaja_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoExcedencia))
        Dim cbxCausaBaja_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraPeriodoVigencia = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkVigente = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.cbxFechaFinPrevista = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaFinReal = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaInicio = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaInicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaFinReal = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaFinPrevista = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDiscapacidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulbDescDiscapacidad = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblNExcedencia = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNExcedencia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.cmbIdExcedencia = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.txtEmpresaDestino = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblNIF = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulbDNI = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulDescOperarioSustituto = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbDescEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDOperarioSustituto = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIdOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIdOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIdExcedencia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDOperarioSustituto = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEmpresaDestino = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblComentarios = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraDatosContrato = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraBaja = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cbxIDTipoBaja = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTipoBaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxCausaBaja = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblCausaBaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaBajaContrato = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaBajaContrato = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaIngreso = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaIngreso = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescEmpresaContrato = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDEmpresaContrato = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescCategoria = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDCategoria = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescContratoSS = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDContratoSS = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescEstado = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDEstado = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEmpresaContrato = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDescCategoria = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaFinContrato = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaInicioContrato = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaInicioContrato = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaFinContrato = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoContrato = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlComentarios = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtComentarios = New Cyrinex.Expertis.Engine.UI.TextBox
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        Me.FraPeriodoVigencia.SuspendLayout()
        CType(Me.cmbIdExcedencia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.FraDatosContrato.SuspendLayout()
        Me.FraBaja.SuspendLayout()
        CType(Me.cbxIDTipoBaja, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxCausaBaja, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlComentarios.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(695, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.pnlComentarios)
        Me.MainPanel.Controls.Add(Me.Panel1)
        Me.MainPanel.Controls.Add(Me.pnlTop)
        Me.MainPanel.Size = New System.Drawing.Size(752, 485)
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.FraPeriodoVigencia)
        Me.pnlTop.Controls.Add(Me.lblDiscapacidad)
        Me.pnlTop.Controls.Add(Me.ulbDescDiscapacidad)
        Me.pnlTop.Controls.Add(Me.lblNExcedencia)
        Me.pnlTop.Controls.Add(Me.txtNExcedencia)
        Me.pnlTop.Controls.Add(Me.cmbIdExcedencia)
        Me.pnlTop.Controls.Add(Me.txtEmpresaDestino)
        Me.pnlTop.Controls.Add(Me.lblNIF)
        Me.pnlTop.Controls.Add(Me.ulbDNI)
        Me.pnlTop.Controls.Add(Me.ulDescOperarioSustituto)
        Me.pnlTop.Controls.Add(Me.ulbDescEmpresa)
        Me.pnlTop.Controls.Add(Me.advIDOperarioSustituto)
        Me.pnlTop.Controls.Add(Me.advIDEmpresa)
        Me.pnlTop.Controls.Add(Me.ulDescOperario)
        Me.pnlTop.Controls.Add(Me.advIdOperario)
        Me.pnlTop.Controls.Add(Me.lblIdOperario)
        Me.pnlTop.Controls.Add(Me.lblIdExcedencia)
        Me.pnlTop.Controls.Add(Me.lblIDEmpresa)
        Me.pnlTop.Controls.Add(Me.lblIDOperarioSustituto)
        Me.pnlTop.Controls.Add(Me.lblEmpresaDestino)
        Me.pnlTop.Controls.Add(Me.lblComentarios)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(752, 240)
        Me.pnlTop.TabIndex = 0
        '
        'FraPeriodoVigencia
        '
        Me.FraPeriodoVigencia.Controls.Add(Me.chkVigente)
        Me.FraPeriodoVigencia.Controls.Add(Me.cbxFechaFinPrevista)
        Me.FraPeriodoVigencia.Controls.Add(Me.cbxFechaFinReal)
        Me.FraPeriodoVigencia.Controls.Add(Me.cbxFechaInicio)
        Me.FraPeriodoVigencia.Controls.Add(Me.lblFechaInicio)
        Me.FraPeriodoVigencia.Controls.Add(Me.lblFechaFinReal)
        Me.FraPeriodoVigencia.Controls.Add(Me.lblFechaFinPrevista)
        Me.FraPeriodoVigencia.Location = New System.Drawing.Point(8, 59)
        Me.FraPeriodoVigencia.Name = "FraPeriodoVigencia"
        Me.FraPeriodoVigencia.Size = New System.Drawing.Size(504, 80)
        Me.FraPeriodoVigencia.TabIndex = 4
        Me.FraPeriodoVigencia.TabStop = False
        Me.FraPeriodoVigencia.Text = "Periodo Vigencia"
        '
        'chkVigente
        '
        Me.TryDataBinding(Me.chkVigente, New System.Windows.Forms.Binding("BindableValue", Me, "Vigente", True))
        Me.chkVigente.Location = New System.Drawing.Point(264, 48)
        Me.chkVigente.Name = "chkVigente"
        Me.chkVigente.Size = New System.Drawing.Size(72, 23)
        Me.chkVigente.TabIndex = 8
        Me.chkVigente.Text = "Vigente"
        '
        'cbxFechaFinPrevista
        '
        Me.TryDataBinding(Me.cbxFechaFinPrevista, New System.Windows.Forms.Binding("BindableValue", Me, "FechaFinPrevista", True))
        Me.cbxFechaFinPrevista.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaFinPrevista.Location = New System.Drawing.Point(373, 24)
        Me.cbxFechaFinPrevista.Name = "cbxFechaFinPrevista"
        Me.cbxFechaFinPrevista.Size = New System.Drawing.Size(121, 21)
        Me.cbxFechaFinPrevista.TabIndex = 6
        '
        'cbxFechaFinReal
        '
        Me.TryDataBinding(Me.cbxFechaFinReal, New System.Windows.Forms.Binding("BindableValue", Me, "FechaFinReal", True))
        Me.cbxFechaFinReal.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaFinReal.Location = New System.Drawing.Point(112, 48)
        Me.cbxFechaFinReal.Name = "cbxFechaFinReal"
        Me.cbxFechaFinReal.Size = New System.Drawing.Size(121, 21)
        Me.cbxFechaFinReal.TabIndex = 7
        '
        'cbxFechaInicio
        '
        Me.TryDataBinding(Me.cbxFechaInicio, New System.Windows.Forms.Binding("BindableValue", Me, "FechaInicio", True))
        Me.cbxFechaInicio.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaInicio.Location = New System.Drawing.Point(112, 24)
        Me.cbxFechaInicio.Name = "cbxFechaInicio"
        Me.cbxFechaInicio.Size = New System.Drawing.Size(121, 21)
        Me.cbxFechaInicio.TabIndex = 5
        '
        'lblFechaInicio
        '
        Me.lblFechaInicio.Location = New System.Drawing.Point(14, 24)
        Me.lblFechaInicio.Name = "lblFechaInicio"
        Me.lblFechaInicio.Size = New System.Drawing.Size(75, 13)
        Me.lblFechaInicio.TabIndex = 67
        Me.lblFechaInicio.Text = "Fecha Inicio"
        '
        'lblFechaFinReal
        '
        Me.lblFechaFinReal.Location = New System.Drawing.Point(14, 48)
        Me.lblFechaFinReal.Name = "lblFechaFinReal"
        Me.lblFechaFinReal.Size = New System.Drawing.Size(89, 13)
        Me.lblFechaFinReal.TabIndex = 69
        Me.lblFechaFinReal.Text = "Fecha Fin Real"
        '
        'lblFechaFinPrevista
        '
        Me.lblFechaFinPrevista.Location = New System.Drawing.Point(256, 24)
        Me.lblFechaFinPrevista.Name = "lblFechaFinPrevista"
        Me.lblFechaFinPrevista.Size = New System.Drawing.Size(110, 13)
        Me.lblFechaFinPrevista.TabIndex = 71
        Me.lblFechaFinPrevista.Text = "Fecha Fin Prevista"
        '
        'lblDiscapacidad
        '
        Me.lblDiscapacidad.Location = New System.Drawing.Point(544, 8)
        Me.lblDiscapacidad.Name = "lblDiscapacidad"
        Me.lblDiscapacidad.Size = New System.Drawing.Size(82, 13)
        Me.lblDiscapacidad.TabIndex = 81
        Me.lblDiscapacidad.Text = "Discapacidad"
        '
        'ulbDescDiscapacidad
        '
        Me.TryDataBinding(Me.ulbDescDiscapacidad, New System.Windows.Forms.Binding("Text", Me, "DescDiscapacidad", True))
        Me.ulbDescDiscapacidad.Location = New System.Drawing.Point(632, 8)
        Me.ulbDescDiscapacidad.Name = "ulbDescDiscapacidad"
        Me.ulbDescDiscapacidad.Size = New System.Drawing.Size(112, 23)
        Me.ulbDescDiscapacidad.TabIndex = 80
        '
        'lblNExcedencia
        '
        Me.lblNExcedencia.Location = New System.Drawing.Point(8, 35)
        Me.lblNExcedencia.Name = "lblNExcedencia"
        Me.lblNExcedencia.Size = New System.Drawing.Size(93, 13)
        Me.lblNExcedencia.TabIndex = 60
        Me.lblNExcedencia.Text = "Nº. Excedencia"
        '
        'txtNExcedencia
        '
        Me.TryDataBinding(Me.txtNExcedencia, New System.Windows.Forms.Binding("Text", Me, "NumExcedencia", True))
        Me.txtNExcedencia.DisabledBackColor = System.Drawing.Color.White
        Me.txtNExcedencia.Enabled = False
        Me.txtNExcedencia.Location = New System.Drawing.Point(112, 35)
        Me.txtNExcedencia.Name = "txtNExcedencia"
        Me.txtNExcedencia.Size = New System.Drawing.Size(56, 21)
        Me.txtNExcedencia.TabIndex = 2
        '
        'cmbIdExcedencia
        '
        Me.TryDataBinding(Me.cmbIdExcedencia, New System.Windows.Forms.Binding("Value", Me, "IdExcedencia", True))
        cmbIdExcedencia_DesignTimeLayout.LayoutString = resources.GetString("cmbIdExcedencia_DesignTimeLayout.LayoutString")
        Me.cmbIdExcedencia.DesignTimeLayout = cmbIdExcedencia_DesignTimeLayout
        Me.cmbIdExcedencia.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIdExcedencia.DisplayMember = "DescExcedencia"
        Me.cmbIdExcedencia.EntityName = "RHTipoExcedencia"
        Me.cmbIdExcedencia.Location = New System.Drawing.Point(125, 171)
        Me.cmbIdExcedencia.Name = "cmbIdExcedencia"
        Me.cmbIdExcedencia.PrimaryDataFields = "IdExcedencia"
        Me.cmbIdExcedencia.SecondaryDataFields = "IdExcedencia"
        Me.cmbIdExcedencia.SelectedIndex = -1
        Me.cmbIdExcedencia.SelectedItem = Nothing
        Me.cmbIdExcedencia.Size = New System.Drawing.Size(387, 21)
        Me.cmbIdExcedencia.TabIndex = 10
        '
        'txtEmpresaDestino
        '
        Me.TryDataBinding(Me.txtEmpresaDestino, New System.Windows.Forms.Binding("Text", Me, "EmpresaDestino", True))
        Me.txtEmpresaDestino.DisabledBackColor = System.Drawing.Color.White
        Me.txtEmpresaDestino.Location = New System.Drawing.Point(125, 147)
        Me.txtEmpresaDestino.Name = "txtEmpresaDestino"
        Me.txtEmpresaDestino.Size = New System.Drawing.Size(619, 21)
        Me.txtEmpresaDestino.TabIndex = 9
        '
        'lblNIF
        '
        Me.lblNIF.Location = New System.Drawing.Point(408, 8)
        Me.lblNIF.Name = "lblNIF"
        Me.lblNIF.Size = New System.Drawing.Size(26, 13)
        Me.lblNIF.TabIndex = 55
        Me.lblNIF.Text = "NIF"
        '
        'ulbDNI
        '
        Me.TryDataBinding(Me.ulbDNI, New System.Windows.Forms.Binding("Text", Me.advIdOperario, "DNI", True))
        Me.ulbDNI.Location = New System.Drawing.Point(440, 8)
        Me.ulbDNI.Name = "ulbDNI"
        Me.ulbDNI.Size = New System.Drawing.Size(96, 23)
        Me.ulbDNI.TabIndex = 52
        '
        'ulDescOperarioSustituto
        '
        Me.TryDataBinding(Me.ulDescOperarioSustituto, New System.Windows.Forms.Binding("Text", Me.advIDOperarioSustituto, "DescOperario", True))
        Me.ulDescOperarioSustituto.Location = New System.Drawing.Point(229, 195)
        Me.ulDescOperarioSustituto.Name = "ulDescOperarioSustituto"
        Me.ulDescOperarioSustituto.Size = New System.Drawing.Size(344, 23)
        Me.ulDescOperarioSustituto.TabIndex = 51
        '
        'ulbDescEmpresa
        '
        Me.TryDataBinding(Me.ulbDescEmpresa, New System.Windows.Forms.Binding("Text", Me.advIDEmpresa, "DescEmpresa", True))
        Me.ulbDescEmpresa.Location = New System.Drawing.Point(368, 35)
        Me.ulbDescEmpresa.Name = "ulbDescEmpresa"
        Me.ulbDescEmpresa.Size = New System.Drawing.Size(376, 23)
        Me.ulbDescEmpresa.TabIndex = 50
        '
        'advIDOperarioSustituto
        '
        Me.TryDataBinding(Me.advIDOperarioSustituto, New System.Windows.Forms.Binding("Text", Me, "IDOperarioSustituto", True))
        Me.advIDOperarioSustituto.DisabledBackColor = System.Drawing.Color.White
        Me.advIDOperarioSustituto.EntityName = "RHOperario"
        Me.advIDOperarioSustituto.Location = New System.Drawing.Point(125, 195)
        Me.advIDOperarioSustituto.Name = "advIDOperarioSustituto"
        Me.advIDOperarioSustituto.PrimaryDataFields = "IDOperarioSustituto"
        Me.advIDOperarioSustituto.SecondaryDataFields = "IDoperario"
        Me.advIDOperarioSustituto.Size = New System.Drawing.Size(96, 23)
        Me.advIDOperarioSustituto.TabIndex = 10
        '
        'advIDEmpresa
        '
        Me.TryDataBinding(Me.advIDEmpresa, New System.Windows.Forms.Binding("Text", Me, "IDEmpresa", True))
        Me.advIDEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advIDEmpresa.EntityName = "RHEmpresa"
        Me.advIDEmpresa.Location = New System.Drawing.Point(288, 35)
        Me.advIDEmpresa.Name = "advIDEmpresa"
        Me.advIDEmpresa.PrimaryDataFields = "IDEmpresa"
        Me.advIDEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advIDEmpresa.Size = New System.Drawing.Size(72, 23)
        Me.advIDEmpresa.TabIndex = 3
        '
        'ulDescOperario
        '
        Me.TryDataBinding(Me.ulDescOperario, New System.Windows.Forms.Binding("Text", Me.advIdOperario, "DescOperario", True))
        Me.ulDescOperario.Location = New System.Drawing.Point(214, 8)
        Me.ulDescOperario.Name = "ulDescOperario"
        Me.ulDescOperario.Size = New System.Drawing.Size(178, 23)
        Me.ulDescOperario.TabIndex = 44
        '
        'advIdOperario
        '
        Me.TryDataBinding(Me.advIdOperario, New System.Windows.Forms.Binding("Text", Me, "IdOperario", True))
        Me.advIdOperario.DisabledBackColor = System.Drawing.Color.White
        Me.advIdOperario.EntityName = "RHOperario"
        Me.advIdOperario.Location = New System.Drawing.Point(112, 8)
        Me.advIdOperario.Name = "advIdOperario"
        Me.advIdOperario.PrimaryDataFields = "IdOperario"
        Me.advIdOperario.SecondaryDataFields = "IDoperario"
        Me.advIdOperario.Size = New System.Drawing.Size(96, 23)
        Me.advIdOperario.TabIndex = 1
        '
        'lblIdOperario
        '
        Me.lblIdOperario.Location = New System.Drawing.Point(8, 11)
        Me.lblIdOperario.Name = "lblIdOperario"
        Me.lblIdOperario.Size = New System.Drawing.Size(57, 13)
        Me.lblIdOperario.TabIndex = 42
        Me.lblIdOperario.Text = "Operario"
        '
        'lblIdExcedencia
        '
        Me.lblIdExcedencia.Location = New System.Drawing.Point(8, 171)
        Me.lblIdExcedencia.Name = "lblIdExcedencia"
        Me.lblIdExcedencia.Size = New System.Drawing.Size(112, 13)
        Me.lblIdExcedencia.TabIndex = 45
        Me.lblIdExcedencia.Text = "Motivo Excedencia"
        '
        'lblIDEmpresa
        '
        Me.lblIDEmpresa.Location = New System.Drawing.Point(224, 35)
        Me.lblIDEmpresa.Name = "lblIDEmpresa"
        Me.lblIDEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblIDEmpresa.TabIndex = 46
        Me.lblIDEmpresa.Text = "Empresa"
        '
        'lblIDOperarioSustituto
        '
        Me.lblIDOperarioSustituto.Location = New System.Drawing.Point(8, 195)
        Me.lblIDOperarioSustituto.Name = "lblIDOperarioSustituto"
        Me.lblIDOperarioSustituto.Size = New System.Drawing.Size(57, 13)
        Me.lblIDOperarioSustituto.TabIndex = 48
        Me.lblIDOperarioSustituto.Text = "Sustituto"
        '
        'lblEmpresaDestino
        '
        Me.lblEmpresaDestino.Location = New System.Drawing.Point(8, 147)
        Me.lblEmpresaDestino.Name = "lblEmpresaDestino"
        Me.lblEmpresaDestino.Size = New System.Drawing.Size(104, 13)
        Me.lblEmpresaDestino.TabIndex = 56
        Me.lblEmpresaDestino.Text = "Empresa Destino"
        '
        'lblComentarios
        '
        Me.lblComentarios.Location = New System.Drawing.Point(8, 219)
        Me.lblComentarios.Name = "lblComentarios"
        Me.lblComentarios.Size = New System.Drawing.Size(80, 13)
        Me.lblComentarios.TabIndex = 69
        Me.lblComentarios.Text = "Comentarios"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.FraDatosContrato)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 301)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(8, 0, 8, 8)
        Me.Panel1.Size = New System.Drawing.Size(752, 184)
        Me.Panel1.TabIndex = 14
        '
        'FraDatosContrato
        '
        Me.FraDatosContrato.Controls.Add(Me.FraBaja)
        Me.FraDatosContrato.Controls.Add(Me.cbxFechaIngreso)
        Me.FraDatosContrato.Controls.Add(Me.lblFechaIngreso)
        Me.FraDatosContrato.Controls.Add(Me.ulDescEmpresaContrato)
        Me.FraDatosContrato.Controls.Add(Me.AdvIDEmpresaContrato)
        Me.FraDatosContrato.Controls.Add(Me.ulDescCategoria)
        Me.FraDatosContrato.Controls.Add(Me.AdvIDCategoria)
        Me.FraDatosContrato.Controls.Add(Me.ulDescContratoSS)
        Me.FraDatosContrato.Controls.Add(Me.AdvIDContratoSS)
        Me.FraDatosContrato.Controls.Add(Me.ulDescEstado)
        Me.FraDatosContrato.Controls.Add(Me.advIDEstado)
        Me.FraDatosContrato.Controls.Add(Me.lblIDEstado)
        Me.FraDatosContrato.Controls.Add(Me.lblEmpresaContrato)
        Me.FraDatosContrato.Controls.Add(Me.lblDescCategoria)
        Me.FraDatosContrato.Controls.Add(Me.cbxFechaFinContrato)
        Me.FraDatosContrato.Controls.Add(Me.cbxFechaInicioContrato)
        Me.FraDatosContrato.Controls.Add(Me.lblFechaInicioContrato)
        Me.FraDatosContrato.Controls.Add(Me.lblFechaFinContrato)
        Me.FraDatosContrato.Controls.Add(Me.lblTipoContrato)
        Me.FraDatosContrato.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraDatosContrato.Enabled = False
        Me.FraDatosContrato.Location = New System.Drawing.Point(8, 0)
        Me.FraDatosContrato.Name = "FraDatosContrato"
        Me.FraDatosContrato.Size = New System.Drawing.Size(736, 176)
        Me.FraDatosContrato.TabIndex = 79
        Me.FraDatosContrato.TabStop = False
        Me.FraDatosContrato.Text = "Datos Contrato"
        '
        'FraBaja
        '
        Me.FraBaja.Controls.Add(Me.cbxIDTipoBaja)
        Me.FraBaja.Controls.Add(Me.lblTipoBaja)
        Me.FraBaja.Controls.Add(Me.cbxCausaBaja)
        Me.FraBaja.Controls.Add(Me.lblCausaBaja)
        Me.FraBaja.Controls.Add(Me.cbxFechaBajaContrato)
        Me.FraBaja.Controls.Add(Me.lblFechaBajaContrato)
        Me.FraBaja.Location = New System.Drawing.Point(8, 123)
        Me.FraBaja.Name = "FraBaja"
        Me.FraBaja.Size = New System.Drawing.Size(720, 48)
        Me.FraBaja.TabIndex = 23
        Me.FraBaja.TabStop = False
        Me.FraBaja.Text = "Baja"
        '
        'cbxIDTipoBaja
        '
        Me.cbxIDTipoBaja.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cbxIDTipoBaja_DesignTimeLayout.LayoutString = resources.GetString("cbxIDTipoBaja_DesignTimeLayout.LayoutString")
        Me.cbxIDTipoBaja.DesignTimeLayout = cbxIDTipoBaja_DesignTimeLayout
        Me.cbxIDTipoBaja.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDTipoBaja.DisplayMember = "DescTipoBaja"
        Me.cbxIDTipoBaja.EntityName = "RHTipoBaja"
        Me.cbxIDTipoBaja.Location = New System.Drawing.Point(251, 17)
        Me.cbxIDTipoBaja.Name = "cbxIDTipoBaja"
        Me.cbxIDTipoBaja.PrimaryDataFields = "IdTipoBaja"
        Me.cbxIDTipoBaja.SecondaryDataFields = "IdTipoBaja"
        Me.cbxIDTipoBaja.SelectedIndex = -1
        Me.cbxIDTipoBaja.SelectedItem = Nothing
        Me.cbxIDTipoBaja.Size = New System.Drawing.Size(152, 21)
        Me.cbxIDTipoBaja.TabIndex = 95
        '
        'lblTipoBaja
        '
        Me.lblTipoBaja.Location = New System.Drawing.Point(215, 19)
        Me.lblTipoBaja.Name = "lblTipoBaja"
        Me.lblTipoBaja.Size = New System.Drawing.Size(31, 13)
        Me.lblTipoBaja.TabIndex = 96
        Me.lblTipoBaja.Text = "Tipo"
        '
        'cbxCausaBaja
        '
        Me.cbxCausaBaja.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cbxCausaBaja_DesignTimeLayout.LayoutString = resources.GetString("cbxCausaBaja_DesignTimeLayout.LayoutString")
        Me.cbxCausaBaja.DesignTimeLayout = cbxCausaBaja_DesignTimeLayout
        Me.cbxCausaBaja.DisabledBackColor = System.Drawing.Color.White
        Me.cbxCausaBaja.DisplayMember = "DescCausaBaja"
        Me.cbxCausaBaja.EntityName = "RHCausaBaja"
        Me.cbxCausaBaja.Location = New System.Drawing.Point(464, 18)
        Me.cbxCausaBaja.Name = "cbxCausaBaja"
        Me.cbxCausaBaja.PrimaryDataFields = "IdCausaBaja"
        Me.cbxCausaBaja.SecondaryDataFields = "IdCausaBaja"
        Me.cbxCausaBaja.SelectedIndex = -1
        Me.cbxCausaBaja.SelectedItem = Nothing
        Me.cbxCausaBaja.Size = New System.Drawing.Size(248, 21)
        Me.cbxCausaBaja.TabIndex = 25
        '
        'lblCausaBaja
        '
        Me.lblCausaBaja.Location = New System.Drawing.Point(417, 20)
        Me.lblCausaBaja.Name = "lblCausaBaja"
        Me.lblCausaBaja.Size = New System.Drawing.Size(43, 13)
        Me.lblCausaBaja.TabIndex = 92
        Me.lblCausaBaja.Text = "Causa"
        '
        'cbxFechaBajaContrato
        '
        Me.cbxFechaBajaContrato.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaBajaContrato.Location = New System.Drawing.Point(96, 18)
        Me.cbxFechaBajaContrato.Name = "cbxFechaBajaContrato"
        Me.cbxFechaBajaContrato.Size = New System.Drawing.Size(104, 21)
        Me.cbxFechaBajaContrato.TabIndex = 24
        '
        'lblFechaBajaContrato
        '
        Me.lblFechaBajaContrato.Location = New System.Drawing.Point(21, 19)
        Me.lblFechaBajaContrato.Name = "lblFechaBajaContrato"
        Me.lblFechaBajaContrato.Size = New System.Drawing.Size(70, 13)
        Me.lblFechaBajaContrato.TabIndex = 88
        Me.lblFechaBajaContrato.Text = "Fecha Baja"
        '
        'cbxFechaIngreso
        '
        Me.cbxFechaIngreso.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaIngreso.Location = New System.Drawing.Point(624, 75)
        Me.cbxFechaIngreso.Name = "cbxFechaIngreso"
        Me.cbxFechaIngreso.Size = New System.Drawing.Size(104, 21)
        Me.cbxFechaIngreso.TabIndex = 22
        '
        'lblFechaIngreso
        '
        Me.lblFechaIngreso.Location = New System.Drawing.Point(504, 74)
        Me.lblFechaIngreso.Name = "lblFechaIngreso"
        Me.lblFechaIngreso.Size = New System.Drawing.Size(88, 13)
        Me.lblFechaIngreso.TabIndex = 101
        Me.lblFechaIngreso.Text = "Fecha Ingreso"
        '
        'ulDescEmpresaContrato
        '
        Me.ulDescEmpresaContrato.Location = New System.Drawing.Point(192, 22)
        Me.ulDescEmpresaContrato.Name = "ulDescEmpresaContrato"
        Me.ulDescEmpresaContrato.Size = New System.Drawing.Size(304, 23)
        Me.ulDescEmpresaContrato.TabIndex = 100
        '
        'AdvIDEmpresaContrato
        '
        Me.AdvIDEmpresaContrato.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDEmpresaContrato.EntityName = "RHEmpresa"
        Me.AdvIDEmpresaContrato.Location = New System.Drawing.Point(104, 22)
        Me.AdvIDEmpresaContrato.Name = "AdvIDEmpresaContrato"
        Me.AdvIDEmpresaContrato.SecondaryDataFields = "IDEmpresa"
        Me.AdvIDEmpresaContrato.Size = New System.Drawing.Size(80, 23)
        Me.AdvIDEmpresaContrato.TabIndex = 15
        '
        'ulDescCategoria
        '
        Me.ulDescCategoria.Location = New System.Drawing.Point(192, 74)
        Me.ulDescCategoria.Name = "ulDescCategoria"
        Me.ulDescCategoria.Size = New System.Drawing.Size(304, 23)
        Me.ulDescCategoria.TabIndex = 98
        '
        'AdvIDCategoria
        '
        Me.AdvIDCategoria.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCategoria.EntityName = "Categoria"
        Me.AdvIDCategoria.Location = New System.Drawing.Point(104, 74)
        Me.AdvIDCategoria.Name = "AdvIDCategoria"
        Me.AdvIDCategoria.SecondaryDataFields = "IDCategoria"
        Me.AdvIDCategoria.Size = New System.Drawing.Size(80, 23)
        Me.AdvIDCategoria.TabIndex = 17
        '
        'ulDescContratoSS
        '
        Me.ulDescContratoSS.Location = New System.Drawing.Point(192, 48)
        Me.ulDescContratoSS.Name = "ulDescContratoSS"
        Me.ulDescContratoSS.Size = New System.Drawing.Size(304, 23)
        Me.ulDescContratoSS.TabIndex = 96
        '
        'AdvIDContratoSS
        '
        Me.AdvIDContratoSS.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDContratoSS.EntityName = "RHContratoSS"
        Me.AdvIDContratoSS.Location = New System.Drawing.Point(104, 48)
        Me.AdvIDContratoSS.Name = "AdvIDContratoSS"
        Me.AdvIDContratoSS.SecondaryDataFields = "IDContratoSS"
        Me.AdvIDContratoSS.Size = New System.Drawing.Size(80, 23)
        Me.AdvIDContratoSS.TabIndex = 16
        '
        'ulDescEstado
        '
        Me.ulDescEstado.Location = New System.Drawing.Point(192, 100)
        Me.ulDescEstado.Name = "ulDescEstado"
        Me.ulDescEstado.Size = New System.Drawing.Size(304, 23)
        Me.ulDescEstado.TabIndex = 94
        '
        'advIDEstado
        '
        Me.advIDEstado.DisabledBackColor = System.Drawing.Color.White
        Me.advIDEstado.EntityName = "RHEstadoContrato"
        Me.advIDEstado.Location = New System.Drawing.Point(104, 100)
        Me.advIDEstado.Name = "advIDEstado"
        Me.advIDEstado.SecondaryDataFields = "IdEstado"
        Me.advIDEstado.Size = New System.Drawing.Size(80, 23)
        Me.advIDEstado.TabIndex = 18
        '
        'lblIDEstado
        '
        Me.lblIDEstado.Location = New System.Drawing.Point(12, 100)
        Me.lblIDEstado.Name = "lblIDEstado"
        Me.lblIDEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblIDEstado.TabIndex = 92
        Me.lblIDEstado.Text = "Estado"
        '
        'lblEmpresaContrato
        '
        Me.lblEmpresaContrato.Location = New System.Drawing.Point(12, 22)
        Me.lblEmpresaContrato.Name = "lblEmpresaContrato"
        Me.lblEmpresaContrato.Size = New System.Drawing.Size(57, 13)
        Me.lblEmpresaContrato.TabIndex = 91
        Me.lblEmpresaContrato.Text = "Empresa"
        '
        'lblDescCategoria
        '
        Me.lblDescCategoria.Location = New System.Drawing.Point(12, 74)
        Me.lblDescCategoria.Name = "lblDescCategoria"
        Me.lblDescCategoria.Size = New System.Drawing.Size(63, 13)
        Me.lblDescCategoria.TabIndex = 89
        Me.lblDescCategoria.Text = "Categoría"
        '
        'cbxFechaFinContrato
        '
        Me.cbxFechaFinContrato.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaFinContrato.Enabled = False
        Me.cbxFechaFinContrato.Location = New System.Drawing.Point(624, 50)
        Me.cbxFechaFinContrato.Name = "cbxFechaFinContrato"
        Me.cbxFechaFinContrato.Size = New System.Drawing.Size(104, 21)
        Me.cbxFechaFinContrato.TabIndex = 20
        '
        'cbxFechaInicioContrato
        '
        Me.cbxFechaInicioContrato.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaInicioContrato.Enabled = False
        Me.cbxFechaInicioContrato.Location = New System.Drawing.Point(624, 24)
        Me.cbxFechaInicioContrato.Name = "cbxFechaInicioContrato"
        Me.cbxFechaInicioContrato.Size = New System.Drawing.Size(104, 21)
        Me.cbxFechaInicioContrato.TabIndex = 19
        '
        'lblFechaInicioContrato
        '
        Me.lblFechaInicioContrato.Location = New System.Drawing.Point(504, 22)
        Me.lblFechaInicioContrato.Name = "lblFechaInicioContrato"
        Me.lblFechaInicioContrato.Size = New System.Drawing.Size(75, 13)
        Me.lblFechaInicioContrato.TabIndex = 82
        Me.lblFechaInicioContrato.Text = "Fecha Inicio"
        '
        'lblFechaFinContrato
        '
        Me.lblFechaFinContrato.Location = New System.Drawing.Point(504, 48)
        Me.lblFechaFinContrato.Name = "lblFechaFinContrato"
        Me.lblFechaFinContrato.Size = New System.Drawing.Size(109, 13)
        Me.lblFechaFinContrato.TabIndex = 84
        Me.lblFechaFinContrato.Text = "Fecha Finalización"
        '
        'lblTipoContrato
        '
        Me.lblTipoContrato.Location = New System.Drawing.Point(12, 48)
        Me.lblTipoContrato.Name = "lblTipoContrato"
        Me.lblTipoContrato.Size = New System.Drawing.Size(85, 13)
        Me.lblTipoContrato.TabIndex = 81
        Me.lblTipoContrato.Text = "Tipo Contrato"
        '
        'pnlComentarios
        '
        Me.pnlComentarios.Controls.Add(Me.txtComentarios)
        Me.pnlComentarios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlComentarios.Location = New System.Drawing.Point(0, 240)
        Me.pnlComentarios.Name = "pnlComentarios"
        Me.pnlComentarios.Padding = New System.Windows.Forms.Padding(8, 0, 8, 5)
        Me.pnlComentarios.Size = New System.Drawing.Size(752, 61)
        Me.pnlComentarios.TabIndex = 12
        '
        'txtComentarios
        '
        Me.txtComentarios.AcceptsReturn = True
        Me.TryDataBinding(Me.txtComentarios, New System.Windows.Forms.Binding("Text", Me, "Comentarios", True))
        Me.txtComentarios.DisabledBackColor = System.Drawing.Color.White
        Me.txtComentarios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtComentarios.Location = New System.Drawing.Point(8, 0)
        Me.txtComentarios.Multiline = True
        Me.txtComentarios.Name = "txtComentarios"
        Me.txtComentarios.Size = New System.Drawing.Size(736, 56)
        Me.txtComentarios.TabIndex = 13
        '
        'MntoExcedencia
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(760, 558)
        Me.EntityName = "RHOperarioExcedencia"
        Me.Name = "MntoExcedencia"
        Me.NavigationFields = "IdOperario;NumExcedencia"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.advIdOperario, Me.advIDEmpresa})
        Me.Text = "MntoExcedencia"
        Me.ViewName = "vMntoRHOperarioExcedencia"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        Me.FraPeriodoVigencia.ResumeLayout(False)
        Me.FraPeriodoVigencia.PerformLayout()
        CType(Me.cmbIdExcedencia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.FraDatosContrato.ResumeLayout(False)
        Me.FraDatosContrato.PerformLayout()
        Me.FraBaja.ResumeLayout(False)
        Me.FraBaja.PerformLayout()
        CType(Me.cbxIDTipoBaja, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxCausaBaja, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlComentarios.ResumeLayout(False)
        Me.pnlComentarios.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
