Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessObjects
Imports Cyrinex.Expertis.Engine.DAConfig
Imports Cyrinex.Expertis.Engine.Resources
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.BE.Data.DataAccess
Imports Cyrinex.Expertis.Engine
Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class FrmBalancePreImpresion
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim cboNivel1AnalitH_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim cboNivel1AnalitD_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim cboNivel2AnalitD_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim cboNivel2AnalitH_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim cboNivel3AnalitD_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim cboNivel3AnalitH_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim cboNivel4AnalitD_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim cboNivel4AnalitH_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim cboNivel5AnalitD_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim cboNivel5AnalitH_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmBalancePreImpresion))
        Dim cboCentroGestionDesde_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim cboCentroGestionHasta_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim cboCCosteD_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim cboCCosteH_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        cboNivel1AnalitH_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        cboNivel1AnalitD_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        cboNivel2AnalitD_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        cboNivel2AnalitH_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        cboNivel3AnalitD_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        cboNivel3AnalitH_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        cboNivel4AnalitD_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        cboNivel4AnalitH_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        cboNivel5AnalitD_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        cboNivel5AnalitH_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        cboCentroGestionDesde_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        cboCentroGestionHasta_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        cboCCosteD_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        cboCCosteH_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.cmbImprimir = New Cyrinex.Expertis.Engine.UI.Button
        Me.FraAsientosNoOfi = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkOmitirNoOficial = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FraAñadir = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkMostrarNotasMemoria = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkEjercicioTributario = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkComparaPresupuesto = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkAñadirColumnaPorcentaje = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkAñadirColAcumulados = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkComparaAñoAnterior = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkMostrarVariaciones = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FraMonedas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.rbtMonedaA = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtMonedaB = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.FraFecCierreApunte = New Cyrinex.Expertis.Engine.UI.Frame
        Me.rbtFApunte = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtFCierre = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.FraPorMesesAcumulado = New Cyrinex.Expertis.Engine.UI.Frame
        Me.rbtAcumulado = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtPorMeses = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.FraPeriodo = New Cyrinex.Expertis.Engine.UI.Frame
        Me.picMeses = New Cyrinex.Expertis.Engine.UI.Panel
        Me.advPeriodoHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcadvPeriodoHasta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advPeriodoDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcadvPeriodoDesde = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lbladvPeriodoHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lbladvPeriodoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.rbtOptFechas = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbtOptMeses = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.picFechas = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblcbxFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblcbxFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.FraInforme = New Cyrinex.Expertis.Engine.UI.Frame
        Me.advIDInforme = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcadvInforme = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lbladvInforme = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraCGestion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblcboCentroGestionHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboCentroGestionHasta = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblcboCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboCentroGestionDesde = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FraObra = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lbladvIDObraDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDObraDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lbladvIDObraHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDObraHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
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
        Me.FraVistaInforme = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkPreview = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkGrabaEnFichero = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkLeerDeFichero = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.FraMostrarDetalle = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkMostrarDetalle = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FraAsientosNoOfi.SuspendLayout()
        Me.FraAñadir.SuspendLayout()
        Me.FraMonedas.SuspendLayout()
        Me.FraFecCierreApunte.SuspendLayout()
        Me.FraPorMesesAcumulado.SuspendLayout()
        Me.FraPeriodo.SuspendLayout()
        Me.picMeses.SuspendLayout()
        Me.picFechas.SuspendLayout()
        Me.FraInforme.SuspendLayout()
        Me.FraCGestion.SuspendLayout()
        CType(Me.cboCentroGestionHasta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCentroGestionDesde, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraObra.SuspendLayout()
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
        Me.FraVistaInforme.SuspendLayout()
        Me.FraMostrarDetalle.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbImprimir
        '
        Me.cmbImprimir.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmbImprimir.Location = New System.Drawing.Point(503, 413)
        Me.cmbImprimir.Name = "cmbImprimir"
        Me.cmbImprimir.Size = New System.Drawing.Size(94, 37)
        Me.cmbImprimir.TabIndex = 12
        Me.cmbImprimir.Text = "Aceptar"
        '
        'FraAsientosNoOfi
        '
        Me.FraAsientosNoOfi.Controls.Add(Me.chkOmitirNoOficial)
        Me.FraAsientosNoOfi.Location = New System.Drawing.Point(360, 321)
        Me.FraAsientosNoOfi.Name = "FraAsientosNoOfi"
        Me.FraAsientosNoOfi.Size = New System.Drawing.Size(350, 37)
        Me.FraAsientosNoOfi.TabIndex = 9
        Me.FraAsientosNoOfi.TabStop = False
        '
        'chkOmitirNoOficial
        '
        Me.chkOmitirNoOficial.Location = New System.Drawing.Point(16, 12)
        Me.chkOmitirNoOficial.Name = "chkOmitirNoOficial"
        Me.chkOmitirNoOficial.Size = New System.Drawing.Size(244, 19)
        Me.chkOmitirNoOficial.TabIndex = 0
        Me.chkOmitirNoOficial.Text = "Omitir Asientos No Oficiales"
        '
        'FraAñadir
        '
        Me.FraAñadir.Controls.Add(Me.chkMostrarNotasMemoria)
        Me.FraAñadir.Controls.Add(Me.ChkEjercicioTributario)
        Me.FraAñadir.Controls.Add(Me.chkComparaPresupuesto)
        Me.FraAñadir.Controls.Add(Me.chkAñadirColumnaPorcentaje)
        Me.FraAñadir.Controls.Add(Me.chkAñadirColAcumulados)
        Me.FraAñadir.Controls.Add(Me.chkComparaAñoAnterior)
        Me.FraAñadir.Controls.Add(Me.chkMostrarVariaciones)
        Me.FraAñadir.Location = New System.Drawing.Point(4, 286)
        Me.FraAñadir.Name = "FraAñadir"
        Me.FraAñadir.Size = New System.Drawing.Size(350, 92)
        Me.FraAñadir.TabIndex = 7
        Me.FraAñadir.TabStop = False
        '
        'chkMostrarNotasMemoria
        '
        Me.chkMostrarNotasMemoria.Location = New System.Drawing.Point(16, 67)
        Me.chkMostrarNotasMemoria.Name = "chkMostrarNotasMemoria"
        Me.chkMostrarNotasMemoria.Size = New System.Drawing.Size(160, 23)
        Me.chkMostrarNotasMemoria.TabIndex = 6
        Me.chkMostrarNotasMemoria.Text = "Mostrar Notas Memoria"
        '
        'ChkEjercicioTributario
        '
        Me.ChkEjercicioTributario.Enabled = False
        Me.ChkEjercicioTributario.Location = New System.Drawing.Point(178, 48)
        Me.ChkEjercicioTributario.Name = "ChkEjercicioTributario"
        Me.ChkEjercicioTributario.Size = New System.Drawing.Size(160, 23)
        Me.ChkEjercicioTributario.TabIndex = 5
        Me.ChkEjercicioTributario.Text = "Añadir Ejercicio Tribut."
        Me.ChkEjercicioTributario.Visible = False
        '
        'chkComparaPresupuesto
        '
        Me.chkComparaPresupuesto.Enabled = False
        Me.chkComparaPresupuesto.Location = New System.Drawing.Point(178, 14)
        Me.chkComparaPresupuesto.Name = "chkComparaPresupuesto"
        Me.chkComparaPresupuesto.Size = New System.Drawing.Size(140, 16)
        Me.chkComparaPresupuesto.TabIndex = 3
        Me.chkComparaPresupuesto.Text = "Añadir Presupuestos"
        '
        'chkAñadirColumnaPorcentaje
        '
        Me.chkAñadirColumnaPorcentaje.Enabled = False
        Me.chkAñadirColumnaPorcentaje.Location = New System.Drawing.Point(16, 52)
        Me.chkAñadirColumnaPorcentaje.Name = "chkAñadirColumnaPorcentaje"
        Me.chkAñadirColumnaPorcentaje.Size = New System.Drawing.Size(140, 16)
        Me.chkAñadirColumnaPorcentaje.TabIndex = 2
        Me.chkAñadirColumnaPorcentaje.Text = "Añadir Porcentaje"
        '
        'chkAñadirColAcumulados
        '
        Me.chkAñadirColAcumulados.Enabled = False
        Me.chkAñadirColAcumulados.Location = New System.Drawing.Point(16, 33)
        Me.chkAñadirColAcumulados.Name = "chkAñadirColAcumulados"
        Me.chkAñadirColAcumulados.Size = New System.Drawing.Size(140, 16)
        Me.chkAñadirColAcumulados.TabIndex = 1
        Me.chkAñadirColAcumulados.Text = "Añadir Acumulados"
        '
        'chkComparaAñoAnterior
        '
        Me.chkComparaAñoAnterior.Enabled = False
        Me.chkComparaAñoAnterior.Location = New System.Drawing.Point(16, 14)
        Me.chkComparaAñoAnterior.Name = "chkComparaAñoAnterior"
        Me.chkComparaAñoAnterior.Size = New System.Drawing.Size(140, 16)
        Me.chkComparaAñoAnterior.TabIndex = 0
        Me.chkComparaAñoAnterior.Text = "Añadir Año Anterior"
        '
        'chkMostrarVariaciones
        '
        Me.chkMostrarVariaciones.Location = New System.Drawing.Point(178, 33)
        Me.chkMostrarVariaciones.Name = "chkMostrarVariaciones"
        Me.chkMostrarVariaciones.Size = New System.Drawing.Size(140, 16)
        Me.chkMostrarVariaciones.TabIndex = 4
        Me.chkMostrarVariaciones.Text = "Mostrar Variaciones"
        '
        'FraMonedas
        '
        Me.FraMonedas.Controls.Add(Me.rbtMonedaA)
        Me.FraMonedas.Controls.Add(Me.rbtMonedaB)
        Me.FraMonedas.Location = New System.Drawing.Point(536, 224)
        Me.FraMonedas.Name = "FraMonedas"
        Me.FraMonedas.Size = New System.Drawing.Size(173, 61)
        Me.FraMonedas.TabIndex = 6
        Me.FraMonedas.TabStop = False
        '
        'rbtMonedaA
        '
        Me.rbtMonedaA.Checked = True
        Me.rbtMonedaA.Location = New System.Drawing.Point(44, 14)
        Me.rbtMonedaA.Name = "rbtMonedaA"
        Me.rbtMonedaA.Size = New System.Drawing.Size(101, 19)
        Me.rbtMonedaA.TabIndex = 0
        Me.rbtMonedaA.TabStop = True
        Me.rbtMonedaA.Text = "  Moneda A"
        '
        'rbtMonedaB
        '
        Me.rbtMonedaB.Location = New System.Drawing.Point(44, 35)
        Me.rbtMonedaB.Name = "rbtMonedaB"
        Me.rbtMonedaB.Size = New System.Drawing.Size(101, 19)
        Me.rbtMonedaB.TabIndex = 1
        Me.rbtMonedaB.Text = "  Moneda B"
        '
        'FraFecCierreApunte
        '
        Me.FraFecCierreApunte.Controls.Add(Me.rbtFApunte)
        Me.FraFecCierreApunte.Controls.Add(Me.rbtFCierre)
        Me.FraFecCierreApunte.Location = New System.Drawing.Point(359, 224)
        Me.FraFecCierreApunte.Name = "FraFecCierreApunte"
        Me.FraFecCierreApunte.Size = New System.Drawing.Size(171, 62)
        Me.FraFecCierreApunte.TabIndex = 5
        Me.FraFecCierreApunte.TabStop = False
        '
        'rbtFApunte
        '
        Me.rbtFApunte.Checked = True
        Me.rbtFApunte.Location = New System.Drawing.Point(33, 35)
        Me.rbtFApunte.Name = "rbtFApunte"
        Me.rbtFApunte.Size = New System.Drawing.Size(91, 19)
        Me.rbtFApunte.TabIndex = 1
        Me.rbtFApunte.TabStop = True
        Me.rbtFApunte.Text = "  F. Apunte"
        '
        'rbtFCierre
        '
        Me.rbtFCierre.Location = New System.Drawing.Point(33, 14)
        Me.rbtFCierre.Name = "rbtFCierre"
        Me.rbtFCierre.Size = New System.Drawing.Size(91, 19)
        Me.rbtFCierre.TabIndex = 0
        Me.rbtFCierre.Text = "  F. Cierre"
        '
        'FraPorMesesAcumulado
        '
        Me.FraPorMesesAcumulado.Controls.Add(Me.rbtAcumulado)
        Me.FraPorMesesAcumulado.Controls.Add(Me.rbtPorMeses)
        Me.FraPorMesesAcumulado.Location = New System.Drawing.Point(359, 286)
        Me.FraPorMesesAcumulado.Name = "FraPorMesesAcumulado"
        Me.FraPorMesesAcumulado.Size = New System.Drawing.Size(350, 34)
        Me.FraPorMesesAcumulado.TabIndex = 8
        Me.FraPorMesesAcumulado.TabStop = False
        '
        'rbtAcumulado
        '
        Me.rbtAcumulado.Checked = True
        Me.rbtAcumulado.Location = New System.Drawing.Point(192, 10)
        Me.rbtAcumulado.Name = "rbtAcumulado"
        Me.rbtAcumulado.Size = New System.Drawing.Size(102, 19)
        Me.rbtAcumulado.TabIndex = 1
        Me.rbtAcumulado.TabStop = True
        Me.rbtAcumulado.Text = "  Acumulado"
        '
        'rbtPorMeses
        '
        Me.rbtPorMeses.Location = New System.Drawing.Point(46, 10)
        Me.rbtPorMeses.Name = "rbtPorMeses"
        Me.rbtPorMeses.Size = New System.Drawing.Size(94, 21)
        Me.rbtPorMeses.TabIndex = 0
        Me.rbtPorMeses.Text = "  Por Meses"
        '
        'FraPeriodo
        '
        Me.FraPeriodo.Controls.Add(Me.picMeses)
        Me.FraPeriodo.Controls.Add(Me.rbtOptFechas)
        Me.FraPeriodo.Controls.Add(Me.rbtOptMeses)
        Me.FraPeriodo.Controls.Add(Me.picFechas)
        Me.FraPeriodo.Location = New System.Drawing.Point(3, 224)
        Me.FraPeriodo.Name = "FraPeriodo"
        Me.FraPeriodo.Size = New System.Drawing.Size(350, 62)
        Me.FraPeriodo.TabIndex = 4
        Me.FraPeriodo.TabStop = False
        '
        'picMeses
        '
        Me.picMeses.Controls.Add(Me.advPeriodoHasta)
        Me.picMeses.Controls.Add(Me.advPeriodoDesde)
        Me.picMeses.Controls.Add(Me.lbladvPeriodoHasta)
        Me.picMeses.Controls.Add(Me.lblcadvPeriodoHasta)
        Me.picMeses.Controls.Add(Me.lbladvPeriodoDesde)
        Me.picMeses.Controls.Add(Me.lblcadvPeriodoDesde)
        Me.picMeses.Location = New System.Drawing.Point(149, 8)
        Me.picMeses.Name = "picMeses"
        Me.picMeses.Size = New System.Drawing.Size(179, 52)
        Me.picMeses.TabIndex = 2
        '
        'advPeriodoHasta
        '
        Me.advPeriodoHasta.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescMesCierre", Me.lblcadvPeriodoHasta)})
        Me.advPeriodoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.advPeriodoHasta.EntityName = "Cierre"
        Me.advPeriodoHasta.Location = New System.Drawing.Point(48, 27)
        Me.advPeriodoHasta.Name = "advPeriodoHasta"
        Me.advPeriodoHasta.SecondaryDataFields = "IDMesCierre"
        Me.advPeriodoHasta.Size = New System.Drawing.Size(48, 23)
        Me.advPeriodoHasta.TabIndex = 1
        Me.advPeriodoHasta.ViewName = "tbMaestroCierre"
        '
        'lblcadvPeriodoHasta
        '
        Me.lblcadvPeriodoHasta.Location = New System.Drawing.Point(98, 27)
        Me.lblcadvPeriodoHasta.Name = "lblcadvPeriodoHasta"
        Me.lblcadvPeriodoHasta.Size = New System.Drawing.Size(74, 21)
        Me.lblcadvPeriodoHasta.TabIndex = 1
        '
        'advPeriodoDesde
        '
        Me.advPeriodoDesde.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescMesCierre", Me.lblcadvPeriodoDesde)})
        Me.advPeriodoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.advPeriodoDesde.EntityName = "Cierre"
        Me.advPeriodoDesde.Location = New System.Drawing.Point(48, 3)
        Me.advPeriodoDesde.Name = "advPeriodoDesde"
        Me.advPeriodoDesde.SecondaryDataFields = "IDMesCierre"
        Me.advPeriodoDesde.Size = New System.Drawing.Size(48, 23)
        Me.advPeriodoDesde.TabIndex = 0
        Me.advPeriodoDesde.ViewName = "tbMaestroCierre"
        '
        'lblcadvPeriodoDesde
        '
        Me.lblcadvPeriodoDesde.Location = New System.Drawing.Point(98, 3)
        Me.lblcadvPeriodoDesde.Name = "lblcadvPeriodoDesde"
        Me.lblcadvPeriodoDesde.Size = New System.Drawing.Size(74, 21)
        Me.lblcadvPeriodoDesde.TabIndex = 0
        '
        'lbladvPeriodoHasta
        '
        Me.lbladvPeriodoHasta.Location = New System.Drawing.Point(4, 32)
        Me.lbladvPeriodoHasta.Name = "lbladvPeriodoHasta"
        Me.lbladvPeriodoHasta.Size = New System.Drawing.Size(39, 13)
        Me.lbladvPeriodoHasta.TabIndex = 0
        Me.lbladvPeriodoHasta.Text = "Hasta"
        '
        'lbladvPeriodoDesde
        '
        Me.lbladvPeriodoDesde.Location = New System.Drawing.Point(4, 8)
        Me.lbladvPeriodoDesde.Name = "lbladvPeriodoDesde"
        Me.lbladvPeriodoDesde.Size = New System.Drawing.Size(43, 13)
        Me.lbladvPeriodoDesde.TabIndex = 37
        Me.lbladvPeriodoDesde.Text = "Desde"
        '
        'rbtOptFechas
        '
        Me.rbtOptFechas.Location = New System.Drawing.Point(34, 35)
        Me.rbtOptFechas.Name = "rbtOptFechas"
        Me.rbtOptFechas.Size = New System.Drawing.Size(91, 17)
        Me.rbtOptFechas.TabIndex = 1
        Me.rbtOptFechas.Text = "Fechas"
        '
        'rbtOptMeses
        '
        Me.rbtOptMeses.Checked = True
        Me.rbtOptMeses.Location = New System.Drawing.Point(34, 14)
        Me.rbtOptMeses.Name = "rbtOptMeses"
        Me.rbtOptMeses.Size = New System.Drawing.Size(91, 17)
        Me.rbtOptMeses.TabIndex = 0
        Me.rbtOptMeses.TabStop = True
        Me.rbtOptMeses.Text = "Meses"
        '
        'picFechas
        '
        Me.picFechas.Controls.Add(Me.lblcbxFechaHasta)
        Me.picFechas.Controls.Add(Me.cbxFechaHasta)
        Me.picFechas.Controls.Add(Me.lblcbxFechaDesde)
        Me.picFechas.Controls.Add(Me.cbxFechaDesde)
        Me.picFechas.Location = New System.Drawing.Point(149, 8)
        Me.picFechas.Name = "picFechas"
        Me.picFechas.Size = New System.Drawing.Size(166, 51)
        Me.picFechas.TabIndex = 52
        '
        'lblcbxFechaHasta
        '
        Me.lblcbxFechaHasta.Location = New System.Drawing.Point(16, 32)
        Me.lblcbxFechaHasta.Name = "lblcbxFechaHasta"
        Me.lblcbxFechaHasta.Size = New System.Drawing.Size(39, 13)
        Me.lblcbxFechaHasta.TabIndex = 0
        Me.lblcbxFechaHasta.Text = "Hasta"
        '
        'cbxFechaHasta
        '
        Me.cbxFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHasta.Location = New System.Drawing.Point(62, 28)
        Me.cbxFechaHasta.Name = "cbxFechaHasta"
        Me.cbxFechaHasta.Size = New System.Drawing.Size(98, 21)
        Me.cbxFechaHasta.TabIndex = 12
        '
        'lblcbxFechaDesde
        '
        Me.lblcbxFechaDesde.Location = New System.Drawing.Point(16, 7)
        Me.lblcbxFechaDesde.Name = "lblcbxFechaDesde"
        Me.lblcbxFechaDesde.Size = New System.Drawing.Size(43, 13)
        Me.lblcbxFechaDesde.TabIndex = 39
        Me.lblcbxFechaDesde.Text = "Desde"
        '
        'cbxFechaDesde
        '
        Me.cbxFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaDesde.Location = New System.Drawing.Point(62, 3)
        Me.cbxFechaDesde.Name = "cbxFechaDesde"
        Me.cbxFechaDesde.Size = New System.Drawing.Size(98, 21)
        Me.cbxFechaDesde.TabIndex = 11
        '
        'FraInforme
        '
        Me.FraInforme.Controls.Add(Me.advIDInforme)
        Me.FraInforme.Controls.Add(Me.lbladvInforme)
        Me.FraInforme.Controls.Add(Me.lblcadvInforme)
        Me.FraInforme.Location = New System.Drawing.Point(3, 2)
        Me.FraInforme.Name = "FraInforme"
        Me.FraInforme.Size = New System.Drawing.Size(706, 40)
        Me.FraInforme.TabIndex = 0
        Me.FraInforme.TabStop = False
        '
        'advIDInforme
        '
        Me.advIDInforme.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescInforme", Me.lblcadvInforme)})
        Me.advIDInforme.DisabledBackColor = System.Drawing.Color.White
        Me.advIDInforme.EntityName = "TipoBalance"
        Me.advIDInforme.Location = New System.Drawing.Point(79, 13)
        Me.advIDInforme.Name = "advIDInforme"
        Me.advIDInforme.SecondaryDataFields = "IDInforme"
        Me.advIDInforme.Size = New System.Drawing.Size(127, 23)
        Me.advIDInforme.TabIndex = 0
        Me.advIDInforme.ViewName = "tbTipoBalance"
        '
        'lblcadvInforme
        '
        Me.lblcadvInforme.Location = New System.Drawing.Point(208, 15)
        Me.lblcadvInforme.Name = "lblcadvInforme"
        Me.lblcadvInforme.Size = New System.Drawing.Size(473, 21)
        Me.lblcadvInforme.TabIndex = 53
        '
        'lbladvInforme
        '
        Me.lbladvInforme.Location = New System.Drawing.Point(20, 18)
        Me.lbladvInforme.Name = "lbladvInforme"
        Me.lbladvInforme.Size = New System.Drawing.Size(53, 13)
        Me.lbladvInforme.TabIndex = 52
        Me.lbladvInforme.Text = "Informe"
        '
        'FraCGestion
        '
        Me.FraCGestion.Controls.Add(Me.lblcboCentroGestionHasta)
        Me.FraCGestion.Controls.Add(Me.cboCentroGestionHasta)
        Me.FraCGestion.Controls.Add(Me.lblcboCentroGestion)
        Me.FraCGestion.Controls.Add(Me.cboCentroGestionDesde)
        Me.FraCGestion.Location = New System.Drawing.Point(3, 45)
        Me.FraCGestion.Name = "FraCGestion"
        Me.FraCGestion.Size = New System.Drawing.Size(350, 49)
        Me.FraCGestion.TabIndex = 1
        Me.FraCGestion.TabStop = False
        Me.FraCGestion.Text = "Centro Gestión"
        '
        'lblcboCentroGestionHasta
        '
        Me.lblcboCentroGestionHasta.Location = New System.Drawing.Point(184, 23)
        Me.lblcboCentroGestionHasta.Name = "lblcboCentroGestionHasta"
        Me.lblcboCentroGestionHasta.Size = New System.Drawing.Size(39, 13)
        Me.lblcboCentroGestionHasta.TabIndex = 49
        Me.lblcboCentroGestionHasta.Text = "Hasta"
        '
        'cboCentroGestionHasta
        '
        cboCentroGestionHasta_DesignTimeLayout.LayoutString = resources.GetString("cboCentroGestionHasta_DesignTimeLayout.LayoutString")
        Me.cboCentroGestionHasta.DesignTimeLayout = cboCentroGestionHasta_DesignTimeLayout
        Me.cboCentroGestionHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cboCentroGestionHasta.EntityName = "CentroGestion"
        Me.cboCentroGestionHasta.Location = New System.Drawing.Point(232, 19)
        Me.cboCentroGestionHasta.Name = "cboCentroGestionHasta"
        Me.cboCentroGestionHasta.SecondaryDataFields = "IDCentroGestion"
        Me.cboCentroGestionHasta.SelectedIndex = -1
        Me.cboCentroGestionHasta.SelectedItem = Nothing
        Me.cboCentroGestionHasta.Size = New System.Drawing.Size(77, 21)
        Me.cboCentroGestionHasta.TabIndex = 1
        Me.cboCentroGestionHasta.ViewName = "tbMaestroCentroGestion"
        '
        'lblcboCentroGestion
        '
        Me.lblcboCentroGestion.Location = New System.Drawing.Point(31, 23)
        Me.lblcboCentroGestion.Name = "lblcboCentroGestion"
        Me.lblcboCentroGestion.Size = New System.Drawing.Size(43, 13)
        Me.lblcboCentroGestion.TabIndex = 50
        Me.lblcboCentroGestion.Text = "Desde"
        '
        'cboCentroGestionDesde
        '
        cboCentroGestionDesde_DesignTimeLayout.LayoutString = resources.GetString("cboCentroGestionDesde_DesignTimeLayout.LayoutString")
        Me.cboCentroGestionDesde.DesignTimeLayout = cboCentroGestionDesde_DesignTimeLayout
        Me.cboCentroGestionDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cboCentroGestionDesde.EntityName = "CentroGestion"
        Me.cboCentroGestionDesde.Location = New System.Drawing.Point(80, 19)
        Me.cboCentroGestionDesde.Name = "cboCentroGestionDesde"
        Me.cboCentroGestionDesde.SecondaryDataFields = "IDCentroGestion"
        Me.cboCentroGestionDesde.SelectedIndex = -1
        Me.cboCentroGestionDesde.SelectedItem = Nothing
        Me.cboCentroGestionDesde.Size = New System.Drawing.Size(77, 21)
        Me.cboCentroGestionDesde.TabIndex = 0
        Me.cboCentroGestionDesde.ViewName = "tbMaestroCentroGestion"
        '
        'FraObra
        '
        Me.FraObra.Controls.Add(Me.lbladvIDObraDesde)
        Me.FraObra.Controls.Add(Me.advIDObraDesde)
        Me.FraObra.Controls.Add(Me.lbladvIDObraHasta)
        Me.FraObra.Controls.Add(Me.advIDObraHasta)
        Me.FraObra.Location = New System.Drawing.Point(359, 45)
        Me.FraObra.Name = "FraObra"
        Me.FraObra.Size = New System.Drawing.Size(350, 49)
        Me.FraObra.TabIndex = 2
        Me.FraObra.TabStop = False
        Me.FraObra.Text = "Proyecto"
        '
        'lbladvIDObraDesde
        '
        Me.lbladvIDObraDesde.Location = New System.Drawing.Point(20, 24)
        Me.lbladvIDObraDesde.Name = "lbladvIDObraDesde"
        Me.lbladvIDObraDesde.Size = New System.Drawing.Size(43, 13)
        Me.lbladvIDObraDesde.TabIndex = 46
        Me.lbladvIDObraDesde.Text = "Desde"
        '
        'advIDObraDesde
        '
        Me.advIDObraDesde.DisabledBackColor = System.Drawing.Color.White
        Me.advIDObraDesde.DisplayField = "NObra"
        Me.advIDObraDesde.EntityName = "ObraCabecera"
        Me.advIDObraDesde.Location = New System.Drawing.Point(69, 19)
        Me.advIDObraDesde.Name = "advIDObraDesde"
        Me.advIDObraDesde.SecondaryDataFields = "IDObra"
        Me.advIDObraDesde.Size = New System.Drawing.Size(91, 23)
        Me.advIDObraDesde.TabIndex = 0
        Me.advIDObraDesde.ViewName = "tbObraCabecera"
        '
        'lbladvIDObraHasta
        '
        Me.lbladvIDObraHasta.Location = New System.Drawing.Point(184, 24)
        Me.lbladvIDObraHasta.Name = "lbladvIDObraHasta"
        Me.lbladvIDObraHasta.Size = New System.Drawing.Size(39, 13)
        Me.lbladvIDObraHasta.TabIndex = 47
        Me.lbladvIDObraHasta.Text = "Hasta"
        '
        'advIDObraHasta
        '
        Me.advIDObraHasta.DisabledBackColor = System.Drawing.Color.White
        Me.advIDObraHasta.DisplayField = "NObra"
        Me.advIDObraHasta.EntityName = "ObraCabecera"
        Me.advIDObraHasta.Location = New System.Drawing.Point(239, 19)
        Me.advIDObraHasta.Name = "advIDObraHasta"
        Me.advIDObraHasta.SecondaryDataFields = "IDObra"
        Me.advIDObraHasta.Size = New System.Drawing.Size(87, 23)
        Me.advIDObraHasta.TabIndex = 1
        Me.advIDObraHasta.ViewName = "tbObraCabecera"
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
        Me.FraCCoste.Location = New System.Drawing.Point(3, 99)
        Me.FraCCoste.Name = "FraCCoste"
        Me.FraCCoste.Size = New System.Drawing.Size(706, 127)
        Me.FraCCoste.TabIndex = 3
        Me.FraCCoste.TabStop = False
        Me.FraCCoste.Text = "Centro de Coste"
        '
        'cboCCosteH
        '
        cboCCosteH_DesignTimeLayout.LayoutString = resources.GetString("cboCCosteH_DesignTimeLayout.LayoutString")
        Me.cboCCosteH.DesignTimeLayout = cboCCosteH_DesignTimeLayout
        Me.cboCCosteH.DisabledBackColor = System.Drawing.Color.White
        Me.cboCCosteH.Location = New System.Drawing.Point(589, 15)
        Me.cboCCosteH.Name = "cboCCosteH"
        Me.cboCCosteH.SecondaryDataFields = "IDCentroCoste"
        Me.cboCCosteH.SelectedIndex = -1
        Me.cboCCosteH.SelectedItem = Nothing
        Me.cboCCosteH.Size = New System.Drawing.Size(106, 21)
        Me.cboCCosteH.TabIndex = 1
        '
        'cboCCosteD
        '
        cboCCosteD_DesignTimeLayout.LayoutString = resources.GetString("cboCCosteD_DesignTimeLayout.LayoutString")
        Me.cboCCosteD.DesignTimeLayout = cboCCosteD_DesignTimeLayout
        Me.cboCCosteD.DisabledBackColor = System.Drawing.Color.White
        Me.cboCCosteD.Location = New System.Drawing.Point(431, 15)
        Me.cboCCosteD.Name = "cboCCosteD"
        Me.cboCCosteD.SecondaryDataFields = "IDCentroCoste"
        Me.cboCCosteD.SelectedIndex = -1
        Me.cboCCosteD.SelectedItem = Nothing
        Me.cboCCosteD.Size = New System.Drawing.Size(106, 21)
        Me.cboCCosteD.TabIndex = 0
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
        Me.cboNivel5AnalitH.Location = New System.Drawing.Point(53, 46)
        Me.cboNivel5AnalitH.Name = "cboNivel5AnalitH"
        Me.cboNivel5AnalitH.SecondaryDataFields = "IDAnalitica5"
        Me.cboNivel5AnalitH.SelectedIndex = -1
        Me.cboNivel5AnalitH.SelectedItem = Nothing
        Me.cboNivel5AnalitH.Size = New System.Drawing.Size(77, 21)
        Me.cboNivel5AnalitH.TabIndex = 1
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
        Me.cboNivel5AnalitD.Location = New System.Drawing.Point(53, 18)
        Me.cboNivel5AnalitD.Name = "cboNivel5AnalitD"
        Me.cboNivel5AnalitD.SecondaryDataFields = "IDAnalitica5"
        Me.cboNivel5AnalitD.SelectedIndex = -1
        Me.cboNivel5AnalitD.SelectedItem = Nothing
        Me.cboNivel5AnalitD.Size = New System.Drawing.Size(77, 21)
        Me.cboNivel5AnalitD.TabIndex = 0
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
        Me.cboNivel4AnalitH.Location = New System.Drawing.Point(50, 46)
        Me.cboNivel4AnalitH.Name = "cboNivel4AnalitH"
        Me.cboNivel4AnalitH.SecondaryDataFields = "IDAnalitica4"
        Me.cboNivel4AnalitH.SelectedIndex = -1
        Me.cboNivel4AnalitH.SelectedItem = Nothing
        Me.cboNivel4AnalitH.Size = New System.Drawing.Size(77, 21)
        Me.cboNivel4AnalitH.TabIndex = 1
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
        Me.cboNivel4AnalitD.Location = New System.Drawing.Point(50, 18)
        Me.cboNivel4AnalitD.Name = "cboNivel4AnalitD"
        Me.cboNivel4AnalitD.SecondaryDataFields = "IDAnalitica4"
        Me.cboNivel4AnalitD.SelectedIndex = -1
        Me.cboNivel4AnalitD.SelectedItem = Nothing
        Me.cboNivel4AnalitD.Size = New System.Drawing.Size(77, 21)
        Me.cboNivel4AnalitD.TabIndex = 0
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
        Me.cboNivel3AnalitH.Location = New System.Drawing.Point(52, 46)
        Me.cboNivel3AnalitH.Name = "cboNivel3AnalitH"
        Me.cboNivel3AnalitH.SecondaryDataFields = "IDAnalitica3"
        Me.cboNivel3AnalitH.SelectedIndex = -1
        Me.cboNivel3AnalitH.SelectedItem = Nothing
        Me.cboNivel3AnalitH.Size = New System.Drawing.Size(77, 21)
        Me.cboNivel3AnalitH.TabIndex = 1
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
        Me.cboNivel3AnalitD.Location = New System.Drawing.Point(52, 18)
        Me.cboNivel3AnalitD.Name = "cboNivel3AnalitD"
        Me.cboNivel3AnalitD.SecondaryDataFields = "IDAnalitica3"
        Me.cboNivel3AnalitD.SelectedIndex = -1
        Me.cboNivel3AnalitD.SelectedItem = Nothing
        Me.cboNivel3AnalitD.Size = New System.Drawing.Size(77, 21)
        Me.cboNivel3AnalitD.TabIndex = 0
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
        Me.cboNivel2AnalitH.Location = New System.Drawing.Point(54, 46)
        Me.cboNivel2AnalitH.Name = "cboNivel2AnalitH"
        Me.cboNivel2AnalitH.SecondaryDataFields = "IDAnalitica2"
        Me.cboNivel2AnalitH.SelectedIndex = -1
        Me.cboNivel2AnalitH.SelectedItem = Nothing
        Me.cboNivel2AnalitH.Size = New System.Drawing.Size(77, 21)
        Me.cboNivel2AnalitH.TabIndex = 1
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
        Me.cboNivel2AnalitD.Location = New System.Drawing.Point(54, 18)
        Me.cboNivel2AnalitD.Name = "cboNivel2AnalitD"
        Me.cboNivel2AnalitD.SecondaryDataFields = "IDAnalitica2"
        Me.cboNivel2AnalitD.SelectedIndex = -1
        Me.cboNivel2AnalitD.SelectedItem = Nothing
        Me.cboNivel2AnalitD.Size = New System.Drawing.Size(77, 21)
        Me.cboNivel2AnalitD.TabIndex = 0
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
        Me.cboNivel1AnalitH.Location = New System.Drawing.Point(53, 46)
        Me.cboNivel1AnalitH.Name = "cboNivel1AnalitH"
        Me.cboNivel1AnalitH.SecondaryDataFields = "IDAnalitica1"
        Me.cboNivel1AnalitH.SelectedIndex = -1
        Me.cboNivel1AnalitH.SelectedItem = Nothing
        Me.cboNivel1AnalitH.Size = New System.Drawing.Size(77, 21)
        Me.cboNivel1AnalitH.TabIndex = 1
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
        Me.cboNivel1AnalitD.Location = New System.Drawing.Point(53, 18)
        Me.cboNivel1AnalitD.Name = "cboNivel1AnalitD"
        Me.cboNivel1AnalitD.SecondaryDataFields = "IDAnalitica1"
        Me.cboNivel1AnalitD.SelectedIndex = -1
        Me.cboNivel1AnalitD.SelectedItem = Nothing
        Me.cboNivel1AnalitD.Size = New System.Drawing.Size(77, 21)
        Me.cboNivel1AnalitD.TabIndex = 0
        '
        'FraVistaInforme
        '
        Me.FraVistaInforme.Controls.Add(Me.chkPreview)
        Me.FraVistaInforme.Controls.Add(Me.chkGrabaEnFichero)
        Me.FraVistaInforme.Controls.Add(Me.chkLeerDeFichero)
        Me.FraVistaInforme.Location = New System.Drawing.Point(4, 377)
        Me.FraVistaInforme.Name = "FraVistaInforme"
        Me.FraVistaInforme.Size = New System.Drawing.Size(350, 69)
        Me.FraVistaInforme.TabIndex = 11
        Me.FraVistaInforme.TabStop = False
        '
        'chkPreview
        '
        Me.chkPreview.Checked = True
        Me.chkPreview.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPreview.Location = New System.Drawing.Point(17, 46)
        Me.chkPreview.Name = "chkPreview"
        Me.chkPreview.Size = New System.Drawing.Size(288, 19)
        Me.chkPreview.TabIndex = 2
        Me.chkPreview.Text = " Vista Preliminar"
        '
        'chkGrabaEnFichero
        '
        Me.chkGrabaEnFichero.Location = New System.Drawing.Point(17, 28)
        Me.chkGrabaEnFichero.Name = "chkGrabaEnFichero"
        Me.chkGrabaEnFichero.Size = New System.Drawing.Size(288, 19)
        Me.chkGrabaEnFichero.TabIndex = 1
        Me.chkGrabaEnFichero.Text = " Grabar Informe en archivo"
        '
        'chkLeerDeFichero
        '
        Me.chkLeerDeFichero.Location = New System.Drawing.Point(17, 10)
        Me.chkLeerDeFichero.Name = "chkLeerDeFichero"
        Me.chkLeerDeFichero.Size = New System.Drawing.Size(288, 19)
        Me.chkLeerDeFichero.TabIndex = 0
        Me.chkLeerDeFichero.Text = " Obtener Informe a partir de archivo existente"
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(612, 413)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(94, 37)
        Me.cmbCancelar.TabIndex = 13
        Me.cmbCancelar.Text = "Cancelar"
        '
        'FraMostrarDetalle
        '
        Me.FraMostrarDetalle.Controls.Add(Me.chkMostrarDetalle)
        Me.FraMostrarDetalle.Location = New System.Drawing.Point(360, 359)
        Me.FraMostrarDetalle.Name = "FraMostrarDetalle"
        Me.FraMostrarDetalle.Size = New System.Drawing.Size(350, 37)
        Me.FraMostrarDetalle.TabIndex = 10
        Me.FraMostrarDetalle.TabStop = False
        '
        'chkMostrarDetalle
        '
        Me.chkMostrarDetalle.Location = New System.Drawing.Point(16, 14)
        Me.chkMostrarDetalle.Name = "chkMostrarDetalle"
        Me.chkMostrarDetalle.Size = New System.Drawing.Size(192, 16)
        Me.chkMostrarDetalle.TabIndex = 0
        Me.chkMostrarDetalle.Text = "Mostrar Detalle"
        '
        'FrmBalancePreImpresion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(714, 457)
        Me.Controls.Add(Me.FraMostrarDetalle)
        Me.Controls.Add(Me.cmbCancelar)
        Me.Controls.Add(Me.FraVistaInforme)
        Me.Controls.Add(Me.FraCCoste)
        Me.Controls.Add(Me.FraObra)
        Me.Controls.Add(Me.FraCGestion)
        Me.Controls.Add(Me.FraInforme)
        Me.Controls.Add(Me.cmbImprimir)
        Me.Controls.Add(Me.FraAsientosNoOfi)
        Me.Controls.Add(Me.FraAñadir)
        Me.Controls.Add(Me.FraMonedas)
        Me.Controls.Add(Me.FraFecCierreApunte)
        Me.Controls.Add(Me.FraPorMesesAcumulado)
        Me.Controls.Add(Me.FraPeriodo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmBalancePreImpresion"
        Me.Text = "Balance Personalizado"
        Me.FraAsientosNoOfi.ResumeLayout(False)
        Me.FraAñadir.ResumeLayout(False)
        Me.FraMonedas.ResumeLayout(False)
        Me.FraFecCierreApunte.ResumeLayout(False)
        Me.FraPorMesesAcumulado.ResumeLayout(False)
        Me.FraPeriodo.ResumeLayout(False)
        Me.picMeses.ResumeLayout(False)
        Me.picMeses.PerformLayout()
        Me.picFechas.ResumeLayout(False)
        Me.picFechas.PerformLayout()
        Me.FraInforme.ResumeLayout(False)
        Me.FraInforme.PerformLayout()
        Me.FraCGestion.ResumeLayout(False)
        Me.FraCGestion.PerformLayout()
        CType(Me.cboCentroGestionHasta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCentroGestionDesde, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraObra.ResumeLayout(False)
        Me.FraObra.PerformLayout()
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
        Me.FraVistaInforme.ResumeLayout(False)
        Me.FraMostrarDetalle.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
End Namespace
