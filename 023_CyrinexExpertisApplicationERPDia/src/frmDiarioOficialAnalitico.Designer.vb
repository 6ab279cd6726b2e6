Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDiarioOficialAnalitico
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents cmbImprimir As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents Frame2 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents Frame3 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents Frame4 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents Frame5 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblFwiCentroGestionD As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FwiCentroGestionD As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblFwiCentroGestionH As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FwiCentroGestionH As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents fwiTotalAsiento As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents lblfwiAsientoHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiAsientoHasta As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblfwiAsientoDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiAsientoDesde As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblfwiFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblfwiFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents fwiNasiento As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents fwiFechaNasiento As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents lblfwiFechaDiario As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiFechaDiario As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents fwiMonedaB As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents fwiMonedaA As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents FraCCoste As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents cboCCosteH As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cboCCosteD As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblcboCCosteH As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcboCCosteD As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FraNivelAnalit5 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblcboNivel5AnalitH As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboNivel5AnalitH As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblcboNivel5AnalitD As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboNivel5AnalitD As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents FraNivelAnalit4 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblcboNivel4AnalitH As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboNivel4AnalitH As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblcboNivel4AnalitD As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboNivel4AnalitD As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents FraNivelAnalit3 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblcboNivel3AnalitH As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboNivel3AnalitH As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblcboNivel3AnalitD As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboNivel3AnalitD As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents FraNivelAnalit2 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblcboNivel2AnalitH As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboNivel2AnalitH As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblcboNivel2AnalitD As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboNivel2AnalitD As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents FraNivelAnalit1 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblcboNivel1AnalitH As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboNivel1AnalitH As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblcboNivel1AnalitD As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboNivel1AnalitD As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents fwiOmitirNoOficial As Cyrinex.Expertis.Engine.UI.CheckBox

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim cboCCosteH_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDiarioOficialAnalitico))
        Dim cboCCosteD_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboNivel5AnalitH_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboNivel5AnalitD_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboNivel4AnalitH_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboNivel4AnalitD_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboNivel3AnalitH_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboNivel3AnalitD_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboNivel2AnalitH_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboNivel2AnalitD_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboNivel1AnalitH_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboNivel1AnalitD_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbImprimir = New Cyrinex.Expertis.Engine.UI.Button
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraCCoste = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cboCCosteH = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cboCCosteD = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblcboCCosteH = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcboCCosteD = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraNivelAnalit5 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblcboNivel5AnalitH = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboNivel5AnalitH = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblcboNivel5AnalitD = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboNivel5AnalitD = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FraNivelAnalit4 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblcboNivel4AnalitH = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboNivel4AnalitH = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblcboNivel4AnalitD = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboNivel4AnalitD = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FraNivelAnalit3 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblcboNivel3AnalitH = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboNivel3AnalitH = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblcboNivel3AnalitD = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboNivel3AnalitD = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FraNivelAnalit2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblcboNivel2AnalitH = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboNivel2AnalitH = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblcboNivel2AnalitD = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboNivel2AnalitD = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FraNivelAnalit1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblcboNivel1AnalitH = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboNivel1AnalitH = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblcboNivel1AnalitD = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboNivel1AnalitD = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblFwiCentroGestionD = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiCentroGestionD = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiCentroGestionH = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiCentroGestionH = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiAsientoHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAsientoHasta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiAsientoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAsientoDesde = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.fwiTotalAsiento = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.Frame2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fwiNasiento = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.fwiFechaNasiento = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.Frame3 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblfwiFechaDiario = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaDiario = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Frame4 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fwiMonedaB = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.fwiMonedaA = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.Frame5 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fwiOmitirNoOficial = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.Frame1.SuspendLayout()
        Me.FraCCoste.SuspendLayout()
        CType(Me.cboCCosteH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCCosteD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraNivelAnalit5.SuspendLayout()
        CType(Me.cboNivel5AnalitH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboNivel5AnalitD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraNivelAnalit4.SuspendLayout()
        CType(Me.cboNivel4AnalitH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboNivel4AnalitD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraNivelAnalit3.SuspendLayout()
        CType(Me.cboNivel3AnalitH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboNivel3AnalitD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraNivelAnalit2.SuspendLayout()
        CType(Me.cboNivel2AnalitH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboNivel2AnalitD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraNivelAnalit1.SuspendLayout()
        CType(Me.cboNivel1AnalitH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboNivel1AnalitD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbCancelar
        '
        Me.cmbCancelar.Location = New System.Drawing.Point(640, 296)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(84, 26)
        Me.cmbCancelar.TabIndex = 15
        Me.cmbCancelar.Text = "Cancelar"
        '
        'cmbImprimir
        '
        Me.cmbImprimir.Location = New System.Drawing.Point(548, 296)
        Me.cmbImprimir.Name = "cmbImprimir"
        Me.cmbImprimir.Size = New System.Drawing.Size(84, 26)
        Me.cmbImprimir.TabIndex = 14
        Me.cmbImprimir.Text = "Aceptar"
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.FraCCoste)
        Me.Frame1.Controls.Add(Me.lblFwiCentroGestionD)
        Me.Frame1.Controls.Add(Me.FwiCentroGestionD)
        Me.Frame1.Controls.Add(Me.lblFwiCentroGestionH)
        Me.Frame1.Controls.Add(Me.FwiCentroGestionH)
        Me.Frame1.Controls.Add(Me.lblfwiAsientoHasta)
        Me.Frame1.Controls.Add(Me.fwiAsientoHasta)
        Me.Frame1.Controls.Add(Me.lblfwiAsientoDesde)
        Me.Frame1.Controls.Add(Me.fwiAsientoDesde)
        Me.Frame1.Controls.Add(Me.lblfwiFechaHasta)
        Me.Frame1.Controls.Add(Me.fwiFechaHasta)
        Me.Frame1.Controls.Add(Me.lblfwiFechaDesde)
        Me.Frame1.Controls.Add(Me.fwiFechaDesde)
        Me.Frame1.Location = New System.Drawing.Point(8, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(718, 207)
        Me.Frame1.TabIndex = 35
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Filtrar por"
        '
        'FraCCoste
        '
        Me.FraCCoste.Controls.Add(Me.cboCCosteH)
        Me.FraCCoste.Controls.Add(Me.cboCCosteD)
        Me.FraCCoste.Controls.Add(Me.lblcboCCosteH)
        Me.FraCCoste.Controls.Add(Me.lblcboCCosteD)
        Me.FraCCoste.Controls.Add(Me.FraNivelAnalit5)
        Me.FraCCoste.Controls.Add(Me.FraNivelAnalit4)
        Me.FraCCoste.Controls.Add(Me.FraNivelAnalit3)
        Me.FraCCoste.Controls.Add(Me.FraNivelAnalit2)
        Me.FraCCoste.Controls.Add(Me.FraNivelAnalit1)
        Me.FraCCoste.Location = New System.Drawing.Point(6, 74)
        Me.FraCCoste.Name = "FraCCoste"
        Me.FraCCoste.Size = New System.Drawing.Size(706, 127)
        Me.FraCCoste.TabIndex = 52
        Me.FraCCoste.TabStop = False
        Me.FraCCoste.Text = "Centro de Coste"
        '
        'cboCCosteH
        '
        cboCCosteH_DesignTimeLayout.LayoutString = resources.GetString("cboCCosteH_DesignTimeLayout.LayoutString")
        Me.cboCCosteH.DesignTimeLayout = cboCCosteH_DesignTimeLayout
        Me.cboCCosteH.DisabledBackColor = System.Drawing.Color.White
        Me.cboCCosteH.EntityName = "CentroCosteAnalitica"
        Me.cboCCosteH.Location = New System.Drawing.Point(589, 15)
        Me.cboCCosteH.Name = "cboCCosteH"
        Me.cboCCosteH.SecondaryDataFields = "IDCentroCoste"
        Me.cboCCosteH.SelectedIndex = -1
        Me.cboCCosteH.SelectedItem = Nothing
        Me.cboCCosteH.Size = New System.Drawing.Size(106, 21)
        Me.cboCCosteH.TabIndex = 1
        Me.cboCCosteH.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'cboCCosteD
        '
        cboCCosteD_DesignTimeLayout.LayoutString = resources.GetString("cboCCosteD_DesignTimeLayout.LayoutString")
        Me.cboCCosteD.DesignTimeLayout = cboCCosteD_DesignTimeLayout
        Me.cboCCosteD.DisabledBackColor = System.Drawing.Color.White
        Me.cboCCosteD.EntityName = "CentroCosteAnalitica"
        Me.cboCCosteD.Location = New System.Drawing.Point(431, 15)
        Me.cboCCosteD.Name = "cboCCosteD"
        Me.cboCCosteD.SecondaryDataFields = "IDCentroCoste"
        Me.cboCCosteD.SelectedIndex = -1
        Me.cboCCosteD.SelectedItem = Nothing
        Me.cboCCosteD.Size = New System.Drawing.Size(106, 21)
        Me.cboCCosteD.TabIndex = 0
        Me.cboCCosteD.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'lblcboCCosteH
        '
        Me.lblcboCCosteH.Location = New System.Drawing.Point(545, 19)
        Me.lblcboCCosteH.Name = "lblcboCCosteH"
        Me.lblcboCCosteH.Size = New System.Drawing.Size(39, 13)
        Me.lblcboCCosteH.TabIndex = 69
        Me.lblcboCCosteH.Text = "Hasta"
        '
        'lblcboCCosteD
        '
        Me.lblcboCCosteD.Location = New System.Drawing.Point(380, 19)
        Me.lblcboCCosteD.Name = "lblcboCCosteD"
        Me.lblcboCCosteD.Size = New System.Drawing.Size(43, 13)
        Me.lblcboCCosteD.TabIndex = 2
        Me.lblcboCCosteD.Text = "Desde"
        '
        'FraNivelAnalit5
        '
        Me.FraNivelAnalit5.Controls.Add(Me.lblcboNivel5AnalitH)
        Me.FraNivelAnalit5.Controls.Add(Me.cboNivel5AnalitH)
        Me.FraNivelAnalit5.Controls.Add(Me.lblcboNivel5AnalitD)
        Me.FraNivelAnalit5.Controls.Add(Me.cboNivel5AnalitD)
        Me.FraNivelAnalit5.Location = New System.Drawing.Point(567, 43)
        Me.FraNivelAnalit5.Name = "FraNivelAnalit5"
        Me.FraNivelAnalit5.Size = New System.Drawing.Size(134, 77)
        Me.FraNivelAnalit5.TabIndex = 6
        Me.FraNivelAnalit5.TabStop = False
        Me.FraNivelAnalit5.Text = "Nivel 5 Analítica"
        '
        'lblcboNivel5AnalitH
        '
        Me.lblcboNivel5AnalitH.Location = New System.Drawing.Point(8, 50)
        Me.lblcboNivel5AnalitH.Name = "lblcboNivel5AnalitH"
        Me.lblcboNivel5AnalitH.Size = New System.Drawing.Size(39, 13)
        Me.lblcboNivel5AnalitH.TabIndex = 60
        Me.lblcboNivel5AnalitH.Text = "Hasta"
        '
        'cboNivel5AnalitH
        '
        cboNivel5AnalitH_DesignTimeLayout.LayoutString = resources.GetString("cboNivel5AnalitH_DesignTimeLayout.LayoutString")
        Me.cboNivel5AnalitH.DesignTimeLayout = cboNivel5AnalitH_DesignTimeLayout
        Me.cboNivel5AnalitH.DisabledBackColor = System.Drawing.Color.White
        Me.cboNivel5AnalitH.EntityName = "CentroCosteAnalitica"
        Me.cboNivel5AnalitH.Location = New System.Drawing.Point(53, 46)
        Me.cboNivel5AnalitH.Name = "cboNivel5AnalitH"
        Me.cboNivel5AnalitH.SecondaryDataFields = "IDAnalitica5"
        Me.cboNivel5AnalitH.SelectedIndex = -1
        Me.cboNivel5AnalitH.SelectedItem = Nothing
        Me.cboNivel5AnalitH.Size = New System.Drawing.Size(77, 21)
        Me.cboNivel5AnalitH.TabIndex = 1
        Me.cboNivel5AnalitH.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'lblcboNivel5AnalitD
        '
        Me.lblcboNivel5AnalitD.Location = New System.Drawing.Point(8, 22)
        Me.lblcboNivel5AnalitD.Name = "lblcboNivel5AnalitD"
        Me.lblcboNivel5AnalitD.Size = New System.Drawing.Size(43, 13)
        Me.lblcboNivel5AnalitD.TabIndex = 61
        Me.lblcboNivel5AnalitD.Text = "Desde"
        '
        'cboNivel5AnalitD
        '
        cboNivel5AnalitD_DesignTimeLayout.LayoutString = resources.GetString("cboNivel5AnalitD_DesignTimeLayout.LayoutString")
        Me.cboNivel5AnalitD.DesignTimeLayout = cboNivel5AnalitD_DesignTimeLayout
        Me.cboNivel5AnalitD.DisabledBackColor = System.Drawing.Color.White
        Me.cboNivel5AnalitD.EntityName = "CentroCosteAnalitica"
        Me.cboNivel5AnalitD.Location = New System.Drawing.Point(53, 18)
        Me.cboNivel5AnalitD.Name = "cboNivel5AnalitD"
        Me.cboNivel5AnalitD.SecondaryDataFields = "IDAnalitica5"
        Me.cboNivel5AnalitD.SelectedIndex = -1
        Me.cboNivel5AnalitD.SelectedItem = Nothing
        Me.cboNivel5AnalitD.Size = New System.Drawing.Size(77, 21)
        Me.cboNivel5AnalitD.TabIndex = 0
        Me.cboNivel5AnalitD.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'FraNivelAnalit4
        '
        Me.FraNivelAnalit4.Controls.Add(Me.lblcboNivel4AnalitH)
        Me.FraNivelAnalit4.Controls.Add(Me.cboNivel4AnalitH)
        Me.FraNivelAnalit4.Controls.Add(Me.lblcboNivel4AnalitD)
        Me.FraNivelAnalit4.Controls.Add(Me.cboNivel4AnalitD)
        Me.FraNivelAnalit4.Location = New System.Drawing.Point(429, 43)
        Me.FraNivelAnalit4.Name = "FraNivelAnalit4"
        Me.FraNivelAnalit4.Size = New System.Drawing.Size(133, 77)
        Me.FraNivelAnalit4.TabIndex = 5
        Me.FraNivelAnalit4.TabStop = False
        Me.FraNivelAnalit4.Text = "Nivel 4 Analítica"
        '
        'lblcboNivel4AnalitH
        '
        Me.lblcboNivel4AnalitH.Location = New System.Drawing.Point(5, 50)
        Me.lblcboNivel4AnalitH.Name = "lblcboNivel4AnalitH"
        Me.lblcboNivel4AnalitH.Size = New System.Drawing.Size(39, 13)
        Me.lblcboNivel4AnalitH.TabIndex = 60
        Me.lblcboNivel4AnalitH.Text = "Hasta"
        '
        'cboNivel4AnalitH
        '
        cboNivel4AnalitH_DesignTimeLayout.LayoutString = resources.GetString("cboNivel4AnalitH_DesignTimeLayout.LayoutString")
        Me.cboNivel4AnalitH.DesignTimeLayout = cboNivel4AnalitH_DesignTimeLayout
        Me.cboNivel4AnalitH.DisabledBackColor = System.Drawing.Color.White
        Me.cboNivel4AnalitH.EntityName = "CentroCosteAnalitica"
        Me.cboNivel4AnalitH.Location = New System.Drawing.Point(50, 46)
        Me.cboNivel4AnalitH.Name = "cboNivel4AnalitH"
        Me.cboNivel4AnalitH.SecondaryDataFields = "IDAnalitica4"
        Me.cboNivel4AnalitH.SelectedIndex = -1
        Me.cboNivel4AnalitH.SelectedItem = Nothing
        Me.cboNivel4AnalitH.Size = New System.Drawing.Size(77, 21)
        Me.cboNivel4AnalitH.TabIndex = 1
        Me.cboNivel4AnalitH.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'lblcboNivel4AnalitD
        '
        Me.lblcboNivel4AnalitD.Location = New System.Drawing.Point(5, 22)
        Me.lblcboNivel4AnalitD.Name = "lblcboNivel4AnalitD"
        Me.lblcboNivel4AnalitD.Size = New System.Drawing.Size(43, 13)
        Me.lblcboNivel4AnalitD.TabIndex = 61
        Me.lblcboNivel4AnalitD.Text = "Desde"
        '
        'cboNivel4AnalitD
        '
        cboNivel4AnalitD_DesignTimeLayout.LayoutString = resources.GetString("cboNivel4AnalitD_DesignTimeLayout.LayoutString")
        Me.cboNivel4AnalitD.DesignTimeLayout = cboNivel4AnalitD_DesignTimeLayout
        Me.cboNivel4AnalitD.DisabledBackColor = System.Drawing.Color.White
        Me.cboNivel4AnalitD.EntityName = "CentroCosteAnalitica"
        Me.cboNivel4AnalitD.Location = New System.Drawing.Point(50, 18)
        Me.cboNivel4AnalitD.Name = "cboNivel4AnalitD"
        Me.cboNivel4AnalitD.SecondaryDataFields = "IDAnalitica4"
        Me.cboNivel4AnalitD.SelectedIndex = -1
        Me.cboNivel4AnalitD.SelectedItem = Nothing
        Me.cboNivel4AnalitD.Size = New System.Drawing.Size(77, 21)
        Me.cboNivel4AnalitD.TabIndex = 0
        Me.cboNivel4AnalitD.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'FraNivelAnalit3
        '
        Me.FraNivelAnalit3.Controls.Add(Me.lblcboNivel3AnalitH)
        Me.FraNivelAnalit3.Controls.Add(Me.cboNivel3AnalitH)
        Me.FraNivelAnalit3.Controls.Add(Me.lblcboNivel3AnalitD)
        Me.FraNivelAnalit3.Controls.Add(Me.cboNivel3AnalitD)
        Me.FraNivelAnalit3.Location = New System.Drawing.Point(289, 43)
        Me.FraNivelAnalit3.Name = "FraNivelAnalit3"
        Me.FraNivelAnalit3.Size = New System.Drawing.Size(134, 77)
        Me.FraNivelAnalit3.TabIndex = 4
        Me.FraNivelAnalit3.TabStop = False
        Me.FraNivelAnalit3.Text = "Nivel 3 Analítica"
        '
        'lblcboNivel3AnalitH
        '
        Me.lblcboNivel3AnalitH.Location = New System.Drawing.Point(7, 50)
        Me.lblcboNivel3AnalitH.Name = "lblcboNivel3AnalitH"
        Me.lblcboNivel3AnalitH.Size = New System.Drawing.Size(39, 13)
        Me.lblcboNivel3AnalitH.TabIndex = 60
        Me.lblcboNivel3AnalitH.Text = "Hasta"
        '
        'cboNivel3AnalitH
        '
        cboNivel3AnalitH_DesignTimeLayout.LayoutString = resources.GetString("cboNivel3AnalitH_DesignTimeLayout.LayoutString")
        Me.cboNivel3AnalitH.DesignTimeLayout = cboNivel3AnalitH_DesignTimeLayout
        Me.cboNivel3AnalitH.DisabledBackColor = System.Drawing.Color.White
        Me.cboNivel3AnalitH.EntityName = "CentroCosteAnalitica"
        Me.cboNivel3AnalitH.Location = New System.Drawing.Point(52, 46)
        Me.cboNivel3AnalitH.Name = "cboNivel3AnalitH"
        Me.cboNivel3AnalitH.SecondaryDataFields = "IDAnalitica3"
        Me.cboNivel3AnalitH.SelectedIndex = -1
        Me.cboNivel3AnalitH.SelectedItem = Nothing
        Me.cboNivel3AnalitH.Size = New System.Drawing.Size(77, 21)
        Me.cboNivel3AnalitH.TabIndex = 1
        Me.cboNivel3AnalitH.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'lblcboNivel3AnalitD
        '
        Me.lblcboNivel3AnalitD.Location = New System.Drawing.Point(7, 22)
        Me.lblcboNivel3AnalitD.Name = "lblcboNivel3AnalitD"
        Me.lblcboNivel3AnalitD.Size = New System.Drawing.Size(43, 13)
        Me.lblcboNivel3AnalitD.TabIndex = 61
        Me.lblcboNivel3AnalitD.Text = "Desde"
        '
        'cboNivel3AnalitD
        '
        cboNivel3AnalitD_DesignTimeLayout.LayoutString = resources.GetString("cboNivel3AnalitD_DesignTimeLayout.LayoutString")
        Me.cboNivel3AnalitD.DesignTimeLayout = cboNivel3AnalitD_DesignTimeLayout
        Me.cboNivel3AnalitD.DisabledBackColor = System.Drawing.Color.White
        Me.cboNivel3AnalitD.EntityName = "CentroCosteAnalitica"
        Me.cboNivel3AnalitD.Location = New System.Drawing.Point(52, 18)
        Me.cboNivel3AnalitD.Name = "cboNivel3AnalitD"
        Me.cboNivel3AnalitD.SecondaryDataFields = "IDAnalitica3"
        Me.cboNivel3AnalitD.SelectedIndex = -1
        Me.cboNivel3AnalitD.SelectedItem = Nothing
        Me.cboNivel3AnalitD.Size = New System.Drawing.Size(77, 21)
        Me.cboNivel3AnalitD.TabIndex = 0
        Me.cboNivel3AnalitD.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'FraNivelAnalit2
        '
        Me.FraNivelAnalit2.Controls.Add(Me.lblcboNivel2AnalitH)
        Me.FraNivelAnalit2.Controls.Add(Me.cboNivel2AnalitH)
        Me.FraNivelAnalit2.Controls.Add(Me.lblcboNivel2AnalitD)
        Me.FraNivelAnalit2.Controls.Add(Me.cboNivel2AnalitD)
        Me.FraNivelAnalit2.Location = New System.Drawing.Point(146, 43)
        Me.FraNivelAnalit2.Name = "FraNivelAnalit2"
        Me.FraNivelAnalit2.Size = New System.Drawing.Size(137, 77)
        Me.FraNivelAnalit2.TabIndex = 3
        Me.FraNivelAnalit2.TabStop = False
        Me.FraNivelAnalit2.Text = "Nivel 2 Analítica"
        '
        'lblcboNivel2AnalitH
        '
        Me.lblcboNivel2AnalitH.Location = New System.Drawing.Point(9, 50)
        Me.lblcboNivel2AnalitH.Name = "lblcboNivel2AnalitH"
        Me.lblcboNivel2AnalitH.Size = New System.Drawing.Size(39, 13)
        Me.lblcboNivel2AnalitH.TabIndex = 60
        Me.lblcboNivel2AnalitH.Text = "Hasta"
        '
        'cboNivel2AnalitH
        '
        cboNivel2AnalitH_DesignTimeLayout.LayoutString = resources.GetString("cboNivel2AnalitH_DesignTimeLayout.LayoutString")
        Me.cboNivel2AnalitH.DesignTimeLayout = cboNivel2AnalitH_DesignTimeLayout
        Me.cboNivel2AnalitH.DisabledBackColor = System.Drawing.Color.White
        Me.cboNivel2AnalitH.EntityName = "CentroCosteAnalitica"
        Me.cboNivel2AnalitH.Location = New System.Drawing.Point(54, 46)
        Me.cboNivel2AnalitH.Name = "cboNivel2AnalitH"
        Me.cboNivel2AnalitH.SecondaryDataFields = "IDAnalitica2"
        Me.cboNivel2AnalitH.SelectedIndex = -1
        Me.cboNivel2AnalitH.SelectedItem = Nothing
        Me.cboNivel2AnalitH.Size = New System.Drawing.Size(77, 21)
        Me.cboNivel2AnalitH.TabIndex = 1
        Me.cboNivel2AnalitH.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'lblcboNivel2AnalitD
        '
        Me.lblcboNivel2AnalitD.Location = New System.Drawing.Point(9, 22)
        Me.lblcboNivel2AnalitD.Name = "lblcboNivel2AnalitD"
        Me.lblcboNivel2AnalitD.Size = New System.Drawing.Size(43, 13)
        Me.lblcboNivel2AnalitD.TabIndex = 61
        Me.lblcboNivel2AnalitD.Text = "Desde"
        '
        'cboNivel2AnalitD
        '
        cboNivel2AnalitD_DesignTimeLayout.LayoutString = resources.GetString("cboNivel2AnalitD_DesignTimeLayout.LayoutString")
        Me.cboNivel2AnalitD.DesignTimeLayout = cboNivel2AnalitD_DesignTimeLayout
        Me.cboNivel2AnalitD.DisabledBackColor = System.Drawing.Color.White
        Me.cboNivel2AnalitD.EntityName = "CentroCosteAnalitica"
        Me.cboNivel2AnalitD.Location = New System.Drawing.Point(54, 18)
        Me.cboNivel2AnalitD.Name = "cboNivel2AnalitD"
        Me.cboNivel2AnalitD.SecondaryDataFields = "IDAnalitica2"
        Me.cboNivel2AnalitD.SelectedIndex = -1
        Me.cboNivel2AnalitD.SelectedItem = Nothing
        Me.cboNivel2AnalitD.Size = New System.Drawing.Size(77, 21)
        Me.cboNivel2AnalitD.TabIndex = 0
        Me.cboNivel2AnalitD.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'FraNivelAnalit1
        '
        Me.FraNivelAnalit1.Controls.Add(Me.lblcboNivel1AnalitH)
        Me.FraNivelAnalit1.Controls.Add(Me.cboNivel1AnalitH)
        Me.FraNivelAnalit1.Controls.Add(Me.lblcboNivel1AnalitD)
        Me.FraNivelAnalit1.Controls.Add(Me.cboNivel1AnalitD)
        Me.FraNivelAnalit1.Location = New System.Drawing.Point(4, 43)
        Me.FraNivelAnalit1.Name = "FraNivelAnalit1"
        Me.FraNivelAnalit1.Size = New System.Drawing.Size(136, 77)
        Me.FraNivelAnalit1.TabIndex = 2
        Me.FraNivelAnalit1.TabStop = False
        Me.FraNivelAnalit1.Text = "Nivel 1 Analítica"
        '
        'lblcboNivel1AnalitH
        '
        Me.lblcboNivel1AnalitH.Location = New System.Drawing.Point(8, 50)
        Me.lblcboNivel1AnalitH.Name = "lblcboNivel1AnalitH"
        Me.lblcboNivel1AnalitH.Size = New System.Drawing.Size(39, 13)
        Me.lblcboNivel1AnalitH.TabIndex = 55
        Me.lblcboNivel1AnalitH.Text = "Hasta"
        '
        'cboNivel1AnalitH
        '
        cboNivel1AnalitH_DesignTimeLayout.LayoutString = resources.GetString("cboNivel1AnalitH_DesignTimeLayout.LayoutString")
        Me.cboNivel1AnalitH.DesignTimeLayout = cboNivel1AnalitH_DesignTimeLayout
        Me.cboNivel1AnalitH.DisabledBackColor = System.Drawing.Color.White
        Me.cboNivel1AnalitH.EntityName = "CentroCosteAnalitica"
        Me.cboNivel1AnalitH.Location = New System.Drawing.Point(53, 46)
        Me.cboNivel1AnalitH.Name = "cboNivel1AnalitH"
        Me.cboNivel1AnalitH.SecondaryDataFields = "IDAnalitica1"
        Me.cboNivel1AnalitH.SelectedIndex = -1
        Me.cboNivel1AnalitH.SelectedItem = Nothing
        Me.cboNivel1AnalitH.Size = New System.Drawing.Size(77, 21)
        Me.cboNivel1AnalitH.TabIndex = 1
        Me.cboNivel1AnalitH.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'lblcboNivel1AnalitD
        '
        Me.lblcboNivel1AnalitD.Location = New System.Drawing.Point(8, 22)
        Me.lblcboNivel1AnalitD.Name = "lblcboNivel1AnalitD"
        Me.lblcboNivel1AnalitD.Size = New System.Drawing.Size(43, 13)
        Me.lblcboNivel1AnalitD.TabIndex = 56
        Me.lblcboNivel1AnalitD.Text = "Desde"
        '
        'cboNivel1AnalitD
        '
        cboNivel1AnalitD_DesignTimeLayout.LayoutString = resources.GetString("cboNivel1AnalitD_DesignTimeLayout.LayoutString")
        Me.cboNivel1AnalitD.DesignTimeLayout = cboNivel1AnalitD_DesignTimeLayout
        Me.cboNivel1AnalitD.DisabledBackColor = System.Drawing.Color.White
        Me.cboNivel1AnalitD.EntityName = "CentroCosteAnalitica"
        Me.cboNivel1AnalitD.Location = New System.Drawing.Point(53, 18)
        Me.cboNivel1AnalitD.Name = "cboNivel1AnalitD"
        Me.cboNivel1AnalitD.SecondaryDataFields = "IDAnalitica1"
        Me.cboNivel1AnalitD.SelectedIndex = -1
        Me.cboNivel1AnalitD.SelectedItem = Nothing
        Me.cboNivel1AnalitD.Size = New System.Drawing.Size(77, 21)
        Me.cboNivel1AnalitD.TabIndex = 0
        Me.cboNivel1AnalitD.ViewName = "tbMaestroCentroCosteAnalitica"
        '
        'lblFwiCentroGestionD
        '
        Me.lblFwiCentroGestionD.Location = New System.Drawing.Point(469, 23)
        Me.lblFwiCentroGestionD.Name = "lblFwiCentroGestionD"
        Me.lblFwiCentroGestionD.Size = New System.Drawing.Size(110, 13)
        Me.lblFwiCentroGestionD.TabIndex = 44
        Me.lblFwiCentroGestionD.Text = "Centro Gestión D."
        '
        'FwiCentroGestionD
        '
        Me.FwiCentroGestionD.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCentroGestionD.EntityName = "CentroGestion"
        Me.FwiCentroGestionD.Location = New System.Drawing.Point(584, 19)
        Me.FwiCentroGestionD.Name = "FwiCentroGestionD"
        Me.FwiCentroGestionD.SecondaryDataFields = "IDCentroGestion"
        Me.FwiCentroGestionD.Size = New System.Drawing.Size(117, 23)
        Me.FwiCentroGestionD.TabIndex = 41
        '
        'lblFwiCentroGestionH
        '
        Me.lblFwiCentroGestionH.Location = New System.Drawing.Point(469, 52)
        Me.lblFwiCentroGestionH.Name = "lblFwiCentroGestionH"
        Me.lblFwiCentroGestionH.Size = New System.Drawing.Size(109, 13)
        Me.lblFwiCentroGestionH.TabIndex = 45
        Me.lblFwiCentroGestionH.Text = "Centro Gestión H."
        '
        'FwiCentroGestionH
        '
        Me.FwiCentroGestionH.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCentroGestionH.EntityName = "CentroGestion"
        Me.FwiCentroGestionH.Location = New System.Drawing.Point(584, 47)
        Me.FwiCentroGestionH.Name = "FwiCentroGestionH"
        Me.FwiCentroGestionH.SecondaryDataFields = "IDCentroGestion"
        Me.FwiCentroGestionH.Size = New System.Drawing.Size(117, 23)
        Me.FwiCentroGestionH.TabIndex = 42
        '
        'lblfwiAsientoHasta
        '
        Me.lblfwiAsientoHasta.Location = New System.Drawing.Point(234, 52)
        Me.lblfwiAsientoHasta.Name = "lblfwiAsientoHasta"
        Me.lblfwiAsientoHasta.Size = New System.Drawing.Size(85, 13)
        Me.lblfwiAsientoHasta.TabIndex = 48
        Me.lblfwiAsientoHasta.Text = "Asiento Hasta"
        '
        'fwiAsientoHasta
        '
        Me.fwiAsientoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAsientoHasta.Location = New System.Drawing.Point(325, 48)
        Me.fwiAsientoHasta.Name = "fwiAsientoHasta"
        Me.fwiAsientoHasta.Size = New System.Drawing.Size(109, 21)
        Me.fwiAsientoHasta.TabIndex = 38
        '
        'lblfwiAsientoDesde
        '
        Me.lblfwiAsientoDesde.Location = New System.Drawing.Point(230, 23)
        Me.lblfwiAsientoDesde.Name = "lblfwiAsientoDesde"
        Me.lblfwiAsientoDesde.Size = New System.Drawing.Size(89, 13)
        Me.lblfwiAsientoDesde.TabIndex = 49
        Me.lblfwiAsientoDesde.Text = "Asiento Desde"
        '
        'fwiAsientoDesde
        '
        Me.fwiAsientoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAsientoDesde.Location = New System.Drawing.Point(325, 19)
        Me.fwiAsientoDesde.Name = "fwiAsientoDesde"
        Me.fwiAsientoDesde.Size = New System.Drawing.Size(109, 21)
        Me.fwiAsientoDesde.TabIndex = 37
        '
        'lblfwiFechaHasta
        '
        Me.lblfwiFechaHasta.Location = New System.Drawing.Point(11, 52)
        Me.lblfwiFechaHasta.Name = "lblfwiFechaHasta"
        Me.lblfwiFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.lblfwiFechaHasta.TabIndex = 50
        Me.lblfwiFechaHasta.Text = "Fecha Hasta"
        '
        'fwiFechaHasta
        '
        Me.fwiFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaHasta.Location = New System.Drawing.Point(104, 47)
        Me.fwiFechaHasta.Name = "fwiFechaHasta"
        Me.fwiFechaHasta.Size = New System.Drawing.Size(109, 21)
        Me.fwiFechaHasta.TabIndex = 36
        '
        'lblfwiFechaDesde
        '
        Me.lblfwiFechaDesde.Location = New System.Drawing.Point(7, 23)
        Me.lblfwiFechaDesde.Name = "lblfwiFechaDesde"
        Me.lblfwiFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblfwiFechaDesde.TabIndex = 51
        Me.lblfwiFechaDesde.Text = "Fecha Desde"
        '
        'fwiFechaDesde
        '
        Me.fwiFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaDesde.Location = New System.Drawing.Point(104, 20)
        Me.fwiFechaDesde.Name = "fwiFechaDesde"
        Me.fwiFechaDesde.Size = New System.Drawing.Size(109, 21)
        Me.fwiFechaDesde.TabIndex = 35
        '
        'fwiTotalAsiento
        '
        Me.fwiTotalAsiento.Location = New System.Drawing.Point(11, 30)
        Me.fwiTotalAsiento.Name = "fwiTotalAsiento"
        Me.fwiTotalAsiento.Size = New System.Drawing.Size(158, 19)
        Me.fwiTotalAsiento.TabIndex = 43
        Me.fwiTotalAsiento.Text = "Totalizar Asiento"
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.fwiNasiento)
        Me.Frame2.Controls.Add(Me.fwiFechaNasiento)
        Me.Frame2.Location = New System.Drawing.Point(8, 213)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(256, 77)
        Me.Frame2.TabIndex = 36
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Ordenar por"
        '
        'fwiNasiento
        '
        Me.fwiNasiento.Location = New System.Drawing.Point(56, 32)
        Me.fwiNasiento.Name = "fwiNasiento"
        Me.fwiNasiento.Size = New System.Drawing.Size(192, 19)
        Me.fwiNasiento.TabIndex = 12
        Me.fwiNasiento.Text = "NAsiento"
        '
        'fwiFechaNasiento
        '
        Me.fwiFechaNasiento.Location = New System.Drawing.Point(56, 16)
        Me.fwiFechaNasiento.Name = "fwiFechaNasiento"
        Me.fwiFechaNasiento.Size = New System.Drawing.Size(192, 19)
        Me.fwiFechaNasiento.TabIndex = 11
        Me.fwiFechaNasiento.Text = "Fecha/NAsiento"
        '
        'Frame3
        '
        Me.Frame3.Controls.Add(Me.lblfwiFechaDiario)
        Me.Frame3.Controls.Add(Me.fwiFechaDiario)
        Me.Frame3.Location = New System.Drawing.Point(270, 251)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(256, 39)
        Me.Frame3.TabIndex = 37
        Me.Frame3.TabStop = False
        '
        'lblfwiFechaDiario
        '
        Me.lblfwiFechaDiario.Location = New System.Drawing.Point(37, 12)
        Me.lblfwiFechaDiario.Name = "lblfwiFechaDiario"
        Me.lblfwiFechaDiario.Size = New System.Drawing.Size(78, 13)
        Me.lblfwiFechaDiario.TabIndex = 32
        Me.lblfwiFechaDiario.Text = "Fecha Diario"
        '
        'fwiFechaDiario
        '
        Me.fwiFechaDiario.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaDiario.Location = New System.Drawing.Point(118, 12)
        Me.fwiFechaDiario.Name = "fwiFechaDiario"
        Me.fwiFechaDiario.Size = New System.Drawing.Size(95, 21)
        Me.fwiFechaDiario.TabIndex = 31
        '
        'Frame4
        '
        Me.Frame4.Controls.Add(Me.fwiMonedaB)
        Me.Frame4.Controls.Add(Me.fwiMonedaA)
        Me.Frame4.Location = New System.Drawing.Point(270, 213)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(256, 39)
        Me.Frame4.TabIndex = 38
        Me.Frame4.TabStop = False
        '
        'fwiMonedaB
        '
        Me.fwiMonedaB.Location = New System.Drawing.Point(144, 13)
        Me.fwiMonedaB.Name = "fwiMonedaB"
        Me.fwiMonedaB.Size = New System.Drawing.Size(80, 19)
        Me.fwiMonedaB.TabIndex = 15
        Me.fwiMonedaB.Text = "Moneda B"
        '
        'fwiMonedaA
        '
        Me.fwiMonedaA.Location = New System.Drawing.Point(40, 13)
        Me.fwiMonedaA.Name = "fwiMonedaA"
        Me.fwiMonedaA.Size = New System.Drawing.Size(80, 19)
        Me.fwiMonedaA.TabIndex = 14
        Me.fwiMonedaA.Text = "Moneda A"
        '
        'Frame5
        '
        Me.Frame5.Controls.Add(Me.fwiOmitirNoOficial)
        Me.Frame5.Controls.Add(Me.fwiTotalAsiento)
        Me.Frame5.Location = New System.Drawing.Point(532, 213)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(194, 77)
        Me.Frame5.TabIndex = 39
        Me.Frame5.TabStop = False
        '
        'fwiOmitirNoOficial
        '
        Me.fwiOmitirNoOficial.Location = New System.Drawing.Point(11, 13)
        Me.fwiOmitirNoOficial.Name = "fwiOmitirNoOficial"
        Me.fwiOmitirNoOficial.Size = New System.Drawing.Size(183, 19)
        Me.fwiOmitirNoOficial.TabIndex = 22
        Me.fwiOmitirNoOficial.Text = "Omitir Asientos No Oficiales"
        '
        'frmDiarioOficialAnalitico
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(733, 330)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmbCancelar)
        Me.Controls.Add(Me.cmbImprimir)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDiarioOficialAnalitico"
        Me.Text = "Imprimir Diario Oficial Analítico"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.FraCCoste.ResumeLayout(False)
        Me.FraCCoste.PerformLayout()
        CType(Me.cboCCosteH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCCosteD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraNivelAnalit5.ResumeLayout(False)
        Me.FraNivelAnalit5.PerformLayout()
        CType(Me.cboNivel5AnalitH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboNivel5AnalitD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraNivelAnalit4.ResumeLayout(False)
        Me.FraNivelAnalit4.PerformLayout()
        CType(Me.cboNivel4AnalitH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboNivel4AnalitD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraNivelAnalit3.ResumeLayout(False)
        Me.FraNivelAnalit3.PerformLayout()
        CType(Me.cboNivel3AnalitH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboNivel3AnalitD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraNivelAnalit2.ResumeLayout(False)
        Me.FraNivelAnalit2.PerformLayout()
        CType(Me.cboNivel2AnalitH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboNivel2AnalitD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraNivelAnalit1.ResumeLayout(False)
        Me.FraNivelAnalit1.PerformLayout()
        CType(Me.cboNivel1AnalitH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboNivel1AnalitD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
