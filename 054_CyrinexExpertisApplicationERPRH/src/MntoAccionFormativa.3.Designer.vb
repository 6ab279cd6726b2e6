Option Strict Off
Option Explicit On
Partial Public Class MntoAccionFormativa
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    ' NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    ' Se puede modificar usando el Diseñador de Windows Forms.  
    ' No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim cmbIDNivel_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbIDModalidad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboAño_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbTipoOrigen_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridParticipantes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoAccionFormativa))
        Dim GridEncuestas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbIDNivel = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblNivel = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbIDModalidad = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblModalidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.btnObjetivo = New Cyrinex.Expertis.Engine.UI.Button
        Me.lblTipoOrigen = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescGrupoFormacion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIdGrupoFormacion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.chbPrevisto = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chbRealizado = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ntbIdOrden = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblIdOrden = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboAño = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cttCodAccion = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.ulDescEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.txtDescAccion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtObjetivo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.advIdEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIdEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblObjetivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCodAccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIdGrupoFormacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbTipoOrigen = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.TabAccionFormacion = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageDatosAF = New Janus.Windows.UI.Tab.UITabPage
        Me.pnlComentarios = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtTexto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlLblObservaciones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblComentarios = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrameRealizado = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtEficacia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ntbSatisfaccion = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtCosteTotalFinanciado = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCosteTotalFinanciado = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbCosteTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbCosteOtros = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbCosteFuncionamiento = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbCosteDocumentacion = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbCosteMateriales = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbCosteParticipantes = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbCosteFormador = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCosteFormador = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCosteParticipantes = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCosteMateriales = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCosteDocumentacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCosteFuncionamiento = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCosteOtros = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCosteTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSatisfaccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEficacia = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbNumParticipantesReal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtHorario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtLugar = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ntbHorasDuracionReal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.clbFechaFinReal = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaInicioReal = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.txtFormador = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFormador = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaInicioReal = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaFinReal = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblHorasDuracionReal = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblLugar = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblHorario = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNumParticipantesReal = New Cyrinex.Expertis.Engine.UI.Label
        Me.FramePrevisto = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ntbNumParticipantesPrev = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbCostePrev = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbHorasDuracionPrev = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtPeriodoPrev = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPeriodoPrev = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblHorasDuracionPrev = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCostePrev = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNumParticipantesPrev = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPageParticipantes = New Janus.Windows.UI.Tab.UITabPage
        Me.GridParticipantes = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlTotalParticipantes = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblTotalParticipantes = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbTotalParticipantes = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.TabPageSubvenciones = New Janus.Windows.UI.Tab.UITabPage
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ulNumero = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.cmbSearchAgrupacionTripartita = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ulGrupo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulDescAgrupacion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIdAgrupacionTripartita = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.chbSubvencionadaTripartita = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chbSubvencionadaHobetuz = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblIdAgrupacionTripartita = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPageEncuesta = New Janus.Windows.UI.Tab.UITabPage
        Me.GridEncuestas = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.pnlTop.suspendlayout()
        CType(Me.cmbIDNivel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIDModalidad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAño, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTipoOrigen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabAccionFormacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAccionFormacion.SuspendLayout()
        Me.TabPageDatosAF.SuspendLayout()
        Me.pnlComentarios.suspendlayout()
        Me.pnlLblObservaciones.suspendlayout()
        Me.FrameRealizado.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.FramePrevisto.SuspendLayout()
        Me.TabPageParticipantes.SuspendLayout()
        CType(Me.GridParticipantes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTotalParticipantes.suspendlayout()
        Me.TabPageSubvenciones.SuspendLayout()
        Me.Panel2.suspendlayout()
        Me.TabPageEncuesta.SuspendLayout()
        CType(Me.GridEncuestas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(640, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'GoFirst
        '
        Me.GoFirst.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'GoPrevious
        '
        Me.GoPrevious.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'GoNext
        '
        Me.GoNext.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Delete
        '
        Me.Delete.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Ok
        '
        Me.Ok.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Cancel
        '
        Me.Cancel.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Print
        '
        Me.Print.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Search
        '
        Me.Search.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'GoLast
        '
        Me.GoLast.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'FindText
        '
        Me.FindText.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Find
        '
        Me.Find.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'NewRow
        '
        Me.NewRow.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Requery
        '
        Me.Requery.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabAccionFormacion)
        Me.MainPanel.Controls.Add(Me.pnlTop)
        Me.MainPanel.Size = New System.Drawing.Size(632, 565)
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.cmbIDNivel)
        Me.pnlTop.Controls.Add(Me.lblNivel)
        Me.pnlTop.Controls.Add(Me.cmbIDModalidad)
        Me.pnlTop.Controls.Add(Me.lblModalidad)
        Me.pnlTop.Controls.Add(Me.btnObjetivo)
        Me.pnlTop.Controls.Add(Me.lblTipoOrigen)
        Me.pnlTop.Controls.Add(Me.ulDescGrupoFormacion)
        Me.pnlTop.Controls.Add(Me.advIdGrupoFormacion)
        Me.pnlTop.Controls.Add(Me.chbPrevisto)
        Me.pnlTop.Controls.Add(Me.chbRealizado)
        Me.pnlTop.Controls.Add(Me.ntbIdOrden)
        Me.pnlTop.Controls.Add(Me.lblIdOrden)
        Me.pnlTop.Controls.Add(Me.cboAño)
        Me.pnlTop.Controls.Add(Me.cttCodAccion)
        Me.pnlTop.Controls.Add(Me.ulDescEmpresa)
        Me.pnlTop.Controls.Add(Me.txtDescAccion)
        Me.pnlTop.Controls.Add(Me.txtObjetivo)
        Me.pnlTop.Controls.Add(Me.advIdEmpresa)
        Me.pnlTop.Controls.Add(Me.lblIdEmpresa)
        Me.pnlTop.Controls.Add(Me.lblObjetivo)
        Me.pnlTop.Controls.Add(Me.lblCodAccion)
        Me.pnlTop.Controls.Add(Me.lblAño)
        Me.pnlTop.Controls.Add(Me.lblIdGrupoFormacion)
        Me.pnlTop.Controls.Add(Me.cmbTipoOrigen)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(632, 132)
        Me.pnlTop.TabIndex = 0
        '
        'cmbIDNivel
        '
        Me.TryDataBinding(Me.cmbIDNivel, New System.Windows.Forms.Binding("Value", Me, "IDNivel", True))
        cmbIDNivel_DesignTimeLayout.LayoutString = resources.GetString("cmbIDNivel_DesignTimeLayout.LayoutString")
        Me.cmbIDNivel.DesignTimeLayout = cmbIDNivel_DesignTimeLayout
        Me.cmbIDNivel.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDNivel.DisplayMember = "DescNivel"
        Me.cmbIDNivel.EntityName = "RHNivelFormacion"
        Me.cmbIDNivel.Location = New System.Drawing.Point(459, 80)
        Me.cmbIDNivel.Name = "cmbIDNivel"
        Me.cmbIDNivel.SelectedIndex = -1
        Me.cmbIDNivel.SelectedItem = Nothing
        Me.cmbIDNivel.Size = New System.Drawing.Size(168, 21)
        Me.cmbIDNivel.TabIndex = 9
        Me.cmbIDNivel.ValueMember = "IDNivel"
        '
        'lblNivel
        '
        Me.lblNivel.Location = New System.Drawing.Point(420, 83)
        Me.lblNivel.Name = "lblNivel"
        Me.lblNivel.Size = New System.Drawing.Size(35, 13)
        Me.lblNivel.TabIndex = 38
        Me.lblNivel.Text = "Nivel"
        '
        'cmbIDModalidad
        '
        Me.TryDataBinding(Me.cmbIDModalidad, New System.Windows.Forms.Binding("Value", Me, "IDModalidad", True))
        cmbIDModalidad_DesignTimeLayout.LayoutString = resources.GetString("cmbIDModalidad_DesignTimeLayout.LayoutString")
        Me.cmbIDModalidad.DesignTimeLayout = cmbIDModalidad_DesignTimeLayout
        Me.cmbIDModalidad.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDModalidad.DisplayMember = "DescModalidad"
        Me.cmbIDModalidad.EntityName = "RHModalidadFormacion"
        Me.cmbIDModalidad.Location = New System.Drawing.Point(247, 80)
        Me.cmbIDModalidad.Name = "cmbIDModalidad"
        Me.cmbIDModalidad.SelectedIndex = -1
        Me.cmbIDModalidad.SelectedItem = Nothing
        Me.cmbIDModalidad.Size = New System.Drawing.Size(168, 21)
        Me.cmbIDModalidad.TabIndex = 8
        Me.cmbIDModalidad.ValueMember = "IDModalidad"
        '
        'lblModalidad
        '
        Me.lblModalidad.Location = New System.Drawing.Point(180, 84)
        Me.lblModalidad.Name = "lblModalidad"
        Me.lblModalidad.Size = New System.Drawing.Size(64, 13)
        Me.lblModalidad.TabIndex = 37
        Me.lblModalidad.Text = "Modalidad"
        '
        'btnObjetivo
        '
        Me.btnObjetivo.ButtonStyle = Janus.Windows.EditControls.ButtonStyle.Borderless
        Me.btnObjetivo.Icon = CType(resources.GetObject("btnObjetivo.Icon"), System.Drawing.Icon)
        Me.btnObjetivo.Location = New System.Drawing.Point(606, 56)
        Me.btnObjetivo.Name = "btnObjetivo"
        Me.btnObjetivo.Size = New System.Drawing.Size(21, 21)
        Me.btnObjetivo.TabIndex = 6
        '
        'lblTipoOrigen
        '
        Me.lblTipoOrigen.Location = New System.Drawing.Point(6, 80)
        Me.lblTipoOrigen.Name = "lblTipoOrigen"
        Me.lblTipoOrigen.Size = New System.Drawing.Size(31, 13)
        Me.lblTipoOrigen.TabIndex = 16
        Me.lblTipoOrigen.Text = "Tipo"
        '
        'ulDescGrupoFormacion
        '
        Me.TryDataBinding(Me.ulDescGrupoFormacion, New System.Windows.Forms.Binding("Text", Me.advIdGrupoFormacion, "DescGrupoFormacion", True))
        Me.ulDescGrupoFormacion.Location = New System.Drawing.Point(180, 30)
        Me.ulDescGrupoFormacion.Name = "ulDescGrupoFormacion"
        Me.ulDescGrupoFormacion.Size = New System.Drawing.Size(324, 23)
        Me.ulDescGrupoFormacion.TabIndex = 15
        '
        'advIdGrupoFormacion
        '
        Me.TryDataBinding(Me.advIdGrupoFormacion, New System.Windows.Forms.Binding("Text", Me, "IdGrupoFormacion", True))
        Me.advIdGrupoFormacion.DisabledBackColor = System.Drawing.Color.White
        Me.advIdGrupoFormacion.EntityName = "RHGrupoFormacion"
        Me.advIdGrupoFormacion.Location = New System.Drawing.Point(80, 30)
        Me.advIdGrupoFormacion.Name = "advIdGrupoFormacion"
        Me.advIdGrupoFormacion.PrimaryDataFields = "IdGrupoFormacion"
        Me.advIdGrupoFormacion.SecondaryDataFields = "IdGrupoFormacion"
        Me.advIdGrupoFormacion.Size = New System.Drawing.Size(95, 23)
        Me.advIdGrupoFormacion.TabIndex = 2
        '
        'chbPrevisto
        '
        Me.TryDataBinding(Me.chbPrevisto, New System.Windows.Forms.Binding("BindableValue", Me, "Previsto", True))
        Me.chbPrevisto.Location = New System.Drawing.Point(8, 103)
        Me.chbPrevisto.Name = "chbPrevisto"
        Me.chbPrevisto.Size = New System.Drawing.Size(72, 23)
        Me.chbPrevisto.TabIndex = 10
        Me.chbPrevisto.Text = "Previsto"
        '
        'chbRealizado
        '
        Me.TryDataBinding(Me.chbRealizado, New System.Windows.Forms.Binding("BindableValue", Me, "Realizado", True))
        Me.chbRealizado.Location = New System.Drawing.Point(88, 103)
        Me.chbRealizado.Name = "chbRealizado"
        Me.chbRealizado.Size = New System.Drawing.Size(80, 24)
        Me.chbRealizado.TabIndex = 11
        Me.chbRealizado.Text = "Realizado"
        '
        'ntbIdOrden
        '
        Me.TryDataBinding(Me.ntbIdOrden, New System.Windows.Forms.Binding("Value", Me, "IdOrden", True))
        Me.ntbIdOrden.DecimalDigits = 0
        Me.ntbIdOrden.DisabledBackColor = System.Drawing.Color.White
        Me.ntbIdOrden.Location = New System.Drawing.Point(80, 56)
        Me.ntbIdOrden.Name = "ntbIdOrden"
        Me.ntbIdOrden.Size = New System.Drawing.Size(95, 21)
        Me.ntbIdOrden.TabIndex = 4
        '
        'lblIdOrden
        '
        Me.lblIdOrden.Location = New System.Drawing.Point(6, 57)
        Me.lblIdOrden.Name = "lblIdOrden"
        Me.lblIdOrden.Size = New System.Drawing.Size(42, 13)
        Me.lblIdOrden.TabIndex = 8
        Me.lblIdOrden.Text = "Orden"
        '
        'cboAño
        '
        Me.cboAño.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.TryDataBinding(Me.cboAño, New System.Windows.Forms.Binding("Value", Me, "Año", True))
        cboAño_DesignTimeLayout.LayoutString = resources.GetString("cboAño_DesignTimeLayout.LayoutString")
        Me.cboAño.DesignTimeLayout = cboAño_DesignTimeLayout
        Me.cboAño.DisabledBackColor = System.Drawing.Color.White
        Me.cboAño.DisplayMember = "Año"
        Me.cboAño.Location = New System.Drawing.Point(541, 32)
        Me.cboAño.MaxLength = 4
        Me.cboAño.Name = "cboAño"
        Me.cboAño.SelectedIndex = -1
        Me.cboAño.SelectedItem = Nothing
        Me.cboAño.Size = New System.Drawing.Size(87, 21)
        Me.cboAño.TabIndex = 3
        Me.cboAño.ValueMember = "Año"
        '
        'cttCodAccion
        '
        Me.TryDataBinding(Me.cttCodAccion, New System.Windows.Forms.Binding("Text", Me, "CodAccion", True))
        Me.cttCodAccion.DisabledBackColor = System.Drawing.Color.White
        Me.cttCodAccion.Location = New System.Drawing.Point(80, 4)
        Me.cttCodAccion.Name = "cttCodAccion"
        Me.cttCodAccion.Size = New System.Drawing.Size(95, 23)
        Me.cttCodAccion.TabIndex = 0
        '
        'ulDescEmpresa
        '
        Me.TryDataBinding(Me.ulDescEmpresa, New System.Windows.Forms.Binding("Text", Me.advIdEmpresa, "DescEmpresa", True))
        Me.ulDescEmpresa.Location = New System.Drawing.Point(348, 104)
        Me.ulDescEmpresa.Name = "ulDescEmpresa"
        Me.ulDescEmpresa.Size = New System.Drawing.Size(277, 23)
        Me.ulDescEmpresa.TabIndex = 2
        '
        'txtDescAccion
        '
        Me.TryDataBinding(Me.txtDescAccion, New System.Windows.Forms.Binding("Text", Me, "DescAccion", True))
        Me.txtDescAccion.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescAccion.Location = New System.Drawing.Point(178, 5)
        Me.txtDescAccion.Name = "txtDescAccion"
        Me.txtDescAccion.Size = New System.Drawing.Size(449, 21)
        Me.txtDescAccion.TabIndex = 1
        '
        'txtObjetivo
        '
        Me.TryDataBinding(Me.txtObjetivo, New System.Windows.Forms.Binding("Text", Me, "Objetivo", True))
        Me.txtObjetivo.DisabledBackColor = System.Drawing.Color.White
        Me.txtObjetivo.Location = New System.Drawing.Point(247, 56)
        Me.txtObjetivo.Name = "txtObjetivo"
        Me.txtObjetivo.Size = New System.Drawing.Size(355, 21)
        Me.txtObjetivo.TabIndex = 5
        '
        'advIdEmpresa
        '
        Me.TryDataBinding(Me.advIdEmpresa, New System.Windows.Forms.Binding("Text", Me, "IdEmpresa", True))
        Me.advIdEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advIdEmpresa.EntityName = "RHEmpresa"
        Me.advIdEmpresa.Location = New System.Drawing.Point(247, 104)
        Me.advIdEmpresa.Name = "advIdEmpresa"
        Me.advIdEmpresa.PrimaryDataFields = "IdEmpresa"
        Me.advIdEmpresa.SecondaryDataFields = "IdEmpresa"
        Me.advIdEmpresa.Size = New System.Drawing.Size(95, 23)
        Me.advIdEmpresa.TabIndex = 12
        '
        'lblIdEmpresa
        '
        Me.lblIdEmpresa.Location = New System.Drawing.Point(180, 107)
        Me.lblIdEmpresa.Name = "lblIdEmpresa"
        Me.lblIdEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblIdEmpresa.TabIndex = 0
        Me.lblIdEmpresa.Text = "Empresa"
        '
        'lblObjetivo
        '
        Me.lblObjetivo.Location = New System.Drawing.Point(180, 57)
        Me.lblObjetivo.Name = "lblObjetivo"
        Me.lblObjetivo.Size = New System.Drawing.Size(55, 13)
        Me.lblObjetivo.TabIndex = 10
        Me.lblObjetivo.Text = "Objetivo"
        '
        'lblCodAccion
        '
        Me.lblCodAccion.Location = New System.Drawing.Point(6, 6)
        Me.lblCodAccion.Name = "lblCodAccion"
        Me.lblCodAccion.Size = New System.Drawing.Size(62, 13)
        Me.lblCodAccion.TabIndex = 5
        Me.lblCodAccion.Text = "Nº Acción"
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(509, 32)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(29, 13)
        Me.lblAño.TabIndex = 3
        Me.lblAño.Text = "Año"
        '
        'lblIdGrupoFormacion
        '
        Me.lblIdGrupoFormacion.AutoSize = False
        Me.lblIdGrupoFormacion.Location = New System.Drawing.Point(6, 32)
        Me.lblIdGrupoFormacion.Name = "lblIdGrupoFormacion"
        Me.lblIdGrupoFormacion.Size = New System.Drawing.Size(71, 17)
        Me.lblIdGrupoFormacion.TabIndex = 13
        Me.lblIdGrupoFormacion.Text = "Grupo Formación"
        '
        'cmbTipoOrigen
        '
        Me.TryDataBinding(Me.cmbTipoOrigen, New System.Windows.Forms.Binding("Value", Me, "TipoOrigen", True))
        cmbTipoOrigen_DesignTimeLayout.LayoutString = resources.GetString("cmbTipoOrigen_DesignTimeLayout.LayoutString")
        Me.cmbTipoOrigen.DesignTimeLayout = cmbTipoOrigen_DesignTimeLayout
        Me.cmbTipoOrigen.DisabledBackColor = System.Drawing.Color.White
        Me.cmbTipoOrigen.Location = New System.Drawing.Point(80, 80)
        Me.cmbTipoOrigen.Name = "cmbTipoOrigen"
        Me.cmbTipoOrigen.SelectedIndex = -1
        Me.cmbTipoOrigen.SelectedItem = Nothing
        Me.cmbTipoOrigen.Size = New System.Drawing.Size(95, 21)
        Me.cmbTipoOrigen.TabIndex = 7
        '
        'TabAccionFormacion
        '
        Me.TabAccionFormacion.BackColor = System.Drawing.Color.White
        Me.TabAccionFormacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabAccionFormacion.Location = New System.Drawing.Point(0, 132)
        Me.TabAccionFormacion.Name = "TabAccionFormacion"
        Me.TabAccionFormacion.Size = New System.Drawing.Size(632, 433)
        Me.TabAccionFormacion.TabIndex = 13
        Me.TabAccionFormacion.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageDatosAF, Me.TabPageParticipantes, Me.TabPageSubvenciones, Me.TabPageEncuesta})
        Me.TabAccionFormacion.UseThemes = True
        '
        'TabPageDatosAF
        '
        Me.TabPageDatosAF.Controls.Add(Me.pnlComentarios)
        Me.TabPageDatosAF.Controls.Add(Me.FrameRealizado)
        Me.TabPageDatosAF.Controls.Add(Me.FramePrevisto)
        Me.TabPageDatosAF.Key = "Datos"
        Me.TabPageDatosAF.Location = New System.Drawing.Point(1, 21)
        Me.TabPageDatosAF.Name = "TabPageDatosAF"
        Me.TabPageDatosAF.Size = New System.Drawing.Size(630, 411)
        Me.TabPageDatosAF.TabStop = True
        Me.TabPageDatosAF.Text = "Datos"
        '
        'pnlComentarios
        '
        Me.pnlComentarios.Controls.Add(Me.txtTexto)
        Me.pnlComentarios.Controls.Add(Me.pnlLblObservaciones)
        Me.pnlComentarios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlComentarios.Location = New System.Drawing.Point(0, 344)
        Me.pnlComentarios.Name = "pnlComentarios"
        Me.pnlComentarios.Padding = New System.Windows.Forms.Padding(5, 0, 5, 5)
        Me.pnlComentarios.Size = New System.Drawing.Size(630, 67)
        Me.pnlComentarios.TabIndex = 45
        '
        'txtTexto
        '
        Me.TryDataBinding(Me.txtTexto, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.txtTexto.DisabledBackColor = System.Drawing.Color.White
        Me.txtTexto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTexto.Location = New System.Drawing.Point(5, 24)
        Me.txtTexto.Multiline = True
        Me.txtTexto.Name = "txtTexto"
        Me.txtTexto.Size = New System.Drawing.Size(620, 38)
        Me.txtTexto.TabIndex = 46
        '
        'pnlLblObservaciones
        '
        Me.pnlLblObservaciones.Controls.Add(Me.lblComentarios)
        Me.pnlLblObservaciones.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLblObservaciones.Location = New System.Drawing.Point(5, 0)
        Me.pnlLblObservaciones.Name = "pnlLblObservaciones"
        Me.pnlLblObservaciones.Size = New System.Drawing.Size(620, 24)
        Me.pnlLblObservaciones.TabIndex = 3
        '
        'lblComentarios
        '
        Me.lblComentarios.Location = New System.Drawing.Point(3, 4)
        Me.lblComentarios.Name = "lblComentarios"
        Me.lblComentarios.Size = New System.Drawing.Size(80, 13)
        Me.lblComentarios.TabIndex = 0
        Me.lblComentarios.Text = "Comentarios"
        '
        'FrameRealizado
        '
        Me.FrameRealizado.Controls.Add(Me.txtEficacia)
        Me.FrameRealizado.Controls.Add(Me.ntbSatisfaccion)
        Me.FrameRealizado.Controls.Add(Me.Frame1)
        Me.FrameRealizado.Controls.Add(Me.lblSatisfaccion)
        Me.FrameRealizado.Controls.Add(Me.lblEficacia)
        Me.FrameRealizado.Controls.Add(Me.ntbNumParticipantesReal)
        Me.FrameRealizado.Controls.Add(Me.txtHorario)
        Me.FrameRealizado.Controls.Add(Me.txtLugar)
        Me.FrameRealizado.Controls.Add(Me.ntbHorasDuracionReal)
        Me.FrameRealizado.Controls.Add(Me.clbFechaFinReal)
        Me.FrameRealizado.Controls.Add(Me.clbFechaInicioReal)
        Me.FrameRealizado.Controls.Add(Me.txtFormador)
        Me.FrameRealizado.Controls.Add(Me.lblFormador)
        Me.FrameRealizado.Controls.Add(Me.lblFechaInicioReal)
        Me.FrameRealizado.Controls.Add(Me.lblFechaFinReal)
        Me.FrameRealizado.Controls.Add(Me.lblHorasDuracionReal)
        Me.FrameRealizado.Controls.Add(Me.lblLugar)
        Me.FrameRealizado.Controls.Add(Me.lblHorario)
        Me.FrameRealizado.Controls.Add(Me.lblNumParticipantesReal)
        Me.FrameRealizado.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrameRealizado.Location = New System.Drawing.Point(0, 76)
        Me.FrameRealizado.Name = "FrameRealizado"
        Me.FrameRealizado.Size = New System.Drawing.Size(630, 268)
        Me.FrameRealizado.TabIndex = 26
        Me.FrameRealizado.TabStop = False
        Me.FrameRealizado.Text = "Datos Realizado"
        '
        'txtEficacia
        '
        Me.TryDataBinding(Me.txtEficacia, New System.Windows.Forms.Binding("Text", Me, "Eficacia", True))
        Me.txtEficacia.DisabledBackColor = System.Drawing.Color.White
        Me.txtEficacia.Location = New System.Drawing.Point(232, 239)
        Me.txtEficacia.Name = "txtEficacia"
        Me.txtEficacia.Size = New System.Drawing.Size(392, 21)
        Me.txtEficacia.TabIndex = 44
        '
        'ntbSatisfaccion
        '
        Me.TryDataBinding(Me.ntbSatisfaccion, New System.Windows.Forms.Binding("Value", Me, "Satisfaccion", True))
        Me.ntbSatisfaccion.DecimalDigits = 2
        Me.ntbSatisfaccion.DisabledBackColor = System.Drawing.Color.White
        Me.ntbSatisfaccion.Location = New System.Drawing.Point(88, 239)
        Me.ntbSatisfaccion.Name = "ntbSatisfaccion"
        Me.ntbSatisfaccion.Size = New System.Drawing.Size(72, 21)
        Me.ntbSatisfaccion.TabIndex = 43
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.txtCosteTotalFinanciado)
        Me.Frame1.Controls.Add(Me.lblCosteTotalFinanciado)
        Me.Frame1.Controls.Add(Me.ntbCosteTotal)
        Me.Frame1.Controls.Add(Me.ntbCosteOtros)
        Me.Frame1.Controls.Add(Me.ntbCosteFuncionamiento)
        Me.Frame1.Controls.Add(Me.ntbCosteDocumentacion)
        Me.Frame1.Controls.Add(Me.ntbCosteMateriales)
        Me.Frame1.Controls.Add(Me.ntbCosteParticipantes)
        Me.Frame1.Controls.Add(Me.ntbCosteFormador)
        Me.Frame1.Controls.Add(Me.lblCosteFormador)
        Me.Frame1.Controls.Add(Me.lblCosteParticipantes)
        Me.Frame1.Controls.Add(Me.lblCosteMateriales)
        Me.Frame1.Controls.Add(Me.lblCosteDocumentacion)
        Me.Frame1.Controls.Add(Me.lblCosteFuncionamiento)
        Me.Frame1.Controls.Add(Me.lblCosteOtros)
        Me.Frame1.Controls.Add(Me.lblCosteTotal)
        Me.Frame1.Location = New System.Drawing.Point(8, 118)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(616, 116)
        Me.Frame1.TabIndex = 36
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Costes"
        '
        'txtCosteTotalFinanciado
        '
        Me.TryDataBinding(Me.txtCosteTotalFinanciado, New System.Windows.Forms.Binding("Value", Me, "CosteTotalFinanciado", True))
        Me.txtCosteTotalFinanciado.DisabledBackColor = System.Drawing.Color.White
        Me.txtCosteTotalFinanciado.Location = New System.Drawing.Point(475, 89)
        Me.txtCosteTotalFinanciado.Name = "txtCosteTotalFinanciado"
        Me.txtCosteTotalFinanciado.Size = New System.Drawing.Size(121, 21)
        Me.txtCosteTotalFinanciado.TabIndex = 43
        '
        'lblCosteTotalFinanciado
        '
        Me.lblCosteTotalFinanciado.Location = New System.Drawing.Point(334, 93)
        Me.lblCosteTotalFinanciado.Name = "lblCosteTotalFinanciado"
        Me.lblCosteTotalFinanciado.Size = New System.Drawing.Size(136, 13)
        Me.lblCosteTotalFinanciado.TabIndex = 57
        Me.lblCosteTotalFinanciado.Text = "Coste Total Financiado"
        '
        'ntbCosteTotal
        '
        Me.TryDataBinding(Me.ntbCosteTotal, New System.Windows.Forms.Binding("Value", Me, "CosteTotal", True))
        Me.ntbCosteTotal.DisabledBackColor = System.Drawing.Color.White
        Me.ntbCosteTotal.Enabled = False
        Me.ntbCosteTotal.Location = New System.Drawing.Point(207, 89)
        Me.ntbCosteTotal.Name = "ntbCosteTotal"
        Me.ntbCosteTotal.Size = New System.Drawing.Size(121, 21)
        Me.ntbCosteTotal.TabIndex = 42
        '
        'ntbCosteOtros
        '
        Me.TryDataBinding(Me.ntbCosteOtros, New System.Windows.Forms.Binding("Value", Me, "CosteOtros", True))
        Me.ntbCosteOtros.DisabledBackColor = System.Drawing.Color.White
        Me.ntbCosteOtros.Location = New System.Drawing.Point(416, 64)
        Me.ntbCosteOtros.Name = "ntbCosteOtros"
        Me.ntbCosteOtros.Size = New System.Drawing.Size(121, 21)
        Me.ntbCosteOtros.TabIndex = 42
        '
        'ntbCosteFuncionamiento
        '
        Me.TryDataBinding(Me.ntbCosteFuncionamiento, New System.Windows.Forms.Binding("Value", Me, "CosteFuncionamiento", True))
        Me.ntbCosteFuncionamiento.DisabledBackColor = System.Drawing.Color.White
        Me.ntbCosteFuncionamiento.Location = New System.Drawing.Point(416, 40)
        Me.ntbCosteFuncionamiento.Name = "ntbCosteFuncionamiento"
        Me.ntbCosteFuncionamiento.Size = New System.Drawing.Size(121, 21)
        Me.ntbCosteFuncionamiento.TabIndex = 40
        '
        'ntbCosteDocumentacion
        '
        Me.TryDataBinding(Me.ntbCosteDocumentacion, New System.Windows.Forms.Binding("Value", Me, "CosteDocumentacion", True))
        Me.ntbCosteDocumentacion.DisabledBackColor = System.Drawing.Color.White
        Me.ntbCosteDocumentacion.Location = New System.Drawing.Point(416, 16)
        Me.ntbCosteDocumentacion.Name = "ntbCosteDocumentacion"
        Me.ntbCosteDocumentacion.Size = New System.Drawing.Size(121, 21)
        Me.ntbCosteDocumentacion.TabIndex = 38
        '
        'ntbCosteMateriales
        '
        Me.TryDataBinding(Me.ntbCosteMateriales, New System.Windows.Forms.Binding("Value", Me, "CosteMateriales", True))
        Me.ntbCosteMateriales.DisabledBackColor = System.Drawing.Color.White
        Me.ntbCosteMateriales.Location = New System.Drawing.Point(143, 64)
        Me.ntbCosteMateriales.Name = "ntbCosteMateriales"
        Me.ntbCosteMateriales.Size = New System.Drawing.Size(121, 21)
        Me.ntbCosteMateriales.TabIndex = 41
        '
        'ntbCosteParticipantes
        '
        Me.TryDataBinding(Me.ntbCosteParticipantes, New System.Windows.Forms.Binding("Value", Me, "CosteParticipantes", True))
        Me.ntbCosteParticipantes.DisabledBackColor = System.Drawing.Color.White
        Me.ntbCosteParticipantes.Location = New System.Drawing.Point(143, 40)
        Me.ntbCosteParticipantes.Name = "ntbCosteParticipantes"
        Me.ntbCosteParticipantes.Size = New System.Drawing.Size(121, 21)
        Me.ntbCosteParticipantes.TabIndex = 39
        '
        'ntbCosteFormador
        '
        Me.TryDataBinding(Me.ntbCosteFormador, New System.Windows.Forms.Binding("Value", Me, "CosteFormador", True))
        Me.ntbCosteFormador.DisabledBackColor = System.Drawing.Color.White
        Me.ntbCosteFormador.Location = New System.Drawing.Point(143, 16)
        Me.ntbCosteFormador.Name = "ntbCosteFormador"
        Me.ntbCosteFormador.Size = New System.Drawing.Size(121, 21)
        Me.ntbCosteFormador.TabIndex = 37
        '
        'lblCosteFormador
        '
        Me.lblCosteFormador.Location = New System.Drawing.Point(63, 16)
        Me.lblCosteFormador.Name = "lblCosteFormador"
        Me.lblCosteFormador.Size = New System.Drawing.Size(62, 13)
        Me.lblCosteFormador.TabIndex = 43
        Me.lblCosteFormador.Text = "Formador"
        '
        'lblCosteParticipantes
        '
        Me.lblCosteParticipantes.Location = New System.Drawing.Point(63, 40)
        Me.lblCosteParticipantes.Name = "lblCosteParticipantes"
        Me.lblCosteParticipantes.Size = New System.Drawing.Size(80, 13)
        Me.lblCosteParticipantes.TabIndex = 45
        Me.lblCosteParticipantes.Text = "Participantes"
        '
        'lblCosteMateriales
        '
        Me.lblCosteMateriales.Location = New System.Drawing.Point(63, 64)
        Me.lblCosteMateriales.Name = "lblCosteMateriales"
        Me.lblCosteMateriales.Size = New System.Drawing.Size(65, 13)
        Me.lblCosteMateriales.TabIndex = 47
        Me.lblCosteMateriales.Text = "Materiales"
        '
        'lblCosteDocumentacion
        '
        Me.lblCosteDocumentacion.Location = New System.Drawing.Point(320, 16)
        Me.lblCosteDocumentacion.Name = "lblCosteDocumentacion"
        Me.lblCosteDocumentacion.Size = New System.Drawing.Size(95, 13)
        Me.lblCosteDocumentacion.TabIndex = 49
        Me.lblCosteDocumentacion.Text = "Documentación"
        '
        'lblCosteFuncionamiento
        '
        Me.lblCosteFuncionamiento.Location = New System.Drawing.Point(320, 40)
        Me.lblCosteFuncionamiento.Name = "lblCosteFuncionamiento"
        Me.lblCosteFuncionamiento.Size = New System.Drawing.Size(96, 13)
        Me.lblCosteFuncionamiento.TabIndex = 51
        Me.lblCosteFuncionamiento.Text = "Funcionamiento"
        '
        'lblCosteOtros
        '
        Me.lblCosteOtros.Location = New System.Drawing.Point(320, 64)
        Me.lblCosteOtros.Name = "lblCosteOtros"
        Me.lblCosteOtros.Size = New System.Drawing.Size(38, 13)
        Me.lblCosteOtros.TabIndex = 53
        Me.lblCosteOtros.Text = "Otros"
        '
        'lblCosteTotal
        '
        Me.lblCosteTotal.Location = New System.Drawing.Point(128, 93)
        Me.lblCosteTotal.Name = "lblCosteTotal"
        Me.lblCosteTotal.Size = New System.Drawing.Size(69, 13)
        Me.lblCosteTotal.TabIndex = 55
        Me.lblCosteTotal.Text = "Coste total"
        '
        'lblSatisfaccion
        '
        Me.lblSatisfaccion.Location = New System.Drawing.Point(8, 239)
        Me.lblSatisfaccion.Name = "lblSatisfaccion"
        Me.lblSatisfaccion.Size = New System.Drawing.Size(75, 13)
        Me.lblSatisfaccion.TabIndex = 57
        Me.lblSatisfaccion.Text = "Satisfacción"
        '
        'lblEficacia
        '
        Me.lblEficacia.Location = New System.Drawing.Point(176, 239)
        Me.lblEficacia.Name = "lblEficacia"
        Me.lblEficacia.Size = New System.Drawing.Size(50, 13)
        Me.lblEficacia.TabIndex = 59
        Me.lblEficacia.Text = "Eficacia"
        '
        'ntbNumParticipantesReal
        '
        Me.TryDataBinding(Me.ntbNumParticipantesReal, New System.Windows.Forms.Binding("Value", Me, "NumParticipantesReal", True))
        Me.ntbNumParticipantesReal.DecimalDigits = 0
        Me.ntbNumParticipantesReal.DisabledBackColor = System.Drawing.Color.White
        Me.ntbNumParticipantesReal.Enabled = False
        Me.ntbNumParticipantesReal.Location = New System.Drawing.Point(544, 97)
        Me.ntbNumParticipantesReal.Name = "ntbNumParticipantesReal"
        Me.ntbNumParticipantesReal.Size = New System.Drawing.Size(80, 21)
        Me.ntbNumParticipantesReal.TabIndex = 33
        '
        'txtHorario
        '
        Me.TryDataBinding(Me.txtHorario, New System.Windows.Forms.Binding("Text", Me, "Horario", True))
        Me.txtHorario.DisabledBackColor = System.Drawing.Color.White
        Me.txtHorario.Location = New System.Drawing.Point(88, 97)
        Me.txtHorario.Name = "txtHorario"
        Me.txtHorario.Size = New System.Drawing.Size(344, 21)
        Me.txtHorario.TabIndex = 32
        '
        'txtLugar
        '
        Me.TryDataBinding(Me.txtLugar, New System.Windows.Forms.Binding("Text", Me, "Lugar", True))
        Me.txtLugar.DisabledBackColor = System.Drawing.Color.White
        Me.txtLugar.Location = New System.Drawing.Point(88, 72)
        Me.txtLugar.Name = "txtLugar"
        Me.txtLugar.Size = New System.Drawing.Size(536, 21)
        Me.txtLugar.TabIndex = 31
        '
        'ntbHorasDuracionReal
        '
        Me.TryDataBinding(Me.ntbHorasDuracionReal, New System.Windows.Forms.Binding("Value", Me, "HorasDuracionReal", True))
        Me.ntbHorasDuracionReal.DisabledBackColor = System.Drawing.Color.White
        Me.ntbHorasDuracionReal.Location = New System.Drawing.Point(544, 47)
        Me.ntbHorasDuracionReal.Name = "ntbHorasDuracionReal"
        Me.ntbHorasDuracionReal.Size = New System.Drawing.Size(80, 21)
        Me.ntbHorasDuracionReal.TabIndex = 30
        '
        'clbFechaFinReal
        '
        Me.TryDataBinding(Me.clbFechaFinReal, New System.Windows.Forms.Binding("BindableValue", Me, "FechaFinReal", True))
        Me.clbFechaFinReal.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaFinReal.Location = New System.Drawing.Point(316, 47)
        Me.clbFechaFinReal.Name = "clbFechaFinReal"
        Me.clbFechaFinReal.Size = New System.Drawing.Size(121, 21)
        Me.clbFechaFinReal.TabIndex = 29
        '
        'clbFechaInicioReal
        '
        Me.TryDataBinding(Me.clbFechaInicioReal, New System.Windows.Forms.Binding("BindableValue", Me, "FechaInicioReal", True))
        Me.clbFechaInicioReal.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaInicioReal.Location = New System.Drawing.Point(88, 47)
        Me.clbFechaInicioReal.Name = "clbFechaInicioReal"
        Me.clbFechaInicioReal.Size = New System.Drawing.Size(121, 21)
        Me.clbFechaInicioReal.TabIndex = 28
        '
        'txtFormador
        '
        Me.TryDataBinding(Me.txtFormador, New System.Windows.Forms.Binding("Text", Me, "Formador", True))
        Me.txtFormador.DisabledBackColor = System.Drawing.Color.White
        Me.txtFormador.Location = New System.Drawing.Point(88, 22)
        Me.txtFormador.Name = "txtFormador"
        Me.txtFormador.Size = New System.Drawing.Size(536, 21)
        Me.txtFormador.TabIndex = 27
        '
        'lblFormador
        '
        Me.lblFormador.Location = New System.Drawing.Point(8, 23)
        Me.lblFormador.Name = "lblFormador"
        Me.lblFormador.Size = New System.Drawing.Size(62, 13)
        Me.lblFormador.TabIndex = 28
        Me.lblFormador.Text = "Formador"
        '
        'lblFechaInicioReal
        '
        Me.lblFechaInicioReal.Location = New System.Drawing.Point(8, 47)
        Me.lblFechaInicioReal.Name = "lblFechaInicioReal"
        Me.lblFechaInicioReal.Size = New System.Drawing.Size(75, 13)
        Me.lblFechaInicioReal.TabIndex = 30
        Me.lblFechaInicioReal.Text = "Fecha Inicio"
        '
        'lblFechaFinReal
        '
        Me.lblFechaFinReal.Location = New System.Drawing.Point(244, 47)
        Me.lblFechaFinReal.Name = "lblFechaFinReal"
        Me.lblFechaFinReal.Size = New System.Drawing.Size(60, 13)
        Me.lblFechaFinReal.TabIndex = 32
        Me.lblFechaFinReal.Text = "Fecha Fin"
        '
        'lblHorasDuracionReal
        '
        Me.lblHorasDuracionReal.Location = New System.Drawing.Point(480, 47)
        Me.lblHorasDuracionReal.Name = "lblHorasDuracionReal"
        Me.lblHorasDuracionReal.Size = New System.Drawing.Size(58, 13)
        Me.lblHorasDuracionReal.TabIndex = 34
        Me.lblHorasDuracionReal.Text = "Nº Horas"
        '
        'lblLugar
        '
        Me.lblLugar.Location = New System.Drawing.Point(8, 71)
        Me.lblLugar.Name = "lblLugar"
        Me.lblLugar.Size = New System.Drawing.Size(39, 13)
        Me.lblLugar.TabIndex = 36
        Me.lblLugar.Text = "Lugar"
        '
        'lblHorario
        '
        Me.lblHorario.Location = New System.Drawing.Point(8, 98)
        Me.lblHorario.Name = "lblHorario"
        Me.lblHorario.Size = New System.Drawing.Size(49, 13)
        Me.lblHorario.TabIndex = 38
        Me.lblHorario.Text = "Horario"
        '
        'lblNumParticipantesReal
        '
        Me.lblNumParticipantesReal.Location = New System.Drawing.Point(440, 97)
        Me.lblNumParticipantesReal.Name = "lblNumParticipantesReal"
        Me.lblNumParticipantesReal.Size = New System.Drawing.Size(98, 13)
        Me.lblNumParticipantesReal.TabIndex = 40
        Me.lblNumParticipantesReal.Text = "Nº Participantes"
        '
        'FramePrevisto
        '
        Me.FramePrevisto.Controls.Add(Me.ntbNumParticipantesPrev)
        Me.FramePrevisto.Controls.Add(Me.ntbCostePrev)
        Me.FramePrevisto.Controls.Add(Me.ntbHorasDuracionPrev)
        Me.FramePrevisto.Controls.Add(Me.txtPeriodoPrev)
        Me.FramePrevisto.Controls.Add(Me.lblPeriodoPrev)
        Me.FramePrevisto.Controls.Add(Me.lblHorasDuracionPrev)
        Me.FramePrevisto.Controls.Add(Me.lblCostePrev)
        Me.FramePrevisto.Controls.Add(Me.lblNumParticipantesPrev)
        Me.FramePrevisto.Dock = System.Windows.Forms.DockStyle.Top
        Me.FramePrevisto.Location = New System.Drawing.Point(0, 0)
        Me.FramePrevisto.Name = "FramePrevisto"
        Me.FramePrevisto.Size = New System.Drawing.Size(630, 76)
        Me.FramePrevisto.TabIndex = 20
        Me.FramePrevisto.TabStop = False
        Me.FramePrevisto.Text = "Datos Previsto"
        '
        'ntbNumParticipantesPrev
        '
        Me.TryDataBinding(Me.ntbNumParticipantesPrev, New System.Windows.Forms.Binding("Value", Me, "NumParticipantesPrev", True))
        Me.ntbNumParticipantesPrev.DecimalDigits = 0
        Me.ntbNumParticipantesPrev.DisabledBackColor = System.Drawing.Color.White
        Me.ntbNumParticipantesPrev.Location = New System.Drawing.Point(552, 48)
        Me.ntbNumParticipantesPrev.Name = "ntbNumParticipantesPrev"
        Me.ntbNumParticipantesPrev.Size = New System.Drawing.Size(72, 21)
        Me.ntbNumParticipantesPrev.TabIndex = 24
        '
        'ntbCostePrev
        '
        Me.TryDataBinding(Me.ntbCostePrev, New System.Windows.Forms.Binding("Value", Me, "CostePrev", True))
        Me.ntbCostePrev.DisabledBackColor = System.Drawing.Color.White
        Me.ntbCostePrev.Location = New System.Drawing.Point(88, 48)
        Me.ntbCostePrev.Name = "ntbCostePrev"
        Me.ntbCostePrev.Size = New System.Drawing.Size(152, 21)
        Me.ntbCostePrev.TabIndex = 23
        '
        'ntbHorasDuracionPrev
        '
        Me.TryDataBinding(Me.ntbHorasDuracionPrev, New System.Windows.Forms.Binding("Value", Me, "HorasDuracionPrev", True))
        Me.ntbHorasDuracionPrev.DecimalDigits = 2
        Me.ntbHorasDuracionPrev.DisabledBackColor = System.Drawing.Color.White
        Me.ntbHorasDuracionPrev.Location = New System.Drawing.Point(552, 22)
        Me.ntbHorasDuracionPrev.Name = "ntbHorasDuracionPrev"
        Me.ntbHorasDuracionPrev.Size = New System.Drawing.Size(72, 21)
        Me.ntbHorasDuracionPrev.TabIndex = 22
        '
        'txtPeriodoPrev
        '
        Me.TryDataBinding(Me.txtPeriodoPrev, New System.Windows.Forms.Binding("Text", Me, "PeriodoPrev", True))
        Me.txtPeriodoPrev.DisabledBackColor = System.Drawing.Color.White
        Me.txtPeriodoPrev.Location = New System.Drawing.Point(88, 22)
        Me.txtPeriodoPrev.Name = "txtPeriodoPrev"
        Me.txtPeriodoPrev.Size = New System.Drawing.Size(320, 21)
        Me.txtPeriodoPrev.TabIndex = 21
        '
        'lblPeriodoPrev
        '
        Me.lblPeriodoPrev.Location = New System.Drawing.Point(16, 26)
        Me.lblPeriodoPrev.Name = "lblPeriodoPrev"
        Me.lblPeriodoPrev.Size = New System.Drawing.Size(50, 13)
        Me.lblPeriodoPrev.TabIndex = 18
        Me.lblPeriodoPrev.Text = "Período"
        '
        'lblHorasDuracionPrev
        '
        Me.lblHorasDuracionPrev.Location = New System.Drawing.Point(424, 22)
        Me.lblHorasDuracionPrev.Name = "lblHorasDuracionPrev"
        Me.lblHorasDuracionPrev.Size = New System.Drawing.Size(122, 13)
        Me.lblHorasDuracionPrev.TabIndex = 20
        Me.lblHorasDuracionPrev.Text = "Duración (en horas)"
        '
        'lblCostePrev
        '
        Me.lblCostePrev.Location = New System.Drawing.Point(16, 52)
        Me.lblCostePrev.Name = "lblCostePrev"
        Me.lblCostePrev.Size = New System.Drawing.Size(40, 13)
        Me.lblCostePrev.TabIndex = 22
        Me.lblCostePrev.Text = "Coste"
        '
        'lblNumParticipantesPrev
        '
        Me.lblNumParticipantesPrev.Location = New System.Drawing.Point(424, 48)
        Me.lblNumParticipantesPrev.Name = "lblNumParticipantesPrev"
        Me.lblNumParticipantesPrev.Size = New System.Drawing.Size(98, 13)
        Me.lblNumParticipantesPrev.TabIndex = 25
        Me.lblNumParticipantesPrev.Text = "Nº Participantes"
        '
        'TabPageParticipantes
        '
        Me.TabPageParticipantes.Controls.Add(Me.GridParticipantes)
        Me.TabPageParticipantes.Controls.Add(Me.pnlTotalParticipantes)
        Me.TabPageParticipantes.Key = "Participantes"
        Me.TabPageParticipantes.Location = New System.Drawing.Point(1, 21)
        Me.TabPageParticipantes.Name = "TabPageParticipantes"
        Me.TabPageParticipantes.Size = New System.Drawing.Size(630, 411)
        Me.TabPageParticipantes.TabStop = True
        Me.TabPageParticipantes.Text = "Participantes"
        '
        'GridParticipantes
        '
        Me.GridParticipantes.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdOperario", "RHOperario", "IdOperario", ""), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdCategoria", "Categoria", "IDCategoria", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCategoria", "DescCategoria")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("Categoria", "Categoria", "IDCategoria", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCategoria", "DescCategoria")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdEmpresa", "RHEmpresa", "IdEmpresa", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescEmpresa", "DescEmpresa")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdSeccion", "RHSeccion", "IdSeccion", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescSeccion", "DescSeccion")}))})
        GridParticipantes_DesignTimeLayout.LayoutString = resources.GetString("GridParticipantes_DesignTimeLayout.LayoutString")
        Me.GridParticipantes.DesignTimeLayout = GridParticipantes_DesignTimeLayout
        Me.GridParticipantes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridParticipantes.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Default
        Me.GridParticipantes.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridParticipantes.EntityName = "RHAccionParticipante"
        Me.GridParticipantes.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridParticipantes.FrozenColumns = 4
        Me.GridParticipantes.Location = New System.Drawing.Point(0, 0)
        Me.GridParticipantes.Name = "GridParticipantes"
        Me.GridParticipantes.PrimaryDataFields = "IdAccion"
        Me.GridParticipantes.SecondaryDataFields = "IdAccion"
        Me.GridParticipantes.Size = New System.Drawing.Size(630, 371)
        Me.GridParticipantes.TabIndex = 4
        Me.GridParticipantes.ViewName = "vMntoRHAccionParticipante"
        '
        'pnlTotalParticipantes
        '
        Me.pnlTotalParticipantes.Controls.Add(Me.lblTotalParticipantes)
        Me.pnlTotalParticipantes.Controls.Add(Me.ntbTotalParticipantes)
        Me.pnlTotalParticipantes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTotalParticipantes.Location = New System.Drawing.Point(0, 371)
        Me.pnlTotalParticipantes.Name = "pnlTotalParticipantes"
        Me.pnlTotalParticipantes.Size = New System.Drawing.Size(630, 40)
        Me.pnlTotalParticipantes.TabIndex = 3
        '
        'lblTotalParticipantes
        '
        Me.lblTotalParticipantes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotalParticipantes.Location = New System.Drawing.Point(414, 12)
        Me.lblTotalParticipantes.Name = "lblTotalParticipantes"
        Me.lblTotalParticipantes.Size = New System.Drawing.Size(112, 13)
        Me.lblTotalParticipantes.TabIndex = 4
        Me.lblTotalParticipantes.Text = "Total Participantes"
        '
        'ntbTotalParticipantes
        '
        Me.ntbTotalParticipantes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ntbTotalParticipantes.DecimalDigits = 0
        Me.ntbTotalParticipantes.DisabledBackColor = System.Drawing.Color.White
        Me.ntbTotalParticipantes.Enabled = False
        Me.ntbTotalParticipantes.Location = New System.Drawing.Point(534, 12)
        Me.ntbTotalParticipantes.Name = "ntbTotalParticipantes"
        Me.ntbTotalParticipantes.ReadOnly = True
        Me.ntbTotalParticipantes.Size = New System.Drawing.Size(88, 21)
        Me.ntbTotalParticipantes.TabIndex = 3
        '
        'TabPageSubvenciones
        '
        Me.TabPageSubvenciones.Controls.Add(Me.Panel2)
        Me.TabPageSubvenciones.Key = "Subvenciones"
        Me.TabPageSubvenciones.Location = New System.Drawing.Point(1, 21)
        Me.TabPageSubvenciones.Name = "TabPageSubvenciones"
        Me.TabPageSubvenciones.Size = New System.Drawing.Size(630, 411)
        Me.TabPageSubvenciones.TabStop = True
        Me.TabPageSubvenciones.Text = "Subvenciones"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ulNumero)
        Me.Panel2.Controls.Add(Me.cmbSearchAgrupacionTripartita)
        Me.Panel2.Controls.Add(Me.ulGrupo)
        Me.Panel2.Controls.Add(Me.ulDescAgrupacion)
        Me.Panel2.Controls.Add(Me.advIdAgrupacionTripartita)
        Me.Panel2.Controls.Add(Me.chbSubvencionadaTripartita)
        Me.Panel2.Controls.Add(Me.chbSubvencionadaHobetuz)
        Me.Panel2.Controls.Add(Me.lblIdAgrupacionTripartita)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(630, 96)
        Me.Panel2.TabIndex = 0
        '
        'ulNumero
        '
        Me.TryDataBinding(Me.ulNumero, New System.Windows.Forms.Binding("Text", Me.advIdAgrupacionTripartita, "Numero", True))
        Me.ulNumero.Location = New System.Drawing.Point(168, 60)
        Me.ulNumero.Name = "ulNumero"
        Me.ulNumero.Size = New System.Drawing.Size(96, 23)
        Me.ulNumero.TabIndex = 11
        '
        'cmbSearchAgrupacionTripartita
        '
        Me.cmbSearchAgrupacionTripartita.ButtonStyle = Janus.Windows.EditControls.ButtonStyle.Borderless
        Me.cmbSearchAgrupacionTripartita.Enabled = False
        Me.cmbSearchAgrupacionTripartita.ImageIndex = 1
        Me.cmbSearchAgrupacionTripartita.ImageList = Me.ImageList1
        Me.cmbSearchAgrupacionTripartita.Location = New System.Drawing.Point(141, 62)
        Me.cmbSearchAgrupacionTripartita.Name = "cmbSearchAgrupacionTripartita"
        Me.cmbSearchAgrupacionTripartita.Size = New System.Drawing.Size(21, 21)
        Me.cmbSearchAgrupacionTripartita.TabIndex = 3
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        '
        'ulGrupo
        '
        Me.TryDataBinding(Me.ulGrupo, New System.Windows.Forms.Binding("Text", Me.advIdAgrupacionTripartita, "Grupo", True))
        Me.ulGrupo.Location = New System.Drawing.Point(269, 60)
        Me.ulGrupo.Name = "ulGrupo"
        Me.ulGrupo.Size = New System.Drawing.Size(96, 23)
        Me.ulGrupo.TabIndex = 9
        '
        'ulDescAgrupacion
        '
        Me.TryDataBinding(Me.ulDescAgrupacion, New System.Windows.Forms.Binding("Text", Me.advIdAgrupacionTripartita, "DescAgrupacion", True))
        Me.ulDescAgrupacion.Location = New System.Drawing.Point(371, 60)
        Me.ulDescAgrupacion.Name = "ulDescAgrupacion"
        Me.ulDescAgrupacion.Size = New System.Drawing.Size(248, 23)
        Me.ulDescAgrupacion.TabIndex = 8
        '
        'advIdAgrupacionTripartita
        '
        Me.TryDataBinding(Me.advIdAgrupacionTripartita, New System.Windows.Forms.Binding("Value", Me, "IdAgrupacionTripartita", True))
        Me.advIdAgrupacionTripartita.DisabledBackColor = System.Drawing.Color.White
        Me.advIdAgrupacionTripartita.Enabled = False
        Me.advIdAgrupacionTripartita.EntityName = "RHAgrupacionTripartita"
        Me.advIdAgrupacionTripartita.Location = New System.Drawing.Point(140, 152)
        Me.advIdAgrupacionTripartita.Name = "advIdAgrupacionTripartita"
        Me.advIdAgrupacionTripartita.PrimaryDataFields = "IdAgrupacionTripartita"
        Me.advIdAgrupacionTripartita.SecondaryDataFields = "IdAgrupacionTripartita"
        Me.advIdAgrupacionTripartita.Size = New System.Drawing.Size(88, 23)
        Me.advIdAgrupacionTripartita.TabIndex = 4
        '
        'chbSubvencionadaTripartita
        '
        Me.TryDataBinding(Me.chbSubvencionadaTripartita, New System.Windows.Forms.Binding("BindableValue", Me, "SubvencionadaTripartita", True))
        Me.chbSubvencionadaTripartita.Location = New System.Drawing.Point(16, 29)
        Me.chbSubvencionadaTripartita.Name = "chbSubvencionadaTripartita"
        Me.chbSubvencionadaTripartita.Size = New System.Drawing.Size(264, 23)
        Me.chbSubvencionadaTripartita.TabIndex = 2
        Me.chbSubvencionadaTripartita.Text = "Subvencionada por Agrupación Tripartita"
        '
        'chbSubvencionadaHobetuz
        '
        Me.TryDataBinding(Me.chbSubvencionadaHobetuz, New System.Windows.Forms.Binding("BindableValue", Me, "SubvencionadaHobetuz", True))
        Me.chbSubvencionadaHobetuz.Location = New System.Drawing.Point(16, 7)
        Me.chbSubvencionadaHobetuz.Name = "chbSubvencionadaHobetuz"
        Me.chbSubvencionadaHobetuz.Size = New System.Drawing.Size(216, 23)
        Me.chbSubvencionadaHobetuz.TabIndex = 1
        Me.chbSubvencionadaHobetuz.Text = "Subvencionada por Hobetuz"
        '
        'lblIdAgrupacionTripartita
        '
        Me.lblIdAgrupacionTripartita.Location = New System.Drawing.Point(9, 62)
        Me.lblIdAgrupacionTripartita.Name = "lblIdAgrupacionTripartita"
        Me.lblIdAgrupacionTripartita.Size = New System.Drawing.Size(127, 13)
        Me.lblIdAgrupacionTripartita.TabIndex = 6
        Me.lblIdAgrupacionTripartita.Text = "Agrupación Tripartita"
        '
        'TabPageEncuesta
        '
        Me.TabPageEncuesta.Controls.Add(Me.GridEncuestas)
        Me.TabPageEncuesta.Key = "Encuesta"
        Me.TabPageEncuesta.Location = New System.Drawing.Point(1, 21)
        Me.TabPageEncuesta.Name = "TabPageEncuesta"
        Me.TabPageEncuesta.Size = New System.Drawing.Size(630, 411)
        Me.TabPageEncuesta.TabStop = True
        Me.TabPageEncuesta.Text = "Satisfacción"
        '
        'GridEncuestas
        '
        Me.GridEncuestas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridEncuestas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        GridEncuestas_DesignTimeLayout.LayoutString = resources.GetString("GridEncuestas_DesignTimeLayout.LayoutString")
        Me.GridEncuestas.DesignTimeLayout = GridEncuestas_DesignTimeLayout
        Me.GridEncuestas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEncuestas.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Default
        Me.GridEncuestas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridEncuestas.EntityName = "RHEncuestaRespuestas"
        Me.GridEncuestas.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridEncuestas.FrozenColumns = 13
        Me.GridEncuestas.ImageList = Me.ImageList1
        Me.GridEncuestas.Location = New System.Drawing.Point(0, 0)
        Me.GridEncuestas.Name = "GridEncuestas"
        Me.GridEncuestas.PrimaryDataFields = "IDAccion"
        Me.GridEncuestas.SecondaryDataFields = "IDAccion"
        Me.GridEncuestas.Size = New System.Drawing.Size(630, 411)
        Me.GridEncuestas.TabIndex = 0
        Me.GridEncuestas.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridEncuestas.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridEncuestas.ViewName = "vMntoRHAccionFormativaEncuesta"
        '
        'MntoAccionFormativa
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(640, 638)
        Me.EntityName = "RHAccionFormacion"
        Me.LastUsedDescFields = "CodAccion"
        Me.Name = "MntoAccionFormativa"
        Me.NavigationFields = "Año;CodAccion"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.ntbIdOrden, Me.advIdGrupoFormacion, Me.advIdGrupoFormacion, Me.advIdGrupoFormacion, Me.cboAño, Me.cttCodAccion})
        Me.Text = "MntoAccionFormativa"
        Me.ViewName = "vMntoRHAccionFormacion"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        CType(Me.cmbIDNivel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIDModalidad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAño, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTipoOrigen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabAccionFormacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAccionFormacion.ResumeLayout(False)
        Me.TabPageDatosAF.ResumeLayout(False)
        Me.pnlComentarios.ResumeLayout(False)
        Me.pnlComentarios.PerformLayout()
        Me.pnlLblObservaciones.ResumeLayout(False)
        Me.pnlLblObservaciones.PerformLayout()
        Me.FrameRealizado.ResumeLayout(False)
        Me.FrameRealizado.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.FramePrevisto.ResumeLayout(False)
        Me.FramePrevisto.PerformLayout()
        Me.TabPageParticipantes.ResumeLayout(False)
        CType(Me.GridParticipantes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTotalParticipantes.ResumeLayout(False)
        Me.pnlTotalParticipantes.PerformLayout()
        Me.TabPageSubvenciones.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabPageEncuesta.ResumeLayout(False)
        CType(Me.GridEncuestas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
