<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPeriodos
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.pnlBotones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.frmDatos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblPreventivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDPreventivo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDescPreventivo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblActivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDActivo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDescActivo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblUltimaOT = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNROT = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.frmPlanificacion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.rbFecha = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbContador = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.chkObligatorio = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkPlanificar = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblCriterio = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboCriterio = New System.Windows.Forms.ComboBox
        Me.frmPorFecha = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblFechaIni = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaIni = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaFin = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaFin = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblPeriodo = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxPeriodo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.cboTipoPeriodo = New System.Windows.Forms.ComboBox
        Me.lblExcluidos = New Cyrinex.Expertis.Engine.UI.Label
        Me.chkLunes = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkMartes = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkMiercoles = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkJueves = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkViernes = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkSabado = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkDomingo = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.frmPorContador = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblContadorPrev = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtContadorPrev = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblIntervalo = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxIntervalo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblPeriodoMin = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxPeriodoMin = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblPeriodoMax = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxPeriodoMax = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.pnlBotones.SuspendLayout()
        Me.frmDatos.SuspendLayout()
        Me.frmPlanificacion.SuspendLayout()
        Me.frmPorFecha.SuspendLayout()
        Me.frmPorContador.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBotones
        '
        Me.pnlBotones.Controls.Add(Me.btnAceptar)
        Me.pnlBotones.Controls.Add(Me.btnCancelar)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Location = New System.Drawing.Point(0, 414)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(500, 44)
        Me.pnlBotones.TabIndex = 3
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(150, 8)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(90, 28)
        Me.btnAceptar.TabIndex = 0
        Me.btnAceptar.Text = "Aceptar"
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(260, 8)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(90, 28)
        Me.btnCancelar.TabIndex = 1
        Me.btnCancelar.Text = "Cancelar"
        '
        'frmDatos
        '
        Me.frmDatos.Controls.Add(Me.lblPreventivo)
        Me.frmDatos.Controls.Add(Me.txtIDPreventivo)
        Me.frmDatos.Controls.Add(Me.lblDescPreventivo)
        Me.frmDatos.Controls.Add(Me.lblActivo)
        Me.frmDatos.Controls.Add(Me.txtIDActivo)
        Me.frmDatos.Controls.Add(Me.lblDescActivo)
        Me.frmDatos.Controls.Add(Me.lblUltimaOT)
        Me.frmDatos.Controls.Add(Me.lblNROT)
        Me.frmDatos.Dock = System.Windows.Forms.DockStyle.Top
        Me.frmDatos.Location = New System.Drawing.Point(0, 0)
        Me.frmDatos.Name = "frmDatos"
        Me.frmDatos.Size = New System.Drawing.Size(500, 104)
        Me.frmDatos.TabIndex = 0
        Me.frmDatos.TabStop = False
        Me.frmDatos.Text = "Preventivo"
        '
        'lblPreventivo
        '
        Me.lblPreventivo.Location = New System.Drawing.Point(10, 22)
        Me.lblPreventivo.Name = "lblPreventivo"
        Me.lblPreventivo.Size = New System.Drawing.Size(95, 13)
        Me.lblPreventivo.TabIndex = 0
        Me.lblPreventivo.Text = "Preventivo"
        '
        'txtIDPreventivo
        '
        Me.txtIDPreventivo.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDPreventivo.Enabled = False
        Me.txtIDPreventivo.Location = New System.Drawing.Point(108, 18)
        Me.txtIDPreventivo.Name = "txtIDPreventivo"
        Me.txtIDPreventivo.Size = New System.Drawing.Size(100, 21)
        Me.txtIDPreventivo.TabIndex = 1
        '
        'lblDescPreventivo
        '
        Me.lblDescPreventivo.Location = New System.Drawing.Point(214, 18)
        Me.lblDescPreventivo.Name = "lblDescPreventivo"
        Me.lblDescPreventivo.Size = New System.Drawing.Size(276, 21)
        Me.lblDescPreventivo.TabIndex = 2
        '
        'lblActivo
        '
        Me.lblActivo.Location = New System.Drawing.Point(10, 48)
        Me.lblActivo.Name = "lblActivo"
        Me.lblActivo.Size = New System.Drawing.Size(95, 13)
        Me.lblActivo.TabIndex = 3
        Me.lblActivo.Text = "Activo"
        '
        'txtIDActivo
        '
        Me.txtIDActivo.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDActivo.Enabled = False
        Me.txtIDActivo.Location = New System.Drawing.Point(108, 44)
        Me.txtIDActivo.Name = "txtIDActivo"
        Me.txtIDActivo.Size = New System.Drawing.Size(100, 21)
        Me.txtIDActivo.TabIndex = 4
        '
        'lblDescActivo
        '
        Me.lblDescActivo.Location = New System.Drawing.Point(214, 44)
        Me.lblDescActivo.Name = "lblDescActivo"
        Me.lblDescActivo.Size = New System.Drawing.Size(276, 21)
        Me.lblDescActivo.TabIndex = 5
        '
        'lblUltimaOT
        '
        Me.lblUltimaOT.Location = New System.Drawing.Point(10, 74)
        Me.lblUltimaOT.Name = "lblUltimaOT"
        Me.lblUltimaOT.Size = New System.Drawing.Size(95, 13)
        Me.lblUltimaOT.TabIndex = 6
        Me.lblUltimaOT.Text = "Última OT"
        '
        'lblNROT
        '
        Me.lblNROT.Location = New System.Drawing.Point(108, 70)
        Me.lblNROT.Name = "lblNROT"
        Me.lblNROT.Size = New System.Drawing.Size(100, 21)
        Me.lblNROT.TabIndex = 7
        '
        'frmPlanificacion
        '
        Me.frmPlanificacion.Controls.Add(Me.rbFecha)
        Me.frmPlanificacion.Controls.Add(Me.rbContador)
        Me.frmPlanificacion.Controls.Add(Me.chkObligatorio)
        Me.frmPlanificacion.Controls.Add(Me.chkPlanificar)
        Me.frmPlanificacion.Controls.Add(Me.lblCriterio)
        Me.frmPlanificacion.Controls.Add(Me.cboCriterio)
        Me.frmPlanificacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.frmPlanificacion.Location = New System.Drawing.Point(0, 104)
        Me.frmPlanificacion.Name = "frmPlanificacion"
        Me.frmPlanificacion.Size = New System.Drawing.Size(500, 74)
        Me.frmPlanificacion.TabIndex = 1
        Me.frmPlanificacion.TabStop = False
        Me.frmPlanificacion.Text = "Planificación"
        '
        'rbFecha
        '
        Me.rbFecha.Location = New System.Drawing.Point(12, 20)
        Me.rbFecha.Name = "rbFecha"
        Me.rbFecha.Size = New System.Drawing.Size(110, 20)
        Me.rbFecha.TabIndex = 0
        Me.rbFecha.Text = "Por Fecha"
        '
        'rbContador
        '
        Me.rbContador.Location = New System.Drawing.Point(130, 20)
        Me.rbContador.Name = "rbContador"
        Me.rbContador.Size = New System.Drawing.Size(110, 20)
        Me.rbContador.TabIndex = 1
        Me.rbContador.Text = "Por Contador"
        '
        'chkObligatorio
        '
        Me.chkObligatorio.Location = New System.Drawing.Point(250, 20)
        Me.chkObligatorio.Name = "chkObligatorio"
        Me.chkObligatorio.Size = New System.Drawing.Size(110, 20)
        Me.chkObligatorio.TabIndex = 2
        Me.chkObligatorio.Text = "Obligatorio"
        '
        'chkPlanificar
        '
        Me.chkPlanificar.Location = New System.Drawing.Point(370, 20)
        Me.chkPlanificar.Name = "chkPlanificar"
        Me.chkPlanificar.Size = New System.Drawing.Size(110, 20)
        Me.chkPlanificar.TabIndex = 3
        Me.chkPlanificar.Text = "Planificar"
        '
        'lblCriterio
        '
        Me.lblCriterio.Location = New System.Drawing.Point(12, 48)
        Me.lblCriterio.Name = "lblCriterio"
        Me.lblCriterio.Size = New System.Drawing.Size(95, 13)
        Me.lblCriterio.TabIndex = 4
        Me.lblCriterio.Text = "Criterio"
        '
        'cboCriterio
        '
        Me.cboCriterio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCriterio.Location = New System.Drawing.Point(108, 44)
        Me.cboCriterio.Name = "cboCriterio"
        Me.cboCriterio.Size = New System.Drawing.Size(200, 21)
        Me.cboCriterio.TabIndex = 5
        '
        'frmPorFecha
        '
        Me.frmPorFecha.Controls.Add(Me.lblFechaIni)
        Me.frmPorFecha.Controls.Add(Me.clbFechaIni)
        Me.frmPorFecha.Controls.Add(Me.lblFechaFin)
        Me.frmPorFecha.Controls.Add(Me.clbFechaFin)
        Me.frmPorFecha.Controls.Add(Me.lblPeriodo)
        Me.frmPorFecha.Controls.Add(Me.ntxPeriodo)
        Me.frmPorFecha.Controls.Add(Me.cboTipoPeriodo)
        Me.frmPorFecha.Controls.Add(Me.lblExcluidos)
        Me.frmPorFecha.Controls.Add(Me.chkLunes)
        Me.frmPorFecha.Controls.Add(Me.chkMartes)
        Me.frmPorFecha.Controls.Add(Me.chkMiercoles)
        Me.frmPorFecha.Controls.Add(Me.chkJueves)
        Me.frmPorFecha.Controls.Add(Me.chkViernes)
        Me.frmPorFecha.Controls.Add(Me.chkSabado)
        Me.frmPorFecha.Controls.Add(Me.chkDomingo)
        Me.frmPorFecha.Dock = System.Windows.Forms.DockStyle.Top
        Me.frmPorFecha.Location = New System.Drawing.Point(0, 178)
        Me.frmPorFecha.Name = "frmPorFecha"
        Me.frmPorFecha.Size = New System.Drawing.Size(500, 132)
        Me.frmPorFecha.TabIndex = 2
        Me.frmPorFecha.TabStop = False
        Me.frmPorFecha.Text = "Por Fecha"
        '
        'lblFechaIni
        '
        Me.lblFechaIni.Location = New System.Drawing.Point(12, 24)
        Me.lblFechaIni.Name = "lblFechaIni"
        Me.lblFechaIni.Size = New System.Drawing.Size(95, 13)
        Me.lblFechaIni.TabIndex = 0
        Me.lblFechaIni.Text = "Fecha Inicio"
        '
        'clbFechaIni
        '
        Me.clbFechaIni.Location = New System.Drawing.Point(108, 20)
        Me.clbFechaIni.Name = "clbFechaIni"
        Me.clbFechaIni.Size = New System.Drawing.Size(110, 21)
        Me.clbFechaIni.TabIndex = 1
        '
        'lblFechaFin
        '
        Me.lblFechaFin.Location = New System.Drawing.Point(240, 24)
        Me.lblFechaFin.Name = "lblFechaFin"
        Me.lblFechaFin.Size = New System.Drawing.Size(80, 13)
        Me.lblFechaFin.TabIndex = 2
        Me.lblFechaFin.Text = "Fecha Fin"
        '
        'clbFechaFin
        '
        Me.clbFechaFin.Location = New System.Drawing.Point(326, 20)
        Me.clbFechaFin.Name = "clbFechaFin"
        Me.clbFechaFin.Size = New System.Drawing.Size(110, 21)
        Me.clbFechaFin.TabIndex = 3
        '
        'lblPeriodo
        '
        Me.lblPeriodo.Location = New System.Drawing.Point(12, 52)
        Me.lblPeriodo.Name = "lblPeriodo"
        Me.lblPeriodo.Size = New System.Drawing.Size(95, 13)
        Me.lblPeriodo.TabIndex = 4
        Me.lblPeriodo.Text = "Cada"
        '
        'ntxPeriodo
        '
        Me.ntxPeriodo.Location = New System.Drawing.Point(108, 48)
        Me.ntxPeriodo.Name = "ntxPeriodo"
        Me.ntxPeriodo.Size = New System.Drawing.Size(80, 21)
        Me.ntxPeriodo.TabIndex = 5
        '
        'cboTipoPeriodo
        '
        Me.cboTipoPeriodo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoPeriodo.Location = New System.Drawing.Point(196, 48)
        Me.cboTipoPeriodo.Name = "cboTipoPeriodo"
        Me.cboTipoPeriodo.Size = New System.Drawing.Size(120, 21)
        Me.cboTipoPeriodo.TabIndex = 6
        '
        'lblExcluidos
        '
        Me.lblExcluidos.Location = New System.Drawing.Point(12, 82)
        Me.lblExcluidos.Name = "lblExcluidos"
        Me.lblExcluidos.Size = New System.Drawing.Size(95, 13)
        Me.lblExcluidos.TabIndex = 7
        Me.lblExcluidos.Text = "Días excluidos"
        '
        'chkLunes
        '
        Me.chkLunes.Location = New System.Drawing.Point(108, 76)
        Me.chkLunes.Name = "chkLunes"
        Me.chkLunes.Size = New System.Drawing.Size(70, 20)
        Me.chkLunes.TabIndex = 8
        Me.chkLunes.Text = "Lunes"
        '
        'chkMartes
        '
        Me.chkMartes.Location = New System.Drawing.Point(180, 76)
        Me.chkMartes.Name = "chkMartes"
        Me.chkMartes.Size = New System.Drawing.Size(70, 20)
        Me.chkMartes.TabIndex = 9
        Me.chkMartes.Text = "Martes"
        '
        'chkMiercoles
        '
        Me.chkMiercoles.Location = New System.Drawing.Point(252, 76)
        Me.chkMiercoles.Name = "chkMiercoles"
        Me.chkMiercoles.Size = New System.Drawing.Size(80, 20)
        Me.chkMiercoles.TabIndex = 10
        Me.chkMiercoles.Text = "Miércoles"
        '
        'chkJueves
        '
        Me.chkJueves.Location = New System.Drawing.Point(334, 76)
        Me.chkJueves.Name = "chkJueves"
        Me.chkJueves.Size = New System.Drawing.Size(70, 20)
        Me.chkJueves.TabIndex = 11
        Me.chkJueves.Text = "Jueves"
        '
        'chkViernes
        '
        Me.chkViernes.Location = New System.Drawing.Point(108, 100)
        Me.chkViernes.Name = "chkViernes"
        Me.chkViernes.Size = New System.Drawing.Size(70, 20)
        Me.chkViernes.TabIndex = 12
        Me.chkViernes.Text = "Viernes"
        '
        'chkSabado
        '
        Me.chkSabado.Location = New System.Drawing.Point(180, 100)
        Me.chkSabado.Name = "chkSabado"
        Me.chkSabado.Size = New System.Drawing.Size(70, 20)
        Me.chkSabado.TabIndex = 13
        Me.chkSabado.Text = "Sábado"
        '
        'chkDomingo
        '
        Me.chkDomingo.Location = New System.Drawing.Point(252, 100)
        Me.chkDomingo.Name = "chkDomingo"
        Me.chkDomingo.Size = New System.Drawing.Size(80, 20)
        Me.chkDomingo.TabIndex = 14
        Me.chkDomingo.Text = "Domingo"
        '
        'frmPorContador
        '
        Me.frmPorContador.Controls.Add(Me.lblContadorPrev)
        Me.frmPorContador.Controls.Add(Me.txtContadorPrev)
        Me.frmPorContador.Controls.Add(Me.lblIntervalo)
        Me.frmPorContador.Controls.Add(Me.ntxIntervalo)
        Me.frmPorContador.Controls.Add(Me.lblPeriodoMin)
        Me.frmPorContador.Controls.Add(Me.ntxPeriodoMin)
        Me.frmPorContador.Controls.Add(Me.lblPeriodoMax)
        Me.frmPorContador.Controls.Add(Me.ntxPeriodoMax)
        Me.frmPorContador.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmPorContador.Location = New System.Drawing.Point(0, 310)
        Me.frmPorContador.Name = "frmPorContador"
        Me.frmPorContador.Size = New System.Drawing.Size(500, 104)
        Me.frmPorContador.TabIndex = 3
        Me.frmPorContador.TabStop = False
        Me.frmPorContador.Text = "Por Contador"
        '
        'lblContadorPrev
        '
        Me.lblContadorPrev.Location = New System.Drawing.Point(12, 24)
        Me.lblContadorPrev.Name = "lblContadorPrev"
        Me.lblContadorPrev.Size = New System.Drawing.Size(95, 13)
        Me.lblContadorPrev.TabIndex = 0
        Me.lblContadorPrev.Text = "Contador"
        '
        'txtContadorPrev
        '
        Me.txtContadorPrev.Location = New System.Drawing.Point(108, 20)
        Me.txtContadorPrev.Name = "txtContadorPrev"
        Me.txtContadorPrev.Size = New System.Drawing.Size(120, 21)
        Me.txtContadorPrev.TabIndex = 1
        '
        'lblIntervalo
        '
        Me.lblIntervalo.Location = New System.Drawing.Point(240, 24)
        Me.lblIntervalo.Name = "lblIntervalo"
        Me.lblIntervalo.Size = New System.Drawing.Size(80, 13)
        Me.lblIntervalo.TabIndex = 2
        Me.lblIntervalo.Text = "Intervalo"
        '
        'ntxIntervalo
        '
        Me.ntxIntervalo.Location = New System.Drawing.Point(326, 20)
        Me.ntxIntervalo.Name = "ntxIntervalo"
        Me.ntxIntervalo.Size = New System.Drawing.Size(80, 21)
        Me.ntxIntervalo.TabIndex = 3
        '
        'lblPeriodoMin
        '
        Me.lblPeriodoMin.Location = New System.Drawing.Point(12, 52)
        Me.lblPeriodoMin.Name = "lblPeriodoMin"
        Me.lblPeriodoMin.Size = New System.Drawing.Size(95, 13)
        Me.lblPeriodoMin.TabIndex = 4
        Me.lblPeriodoMin.Text = "Periodo Mínimo"
        '
        'ntxPeriodoMin
        '
        Me.ntxPeriodoMin.Location = New System.Drawing.Point(108, 48)
        Me.ntxPeriodoMin.Name = "ntxPeriodoMin"
        Me.ntxPeriodoMin.Size = New System.Drawing.Size(80, 21)
        Me.ntxPeriodoMin.TabIndex = 5
        '
        'lblPeriodoMax
        '
        Me.lblPeriodoMax.Location = New System.Drawing.Point(240, 52)
        Me.lblPeriodoMax.Name = "lblPeriodoMax"
        Me.lblPeriodoMax.Size = New System.Drawing.Size(85, 13)
        Me.lblPeriodoMax.TabIndex = 6
        Me.lblPeriodoMax.Text = "Periodo Máximo"
        '
        'ntxPeriodoMax
        '
        Me.ntxPeriodoMax.Location = New System.Drawing.Point(326, 48)
        Me.ntxPeriodoMax.Name = "ntxPeriodoMax"
        Me.ntxPeriodoMax.Size = New System.Drawing.Size(80, 21)
        Me.ntxPeriodoMax.TabIndex = 7
        '
        'FrmPeriodos
        '
        Me.AcceptButton = Me.btnAceptar
        Me.CancelButton = Me.btnCancelar
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.ClientSize = New System.Drawing.Size(500, 458)
        Me.Controls.Add(Me.frmPorContador)
        Me.Controls.Add(Me.frmPorFecha)
        Me.Controls.Add(Me.frmPlanificacion)
        Me.Controls.Add(Me.frmDatos)
        Me.Controls.Add(Me.pnlBotones)
        Me.Name = "FrmPeriodos"
        Me.Text = "Periodos"
        Me.pnlBotones.ResumeLayout(False)
        Me.frmDatos.ResumeLayout(False)
        Me.frmPlanificacion.ResumeLayout(False)
        Me.frmPorFecha.ResumeLayout(False)
        Me.frmPorContador.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlBotones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents frmDatos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblPreventivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDPreventivo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDescPreventivo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblActivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDActivo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDescActivo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblUltimaOT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblNROT As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents frmPlanificacion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents rbFecha As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbContador As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents chkObligatorio As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkPlanificar As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents lblCriterio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboCriterio As System.Windows.Forms.ComboBox
    Friend WithEvents frmPorFecha As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblFechaIni As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaIni As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaFin As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaFin As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblPeriodo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxPeriodo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents cboTipoPeriodo As System.Windows.Forms.ComboBox
    Friend WithEvents lblExcluidos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents chkLunes As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkMartes As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkMiercoles As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkJueves As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkViernes As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkSabado As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkDomingo As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents frmPorContador As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblContadorPrev As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtContadorPrev As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblIntervalo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxIntervalo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblPeriodoMin As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxPeriodoMin As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblPeriodoMax As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxPeriodoMax As Cyrinex.Expertis.Engine.UI.NumericTextBox
End Class
