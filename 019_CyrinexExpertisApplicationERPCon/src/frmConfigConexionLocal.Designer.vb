<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfigConexionLocal
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblServerName = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtServerName = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDataBase = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDataBase = New Cyrinex.Expertis.Engine.UI.Label
        Me.chkUseSQL = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.txtPassword = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPassword = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtUser = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblUser = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlBotones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmConfigBD = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FrmOpciones = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkSincTarifaCompleta = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkSincArticulosTarifa = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkSincTarifaCentroGest = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.LbLFechaUltimaActualizacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaUltimaSincronizacion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ChkSincLocal = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.pnlBotones.suspendlayout()
        Me.FrmConfigBD.SuspendLayout()
        Me.FrmOpciones.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblServerName
        '
        Me.lblServerName.Location = New System.Drawing.Point(6, 26)
        Me.lblServerName.Name = "lblServerName"
        Me.lblServerName.Size = New System.Drawing.Size(56, 13)
        Me.lblServerName.TabIndex = 0
        Me.lblServerName.Text = "Servidor"
        '
        'txtServerName
        '
        Me.txtServerName.DisabledBackColor = System.Drawing.Color.White
        Me.txtServerName.Location = New System.Drawing.Point(100, 22)
        Me.txtServerName.Name = "txtServerName"
        Me.txtServerName.Size = New System.Drawing.Size(241, 21)
        Me.txtServerName.TabIndex = 1
        '
        'txtDataBase
        '
        Me.txtDataBase.DisabledBackColor = System.Drawing.Color.White
        Me.txtDataBase.Location = New System.Drawing.Point(100, 49)
        Me.txtDataBase.Name = "txtDataBase"
        Me.txtDataBase.Size = New System.Drawing.Size(241, 21)
        Me.txtDataBase.TabIndex = 2
        '
        'lblDataBase
        '
        Me.lblDataBase.Location = New System.Drawing.Point(6, 53)
        Me.lblDataBase.Name = "lblDataBase"
        Me.lblDataBase.Size = New System.Drawing.Size(90, 13)
        Me.lblDataBase.TabIndex = 2
        Me.lblDataBase.Text = "Base de Datos"
        '
        'chkUseSQL
        '
        Me.chkUseSQL.Location = New System.Drawing.Point(9, 76)
        Me.chkUseSQL.Name = "chkUseSQL"
        Me.chkUseSQL.Size = New System.Drawing.Size(169, 23)
        Me.chkUseSQL.TabIndex = 3
        Me.chkUseSQL.Text = "Autentificación SQL"
        '
        'txtPassword
        '
        Me.txtPassword.DisabledBackColor = System.Drawing.Color.White
        Me.txtPassword.Location = New System.Drawing.Point(150, 132)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(191, 21)
        Me.txtPassword.TabIndex = 5
        '
        'lblPassword
        '
        Me.lblPassword.Location = New System.Drawing.Point(29, 136)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(73, 13)
        Me.lblPassword.TabIndex = 7
        Me.lblPassword.Text = "Contraseña"
        '
        'txtUser
        '
        Me.txtUser.DisabledBackColor = System.Drawing.Color.White
        Me.txtUser.Location = New System.Drawing.Point(150, 105)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(191, 21)
        Me.txtUser.TabIndex = 4
        '
        'lblUser
        '
        Me.lblUser.Location = New System.Drawing.Point(29, 109)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(117, 13)
        Me.lblUser.TabIndex = 5
        Me.lblUser.Text = "Nombre de Usuario"
        '
        'pnlBotones
        '
        Me.pnlBotones.Controls.Add(Me.cmdCancelar)
        Me.pnlBotones.Controls.Add(Me.cmdAceptar)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Location = New System.Drawing.Point(0, 331)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(349, 43)
        Me.pnlBotones.TabIndex = 9
        '
        'cmdCancelar
        '
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(177, 6)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(88, 30)
        Me.cmdCancelar.TabIndex = 11
        Me.cmdCancelar.Text = "&Cancelar"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(83, 6)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(88, 30)
        Me.cmdAceptar.TabIndex = 10
        Me.cmdAceptar.Text = "&Aceptar"
        '
        'FrmConfigBD
        '
        Me.FrmConfigBD.Controls.Add(Me.lblServerName)
        Me.FrmConfigBD.Controls.Add(Me.txtServerName)
        Me.FrmConfigBD.Controls.Add(Me.lblDataBase)
        Me.FrmConfigBD.Controls.Add(Me.txtPassword)
        Me.FrmConfigBD.Controls.Add(Me.txtDataBase)
        Me.FrmConfigBD.Controls.Add(Me.lblPassword)
        Me.FrmConfigBD.Controls.Add(Me.chkUseSQL)
        Me.FrmConfigBD.Controls.Add(Me.txtUser)
        Me.FrmConfigBD.Controls.Add(Me.lblUser)
        Me.FrmConfigBD.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmConfigBD.Location = New System.Drawing.Point(0, 0)
        Me.FrmConfigBD.Name = "FrmConfigBD"
        Me.FrmConfigBD.Size = New System.Drawing.Size(349, 159)
        Me.FrmConfigBD.TabIndex = 0
        Me.FrmConfigBD.TabStop = False
        Me.FrmConfigBD.Text = "Datos Conexión Local / Base Datos"
        '
        'FrmOpciones
        '
        Me.FrmOpciones.Controls.Add(Me.chkSincTarifaCompleta)
        Me.FrmOpciones.Controls.Add(Me.chkSincArticulosTarifa)
        Me.FrmOpciones.Controls.Add(Me.chkSincTarifaCentroGest)
        Me.FrmOpciones.Controls.Add(Me.LbLFechaUltimaActualizacion)
        Me.FrmOpciones.Controls.Add(Me.ClbFechaUltimaSincronizacion)
        Me.FrmOpciones.Controls.Add(Me.ChkSincLocal)
        Me.FrmOpciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmOpciones.Location = New System.Drawing.Point(0, 159)
        Me.FrmOpciones.Name = "FrmOpciones"
        Me.FrmOpciones.Size = New System.Drawing.Size(349, 172)
        Me.FrmOpciones.TabIndex = 6
        Me.FrmOpciones.TabStop = False
        Me.FrmOpciones.Text = "Opciones"
        '
        'chkSincTarifaCompleta
        '
        Me.chkSincTarifaCompleta.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSincTarifaCompleta.Location = New System.Drawing.Point(9, 134)
        Me.chkSincTarifaCompleta.Name = "chkSincTarifaCompleta"
        Me.chkSincTarifaCompleta.Size = New System.Drawing.Size(317, 23)
        Me.chkSincTarifaCompleta.TabIndex = 11
        Me.chkSincTarifaCompleta.Text = "Sincronizar Tarifa Completa"
        '
        'chkSincArticulosTarifa
        '
        Me.chkSincArticulosTarifa.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSincArticulosTarifa.Location = New System.Drawing.Point(9, 105)
        Me.chkSincArticulosTarifa.Name = "chkSincArticulosTarifa"
        Me.chkSincArticulosTarifa.Size = New System.Drawing.Size(317, 23)
        Me.chkSincArticulosTarifa.TabIndex = 10
        Me.chkSincArticulosTarifa.Text = "Sincronizar Artículos de Tarifa"
        '
        'chkSincTarifaCentroGest
        '
        Me.chkSincTarifaCentroGest.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSincTarifaCentroGest.Location = New System.Drawing.Point(9, 76)
        Me.chkSincTarifaCentroGest.Name = "chkSincTarifaCentroGest"
        Me.chkSincTarifaCentroGest.Size = New System.Drawing.Size(317, 23)
        Me.chkSincTarifaCentroGest.TabIndex = 9
        Me.chkSincTarifaCentroGest.Text = "Sincronizar Tarifas del Centro de Gestión"
        '
        'LbLFechaUltimaActualizacion
        '
        Me.LbLFechaUltimaActualizacion.Location = New System.Drawing.Point(9, 51)
        Me.LbLFechaUltimaActualizacion.Name = "LbLFechaUltimaActualizacion"
        Me.LbLFechaUltimaActualizacion.Size = New System.Drawing.Size(166, 13)
        Me.LbLFechaUltimaActualizacion.TabIndex = 2
        Me.LbLFechaUltimaActualizacion.Text = "Fecha Última Sincronización"
        '
        'ClbFechaUltimaSincronizacion
        '
        Me.ClbFechaUltimaSincronizacion.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaUltimaSincronizacion.Location = New System.Drawing.Point(219, 49)
        Me.ClbFechaUltimaSincronizacion.Name = "ClbFechaUltimaSincronizacion"
        Me.ClbFechaUltimaSincronizacion.Size = New System.Drawing.Size(106, 21)
        Me.ClbFechaUltimaSincronizacion.TabIndex = 8
        '
        'ChkSincLocal
        '
        Me.ChkSincLocal.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkSincLocal.Location = New System.Drawing.Point(9, 20)
        Me.ChkSincLocal.Name = "ChkSincLocal"
        Me.ChkSincLocal.Size = New System.Drawing.Size(317, 23)
        Me.ChkSincLocal.TabIndex = 7
        Me.ChkSincLocal.Text = "Sincronizar con Base de Datos Local"
        '
        'frmConfigConexionLocal
        '
        Me.ClientSize = New System.Drawing.Size(349, 374)
        Me.Controls.Add(Me.FrmOpciones)
        Me.Controls.Add(Me.FrmConfigBD)
        Me.Controls.Add(Me.pnlBotones)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfigConexionLocal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuración de la conexión local"
        Me.pnlBotones.ResumeLayout(False)
        Me.FrmConfigBD.ResumeLayout(False)
        Me.FrmConfigBD.PerformLayout()
        Me.FrmOpciones.ResumeLayout(False)
        Me.FrmOpciones.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblServerName As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtServerName As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtDataBase As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDataBase As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents chkUseSQL As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents txtPassword As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblPassword As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtUser As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblUser As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlBotones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmConfigBD As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmOpciones As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ChkSincLocal As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents LbLFechaUltimaActualizacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaUltimaSincronizacion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents chkSincArticulosTarifa As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkSincTarifaCentroGest As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkSincTarifaCompleta As Cyrinex.Expertis.Engine.UI.CheckBox
End Class
