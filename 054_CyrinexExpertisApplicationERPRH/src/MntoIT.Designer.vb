Partial Class MntoIT

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblNIF As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulbDNI As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulDescOperario As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIdOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIdOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulbDescEmpresa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIDEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FraPeriodoVigencia As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents cbxFechaFin As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaInicio As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaInicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaFin As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDOperarioSustituto As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDOperarioSustituto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Tab1 As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents GridITDetalle As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageDetalle As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents lblMotivoAlta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblMotivoBaja As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbIdTipoIT As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cmbIdTipoParte As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblIDSeccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDSeccion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulDescSeccion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents chkAbierta As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chbPropuestaIncapacidad As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents lblFechaPropuestaIncapacidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaPropuestaIncapacidad As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents chbPagoDirectoINS As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents lblFechaPagoDirectoINS As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaPagoDirectoINS As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents PnlGrdPartes As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PnlCalendario As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents CldPartes As Cyrinex.Expertis.Application.ERP.XCalendar.Calendar
    Friend WithEvents SplGrids As System.Windows.Forms.Splitter
    Friend WithEvents ulDescOperarioSustituto As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblTotalDiasBaja As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulTotalDiasBaja As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoIT))
        Dim cmbIdTipoIT_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbIdTipoParte_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridITDetalle_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.pnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.clbFechaPagoDirectoINS = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaPagoDirectoINS = New Cyrinex.Expertis.Engine.UI.Label
        Me.chbPagoDirectoINS = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.clbFechaPropuestaIncapacidad = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.chbPropuestaIncapacidad = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ulDescSeccion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDSeccion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cmbIdTipoIT = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblMotivoBaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescOperarioSustituto = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDOperarioSustituto = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDOperarioSustituto = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbIdTipoParte = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FraPeriodoVigencia = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblTotalDiasBaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulTotalDiasBaja = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.chkAbierta = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.cbxFechaFin = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaInicio = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaInicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaFin = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulbDescEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNIF = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulbDNI = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulDescOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIdOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIdOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMotivoAlta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDSeccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaPropuestaIncapacidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.Tab1 = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageDetalle = New Janus.Windows.UI.Tab.UITabPage
        Me.SplGrids = New System.Windows.Forms.Splitter
        Me.PnlCalendario = New Cyrinex.Expertis.Engine.UI.Panel
        Me.CldPartes = New Cyrinex.Expertis.Application.ERP.XCalendar.Calendar
        Me.PnlGrdPartes = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridITDetalle = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.pnlCabecera.SuspendLayout()
        CType(Me.cmbIdTipoIT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIdTipoParte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraPeriodoVigencia.SuspendLayout()
        CType(Me.Tab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab1.SuspendLayout()
        Me.TabPageDetalle.SuspendLayout()
        Me.PnlCalendario.SuspendLayout()
        Me.PnlGrdPartes.SuspendLayout()
        CType(Me.GridITDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(704, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'GoFirst
        '
        Me.GoFirst.Icon = CType(resources.GetObject("GoFirst.Icon"), System.Drawing.Icon)
        '
        'GoPrevious
        '
        Me.GoPrevious.Icon = CType(resources.GetObject("GoPrevious.Icon"), System.Drawing.Icon)
        '
        'GoNext
        '
        Me.GoNext.Icon = CType(resources.GetObject("GoNext.Icon"), System.Drawing.Icon)
        '
        'Delete
        '
        Me.Delete.Icon = CType(resources.GetObject("Delete.Icon"), System.Drawing.Icon)
        Me.Delete.Text = ""
        '
        'Ok
        '
        Me.Ok.Icon = CType(resources.GetObject("Ok.Icon"), System.Drawing.Icon)
        Me.Ok.Text = ""
        '
        'Cancel
        '
        Me.Cancel.Icon = CType(resources.GetObject("Cancel.Icon"), System.Drawing.Icon)
        Me.Cancel.Text = ""
        '
        'Print
        '
        Me.Print.Icon = CType(resources.GetObject("Print.Icon"), System.Drawing.Icon)
        Me.Print.Text = ""
        '
        'Search
        '
        Me.Search.Icon = CType(resources.GetObject("Search.Icon"), System.Drawing.Icon)
        Me.Search.Text = ""
        '
        'GoLast
        '
        Me.GoLast.Icon = CType(resources.GetObject("GoLast.Icon"), System.Drawing.Icon)
        '
        'Find
        '
        Me.Find.Icon = CType(resources.GetObject("Find.Icon"), System.Drawing.Icon)
        Me.Find.Text = ""
        '
        'NewRow
        '
        Me.NewRow.Icon = CType(resources.GetObject("NewRow.Icon"), System.Drawing.Icon)
        Me.NewRow.Text = ""
        '
        'Requery
        '
        Me.Requery.Icon = CType(resources.GetObject("Requery.Icon"), System.Drawing.Icon)
        Me.Requery.Text = ""
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Tab1)
        Me.MainPanel.Controls.Add(Me.pnlCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(696, 477)
        '
        'pnlCabecera
        '
        Me.pnlCabecera.Controls.Add(Me.clbFechaPagoDirectoINS)
        Me.pnlCabecera.Controls.Add(Me.lblFechaPagoDirectoINS)
        Me.pnlCabecera.Controls.Add(Me.chbPagoDirectoINS)
        Me.pnlCabecera.Controls.Add(Me.clbFechaPropuestaIncapacidad)
        Me.pnlCabecera.Controls.Add(Me.chbPropuestaIncapacidad)
        Me.pnlCabecera.Controls.Add(Me.ulDescSeccion)
        Me.pnlCabecera.Controls.Add(Me.advIDSeccion)
        Me.pnlCabecera.Controls.Add(Me.cmbIdTipoIT)
        Me.pnlCabecera.Controls.Add(Me.lblMotivoBaja)
        Me.pnlCabecera.Controls.Add(Me.ulDescOperarioSustituto)
        Me.pnlCabecera.Controls.Add(Me.advIDOperarioSustituto)
        Me.pnlCabecera.Controls.Add(Me.lblIDOperarioSustituto)
        Me.pnlCabecera.Controls.Add(Me.cmbIdTipoParte)
        Me.pnlCabecera.Controls.Add(Me.FraPeriodoVigencia)
        Me.pnlCabecera.Controls.Add(Me.ulbDescEmpresa)
        Me.pnlCabecera.Controls.Add(Me.advIDEmpresa)
        Me.pnlCabecera.Controls.Add(Me.lblIDEmpresa)
        Me.pnlCabecera.Controls.Add(Me.lblNIF)
        Me.pnlCabecera.Controls.Add(Me.ulbDNI)
        Me.pnlCabecera.Controls.Add(Me.ulDescOperario)
        Me.pnlCabecera.Controls.Add(Me.advIdOperario)
        Me.pnlCabecera.Controls.Add(Me.lblIdOperario)
        Me.pnlCabecera.Controls.Add(Me.lblMotivoAlta)
        Me.pnlCabecera.Controls.Add(Me.lblIDSeccion)
        Me.pnlCabecera.Controls.Add(Me.lblFechaPropuestaIncapacidad)
        Me.pnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.pnlCabecera.Name = "pnlCabecera"
        Me.pnlCabecera.Size = New System.Drawing.Size(696, 240)
        Me.pnlCabecera.TabIndex = 0
        '
        'clbFechaPagoDirectoINS
        '
        Me.TryDataBinding(Me.clbFechaPagoDirectoINS, New System.Windows.Forms.Binding("BindableValue", Me, "FechaPagoDirectoINS", True))
        Me.clbFechaPagoDirectoINS.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaPagoDirectoINS.Location = New System.Drawing.Point(432, 210)
        Me.clbFechaPagoDirectoINS.Name = "clbFechaPagoDirectoINS"
        Me.clbFechaPagoDirectoINS.Size = New System.Drawing.Size(121, 21)
        Me.clbFechaPagoDirectoINS.TabIndex = 10
        '
        'lblFechaPagoDirectoINS
        '
        Me.lblFechaPagoDirectoINS.Location = New System.Drawing.Point(256, 214)
        Me.lblFechaPagoDirectoINS.Name = "lblFechaPagoDirectoINS"
        Me.lblFechaPagoDirectoINS.Size = New System.Drawing.Size(142, 13)
        Me.lblFechaPagoDirectoINS.TabIndex = 99
        Me.lblFechaPagoDirectoINS.Text = "Fecha Pago Directo INS"
        '
        'chbPagoDirectoINS
        '
        Me.chbPagoDirectoINS.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.chbPagoDirectoINS, New System.Windows.Forms.Binding("BindableValue", Me, "PagoDirectoINS", True))
        Me.chbPagoDirectoINS.Location = New System.Drawing.Point(9, 208)
        Me.chbPagoDirectoINS.Name = "chbPagoDirectoINS"
        Me.chbPagoDirectoINS.Size = New System.Drawing.Size(160, 23)
        Me.chbPagoDirectoINS.TabIndex = 8
        Me.chbPagoDirectoINS.Text = "Pago Directo INSS"
        '
        'clbFechaPropuestaIncapacidad
        '
        Me.TryDataBinding(Me.clbFechaPropuestaIncapacidad, New System.Windows.Forms.Binding("BindableValue", Me, "FechaPropuestaIncapacidad", True))
        Me.clbFechaPropuestaIncapacidad.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaPropuestaIncapacidad.Location = New System.Drawing.Point(432, 186)
        Me.clbFechaPropuestaIncapacidad.Name = "clbFechaPropuestaIncapacidad"
        Me.clbFechaPropuestaIncapacidad.Size = New System.Drawing.Size(121, 21)
        Me.clbFechaPropuestaIncapacidad.TabIndex = 9
        '
        'chbPropuestaIncapacidad
        '
        Me.chbPropuestaIncapacidad.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.chbPropuestaIncapacidad, New System.Windows.Forms.Binding("BindableValue", Me, "PropuestaIncapacidad", True))
        Me.chbPropuestaIncapacidad.Location = New System.Drawing.Point(9, 184)
        Me.chbPropuestaIncapacidad.Name = "chbPropuestaIncapacidad"
        Me.chbPropuestaIncapacidad.Size = New System.Drawing.Size(160, 23)
        Me.chbPropuestaIncapacidad.TabIndex = 7
        Me.chbPropuestaIncapacidad.Text = "Propuesta Incapacidad"
        '
        'ulDescSeccion
        '
        Me.TryDataBinding(Me.ulDescSeccion, New System.Windows.Forms.Binding("Text", Me, "DescSeccion", True))
        Me.ulDescSeccion.Location = New System.Drawing.Point(554, 36)
        Me.ulDescSeccion.Name = "ulDescSeccion"
        Me.ulDescSeccion.Size = New System.Drawing.Size(134, 23)
        Me.ulDescSeccion.TabIndex = 92
        '
        'advIDSeccion
        '
        Me.advIDSeccion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescSeccion", Me.ulDescSeccion)})
        Me.TryDataBinding(Me.advIDSeccion, New System.Windows.Forms.Binding("Text", Me, "IdSeccion", True))
        Me.advIDSeccion.DisabledBackColor = System.Drawing.Color.White
        Me.advIDSeccion.EntityName = "RHSeccion"
        Me.advIDSeccion.Location = New System.Drawing.Point(466, 36)
        Me.advIDSeccion.Name = "advIDSeccion"
        Me.advIDSeccion.PrimaryDataFields = "IDSeccion"
        Me.advIDSeccion.SecondaryDataFields = "IDSeccion"
        Me.advIDSeccion.Size = New System.Drawing.Size(80, 23)
        Me.advIDSeccion.TabIndex = 2
        '
        'cmbIdTipoIT
        '
        Me.cmbIdTipoIT.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.TryDataBinding(Me.cmbIdTipoIT, New System.Windows.Forms.Binding("Value", Me, "IdTipoIT", True))
        cmbIdTipoIT_DesignTimeLayout.LayoutString = resources.GetString("cmbIdTipoIT_DesignTimeLayout.LayoutString")
        Me.cmbIdTipoIT.DesignTimeLayout = cmbIdTipoIT_DesignTimeLayout
        Me.cmbIdTipoIT.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIdTipoIT.DisplayMember = "DescTipoIT"
        Me.cmbIdTipoIT.EntityName = "RHTipoIT"
        Me.cmbIdTipoIT.Location = New System.Drawing.Point(448, 88)
        Me.cmbIdTipoIT.Name = "cmbIdTipoIT"
        Me.cmbIdTipoIT.SelectedIndex = -1
        Me.cmbIdTipoIT.SelectedItem = Nothing
        Me.cmbIdTipoIT.Size = New System.Drawing.Size(240, 21)
        Me.cmbIdTipoIT.TabIndex = 4
        Me.cmbIdTipoIT.ValueMember = "IDTipoIT"
        '
        'lblMotivoBaja
        '
        Me.lblMotivoBaja.Location = New System.Drawing.Point(368, 91)
        Me.lblMotivoBaja.Name = "lblMotivoBaja"
        Me.lblMotivoBaja.Size = New System.Drawing.Size(74, 13)
        Me.lblMotivoBaja.TabIndex = 89
        Me.lblMotivoBaja.Text = "Motivo Baja"
        '
        'ulDescOperarioSustituto
        '
        Me.TryDataBinding(Me.ulDescOperarioSustituto, New System.Windows.Forms.Binding("Text", Me.advIDOperarioSustituto, "DescOperario", True))
        Me.ulDescOperarioSustituto.Location = New System.Drawing.Point(176, 154)
        Me.ulDescOperarioSustituto.Name = "ulDescOperarioSustituto"
        Me.ulDescOperarioSustituto.Size = New System.Drawing.Size(376, 23)
        Me.ulDescOperarioSustituto.TabIndex = 88
        '
        'advIDOperarioSustituto
        '
        Me.TryDataBinding(Me.advIDOperarioSustituto, New System.Windows.Forms.Binding("Text", Me, "IDOperarioSustituto", True))
        Me.advIDOperarioSustituto.DisabledBackColor = System.Drawing.Color.White
        Me.advIDOperarioSustituto.EntityName = "RHOperario"
        Me.advIDOperarioSustituto.Location = New System.Drawing.Point(72, 154)
        Me.advIDOperarioSustituto.Name = "advIDOperarioSustituto"
        Me.advIDOperarioSustituto.PrimaryDataFields = "IDOperarioSustituto"
        Me.advIDOperarioSustituto.SecondaryDataFields = "IDoperario"
        Me.advIDOperarioSustituto.Size = New System.Drawing.Size(96, 23)
        Me.advIDOperarioSustituto.TabIndex = 6
        '
        'lblIDOperarioSustituto
        '
        Me.lblIDOperarioSustituto.Location = New System.Drawing.Point(9, 156)
        Me.lblIDOperarioSustituto.Name = "lblIDOperarioSustituto"
        Me.lblIDOperarioSustituto.Size = New System.Drawing.Size(57, 13)
        Me.lblIDOperarioSustituto.TabIndex = 86
        Me.lblIDOperarioSustituto.Text = "Sustituto"
        '
        'cmbIdTipoParte
        '
        Me.cmbIdTipoParte.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.TryDataBinding(Me.cmbIdTipoParte, New System.Windows.Forms.Binding("Value", Me, "IDTipoParte", True))
        cmbIdTipoParte_DesignTimeLayout.LayoutString = resources.GetString("cmbIdTipoParte_DesignTimeLayout.LayoutString")
        Me.cmbIdTipoParte.DesignTimeLayout = cmbIdTipoParte_DesignTimeLayout
        Me.cmbIdTipoParte.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIdTipoParte.DisplayMember = "DescTipoParte"
        Me.cmbIdTipoParte.EntityName = "RHTipoParte"
        Me.cmbIdTipoParte.Location = New System.Drawing.Point(448, 112)
        Me.cmbIdTipoParte.Name = "cmbIdTipoParte"
        Me.cmbIdTipoParte.SelectedIndex = -1
        Me.cmbIdTipoParte.SelectedItem = Nothing
        Me.cmbIdTipoParte.Size = New System.Drawing.Size(240, 21)
        Me.cmbIdTipoParte.TabIndex = 5
        Me.cmbIdTipoParte.ValueMember = "IDTipoParte"
        '
        'FraPeriodoVigencia
        '
        Me.FraPeriodoVigencia.Controls.Add(Me.lblTotalDiasBaja)
        Me.FraPeriodoVigencia.Controls.Add(Me.ulTotalDiasBaja)
        Me.FraPeriodoVigencia.Controls.Add(Me.chkAbierta)
        Me.FraPeriodoVigencia.Controls.Add(Me.cbxFechaFin)
        Me.FraPeriodoVigencia.Controls.Add(Me.cbxFechaInicio)
        Me.FraPeriodoVigencia.Controls.Add(Me.lblFechaInicio)
        Me.FraPeriodoVigencia.Controls.Add(Me.lblFechaFin)
        Me.FraPeriodoVigencia.Location = New System.Drawing.Point(9, 67)
        Me.FraPeriodoVigencia.Name = "FraPeriodoVigencia"
        Me.FraPeriodoVigencia.Size = New System.Drawing.Size(344, 80)
        Me.FraPeriodoVigencia.TabIndex = 3
        Me.FraPeriodoVigencia.TabStop = False
        Me.FraPeriodoVigencia.Text = "Periodo Vigencia"
        '
        'lblTotalDiasBaja
        '
        Me.lblTotalDiasBaja.Location = New System.Drawing.Point(224, 27)
        Me.lblTotalDiasBaja.Name = "lblTotalDiasBaja"
        Me.lblTotalDiasBaja.Size = New System.Drawing.Size(62, 13)
        Me.lblTotalDiasBaja.TabIndex = 195
        Me.lblTotalDiasBaja.Text = "Total días"
        '
        'ulTotalDiasBaja
        '
        Me.TryDataBinding(Me.ulTotalDiasBaja, New System.Windows.Forms.Binding("Text", Me, "NumDias", True))
        Me.ulTotalDiasBaja.Location = New System.Drawing.Point(288, 24)
        Me.ulTotalDiasBaja.Name = "ulTotalDiasBaja"
        Me.ulTotalDiasBaja.Size = New System.Drawing.Size(48, 23)
        Me.ulTotalDiasBaja.TabIndex = 194
        Me.ulTotalDiasBaja.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkAbierta
        '
        Me.TryDataBinding(Me.chkAbierta, New System.Windows.Forms.Binding("BindableValue", Me, "Abierta", True))
        Me.chkAbierta.Location = New System.Drawing.Point(264, 48)
        Me.chkAbierta.Name = "chkAbierta"
        Me.chkAbierta.Size = New System.Drawing.Size(72, 23)
        Me.chkAbierta.TabIndex = 6
        Me.chkAbierta.Text = "Abierta"
        '
        'cbxFechaFin
        '
        Me.TryDataBinding(Me.cbxFechaFin, New System.Windows.Forms.Binding("BindableValue", Me, "FechaFinIT", True))
        Me.cbxFechaFin.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaFin.Location = New System.Drawing.Point(96, 48)
        Me.cbxFechaFin.Name = "cbxFechaFin"
        Me.cbxFechaFin.Size = New System.Drawing.Size(121, 21)
        Me.cbxFechaFin.TabIndex = 5
        '
        'cbxFechaInicio
        '
        Me.TryDataBinding(Me.cbxFechaInicio, New System.Windows.Forms.Binding("BindableValue", Me, "FechaInicioIT", True))
        Me.cbxFechaInicio.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaInicio.Location = New System.Drawing.Point(96, 24)
        Me.cbxFechaInicio.Name = "cbxFechaInicio"
        Me.cbxFechaInicio.Size = New System.Drawing.Size(121, 21)
        Me.cbxFechaInicio.TabIndex = 4
        '
        'lblFechaInicio
        '
        Me.lblFechaInicio.Location = New System.Drawing.Point(14, 24)
        Me.lblFechaInicio.Name = "lblFechaInicio"
        Me.lblFechaInicio.Size = New System.Drawing.Size(75, 13)
        Me.lblFechaInicio.TabIndex = 67
        Me.lblFechaInicio.Text = "Fecha Inicio"
        '
        'lblFechaFin
        '
        Me.lblFechaFin.Location = New System.Drawing.Point(14, 48)
        Me.lblFechaFin.Name = "lblFechaFin"
        Me.lblFechaFin.Size = New System.Drawing.Size(60, 13)
        Me.lblFechaFin.TabIndex = 69
        Me.lblFechaFin.Text = "Fecha Fin"
        '
        'ulbDescEmpresa
        '
        Me.TryDataBinding(Me.ulbDescEmpresa, New System.Windows.Forms.Binding("Text", Me.advIDEmpresa, "DescEmpresa", True))
        Me.ulbDescEmpresa.Location = New System.Drawing.Point(174, 36)
        Me.ulbDescEmpresa.Name = "ulbDescEmpresa"
        Me.ulbDescEmpresa.Size = New System.Drawing.Size(226, 23)
        Me.ulbDescEmpresa.TabIndex = 63
        '
        'advIDEmpresa
        '
        Me.TryDataBinding(Me.advIDEmpresa, New System.Windows.Forms.Binding("Text", Me, "IDEmpresa", True))
        Me.advIDEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advIDEmpresa.EntityName = "RHEmpresa"
        Me.advIDEmpresa.Location = New System.Drawing.Point(72, 36)
        Me.advIDEmpresa.Name = "advIDEmpresa"
        Me.advIDEmpresa.PrimaryDataFields = "IDEmpresa"
        Me.advIDEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advIDEmpresa.Size = New System.Drawing.Size(96, 23)
        Me.advIDEmpresa.TabIndex = 1
        '
        'lblIDEmpresa
        '
        Me.lblIDEmpresa.Location = New System.Drawing.Point(9, 38)
        Me.lblIDEmpresa.Name = "lblIDEmpresa"
        Me.lblIDEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblIDEmpresa.TabIndex = 61
        Me.lblIDEmpresa.Text = "Empresa"
        '
        'lblNIF
        '
        Me.lblNIF.Location = New System.Drawing.Point(560, 10)
        Me.lblNIF.Name = "lblNIF"
        Me.lblNIF.Size = New System.Drawing.Size(26, 13)
        Me.lblNIF.TabIndex = 60
        Me.lblNIF.Text = "NIF"
        '
        'ulbDNI
        '
        Me.TryDataBinding(Me.ulbDNI, New System.Windows.Forms.Binding("Text", Me.advIdOperario, "DNI", True))
        Me.ulbDNI.Location = New System.Drawing.Point(592, 8)
        Me.ulbDNI.Name = "ulbDNI"
        Me.ulbDNI.Size = New System.Drawing.Size(96, 23)
        Me.ulbDNI.TabIndex = 59
        '
        'ulDescOperario
        '
        Me.TryDataBinding(Me.ulDescOperario, New System.Windows.Forms.Binding("Text", Me.advIdOperario, "DescOperario", True))
        Me.ulDescOperario.Location = New System.Drawing.Point(176, 8)
        Me.ulDescOperario.Name = "ulDescOperario"
        Me.ulDescOperario.Size = New System.Drawing.Size(376, 23)
        Me.ulDescOperario.TabIndex = 58
        '
        'advIdOperario
        '
        Me.TryDataBinding(Me.advIdOperario, New System.Windows.Forms.Binding("Text", Me, "IdOperario", True))
        Me.advIdOperario.DisabledBackColor = System.Drawing.Color.White
        Me.advIdOperario.EntityName = "RHOperario"
        Me.advIdOperario.Location = New System.Drawing.Point(72, 8)
        Me.advIdOperario.Name = "advIdOperario"
        Me.advIdOperario.PrimaryDataFields = "IdOperario"
        Me.advIdOperario.SecondaryDataFields = "IDoperario"
        Me.advIdOperario.Size = New System.Drawing.Size(96, 23)
        Me.advIdOperario.TabIndex = 0
        '
        'lblIdOperario
        '
        Me.lblIdOperario.Location = New System.Drawing.Point(8, 10)
        Me.lblIdOperario.Name = "lblIdOperario"
        Me.lblIdOperario.Size = New System.Drawing.Size(57, 13)
        Me.lblIdOperario.TabIndex = 56
        Me.lblIdOperario.Text = "Operario"
        '
        'lblMotivoAlta
        '
        Me.lblMotivoAlta.Location = New System.Drawing.Point(368, 112)
        Me.lblMotivoAlta.Name = "lblMotivoAlta"
        Me.lblMotivoAlta.Size = New System.Drawing.Size(70, 13)
        Me.lblMotivoAlta.TabIndex = 84
        Me.lblMotivoAlta.Text = "Motivo Alta"
        '
        'lblIDSeccion
        '
        Me.lblIDSeccion.Location = New System.Drawing.Point(410, 38)
        Me.lblIDSeccion.Name = "lblIDSeccion"
        Me.lblIDSeccion.Size = New System.Drawing.Size(51, 13)
        Me.lblIDSeccion.TabIndex = 90
        Me.lblIDSeccion.Text = "Sección"
        '
        'lblFechaPropuestaIncapacidad
        '
        Me.lblFechaPropuestaIncapacidad.Location = New System.Drawing.Point(256, 190)
        Me.lblFechaPropuestaIncapacidad.Name = "lblFechaPropuestaIncapacidad"
        Me.lblFechaPropuestaIncapacidad.Size = New System.Drawing.Size(174, 13)
        Me.lblFechaPropuestaIncapacidad.TabIndex = 95
        Me.lblFechaPropuestaIncapacidad.Text = "Fecha Propuesta Incapacidad"
        '
        'Tab1
        '
        Me.Tab1.BackColor = System.Drawing.Color.White
        Me.Tab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tab1.Location = New System.Drawing.Point(0, 240)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.Size = New System.Drawing.Size(696, 237)
        Me.Tab1.TabIndex = 9
        Me.Tab1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageDetalle})
        Me.Tab1.UseThemes = True
        '
        'TabPageDetalle
        '
        Me.TabPageDetalle.Controls.Add(Me.SplGrids)
        Me.TabPageDetalle.Controls.Add(Me.PnlCalendario)
        Me.TabPageDetalle.Controls.Add(Me.PnlGrdPartes)
        Me.TabPageDetalle.Key = "Partes"
        Me.TabPageDetalle.Location = New System.Drawing.Point(1, 21)
        Me.TabPageDetalle.Name = "TabPageDetalle"
        Me.TabPageDetalle.Size = New System.Drawing.Size(694, 215)
        Me.TabPageDetalle.TabStop = True
        Me.TabPageDetalle.Text = "Partes"
        '
        'SplGrids
        '
        Me.SplGrids.BackColor = System.Drawing.Color.DodgerBlue
        Me.SplGrids.Location = New System.Drawing.Point(478, 0)
        Me.SplGrids.Name = "SplGrids"
        Me.SplGrids.Size = New System.Drawing.Size(5, 215)
        Me.SplGrids.TabIndex = 13
        Me.SplGrids.TabStop = False
        '
        'PnlCalendario
        '
        Me.PnlCalendario.Controls.Add(Me.CldPartes)
        Me.PnlCalendario.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlCalendario.Location = New System.Drawing.Point(478, 0)
        Me.PnlCalendario.Name = "PnlCalendario"
        Me.PnlCalendario.Size = New System.Drawing.Size(216, 215)
        Me.PnlCalendario.TabIndex = 12
        '
        'CldPartes
        '
        Me.CldPartes.AttributeTypeFieldName = "IDTipoParte"
        Me.CldPartes.ColorFieldName = "Color"
        Me.CldPartes.Cursor = System.Windows.Forms.Cursors.Default
        Me.CldPartes.DateFieldName = "FechaParte"
        Me.CldPartes.DayBorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.CldPartes.DayColor = System.Drawing.Color.White
        Me.CldPartes.DayTextForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CldPartes.DayTypeFieldName = "IDTipoDia"
        Me.CldPartes.DescFieldName = "DescTipoParte"
        Me.CldPartes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CldPartes.dsAttributes = Nothing
        Me.CldPartes.dsCalendar = Nothing
        Me.CldPartes.IDFieldName = "IDTipoParte"
        Me.CldPartes.KeyFieldName = "IDOperario"
        Me.CldPartes.Location = New System.Drawing.Point(0, 0)
        Me.CldPartes.MonthCountView = Cyrinex.Expertis.Application.ERP.XCalendar.General.enMenuActionVer.MonthCount35Days
        Me.CldPartes.MonthHeaderTextForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CldPartes.Name = "CldPartes"
        Me.CldPartes.NormalAttributeColor = System.Drawing.Color.White
        Me.CldPartes.SelectedDayColor = System.Drawing.Color.Gold
        Me.CldPartes.Size = New System.Drawing.Size(216, 215)
        Me.CldPartes.TabIndex = 0
        Me.CldPartes.usrAttributesText = "Partes"
        '
        'PnlGrdPartes
        '
        Me.PnlGrdPartes.Controls.Add(Me.GridITDetalle)
        Me.PnlGrdPartes.Dock = System.Windows.Forms.DockStyle.Left
        Me.PnlGrdPartes.Location = New System.Drawing.Point(0, 0)
        Me.PnlGrdPartes.Name = "PnlGrdPartes"
        Me.PnlGrdPartes.Size = New System.Drawing.Size(478, 215)
        Me.PnlGrdPartes.TabIndex = 11
        '
        'GridITDetalle
        '
        Me.GridITDetalle.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdTipoParte", "RHTipoParte", "IdTipoParte", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescTipoParte", "DescTipoParte"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Tipo", "Tipo")}))})
        GridITDetalle_DesignTimeLayout.LayoutString = resources.GetString("GridITDetalle_DesignTimeLayout.LayoutString")
        Me.GridITDetalle.DesignTimeLayout = GridITDetalle_DesignTimeLayout
        Me.GridITDetalle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridITDetalle.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Default
        Me.GridITDetalle.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridITDetalle.EntityName = "RHOperarioITDetalle"
        Me.GridITDetalle.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridITDetalle.Location = New System.Drawing.Point(0, 0)
        Me.GridITDetalle.Name = "GridITDetalle"
        Me.GridITDetalle.PrimaryDataFields = "IdOperarioIT"
        Me.GridITDetalle.SecondaryDataFields = "IdOperarioIT"
        Me.GridITDetalle.Size = New System.Drawing.Size(478, 215)
        Me.GridITDetalle.TabIndex = 10
        Me.GridITDetalle.ViewName = "vMntoRHOperarioITDetalle"
        '
        'MntoIT
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(704, 550)
        Me.EntityName = "RHOperarioIT"
        Me.Name = "MntoIT"
        Me.NavigationFields = "IdOperario"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.advIdOperario, Me.advIDEmpresa, Me.advIDSeccion})
        Me.Text = "MntoIT"
        Me.ViewName = "vMntoRHOpPartesIT"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlCabecera.ResumeLayout(False)
        Me.pnlCabecera.PerformLayout()
        CType(Me.cmbIdTipoIT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIdTipoParte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraPeriodoVigencia.ResumeLayout(False)
        Me.FraPeriodoVigencia.PerformLayout()
        CType(Me.Tab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab1.ResumeLayout(False)
        Me.TabPageDetalle.ResumeLayout(False)
        Me.PnlCalendario.ResumeLayout(False)
        Me.PnlGrdPartes.ResumeLayout(False)
        CType(Me.GridITDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
