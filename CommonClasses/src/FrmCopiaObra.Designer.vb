<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCopiaObra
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
        Me.frmDestino = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblNDestino = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNDestino = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.frmCopiar = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkTrabajos = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkSubTrabajos = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkMateriales = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkMod = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkCentros = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkGastos = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkVarios = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkMediciones = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkCaracteristicas = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkOficios = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkRecursos = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkTareas = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkAnalitica = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.pnlBotones.SuspendLayout()
        Me.frmDestino.SuspendLayout()
        Me.frmCopiar.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBotones
        '
        Me.pnlBotones.Controls.Add(Me.btnAceptar)
        Me.pnlBotones.Controls.Add(Me.btnCancelar)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Location = New System.Drawing.Point(0, 276)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(360, 44)
        Me.pnlBotones.TabIndex = 2
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(70, 8)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(90, 28)
        Me.btnAceptar.TabIndex = 0
        Me.btnAceptar.Text = "Aceptar"
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(180, 8)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(90, 28)
        Me.btnCancelar.TabIndex = 1
        Me.btnCancelar.Text = "Cancelar"
        '
        'frmDestino
        '
        Me.frmDestino.Controls.Add(Me.lblContador)
        Me.frmDestino.Controls.Add(Me.advIDContador)
        Me.frmDestino.Controls.Add(Me.lblNDestino)
        Me.frmDestino.Controls.Add(Me.txtNDestino)
        Me.frmDestino.Dock = System.Windows.Forms.DockStyle.Top
        Me.frmDestino.Location = New System.Drawing.Point(0, 0)
        Me.frmDestino.Name = "frmDestino"
        Me.frmDestino.Size = New System.Drawing.Size(360, 76)
        Me.frmDestino.TabIndex = 0
        Me.frmDestino.TabStop = False
        Me.frmDestino.Text = "Proyecto Destino"
        '
        'lblContador
        '
        Me.lblContador.Location = New System.Drawing.Point(12, 24)
        Me.lblContador.Name = "lblContador"
        Me.lblContador.Size = New System.Drawing.Size(80, 13)
        Me.lblContador.TabIndex = 0
        Me.lblContador.Text = "Contador"
        '
        'advIDContador
        '
        Me.advIDContador.DisabledBackColor = System.Drawing.Color.White
        Me.advIDContador.EntityName = "EntidadContador"
        Me.advIDContador.SecondaryDataFields = "IDContador"
        Me.advIDContador.Location = New System.Drawing.Point(110, 20)
        Me.advIDContador.Name = "advIDContador"
        Me.advIDContador.Size = New System.Drawing.Size(110, 23)
        Me.advIDContador.TabIndex = 1
        '
        'lblNDestino
        '
        Me.lblNDestino.Location = New System.Drawing.Point(12, 50)
        Me.lblNDestino.Name = "lblNDestino"
        Me.lblNDestino.Size = New System.Drawing.Size(90, 13)
        Me.lblNDestino.TabIndex = 2
        Me.lblNDestino.Text = "Nº Proyecto"
        '
        'txtNDestino
        '
        Me.txtNDestino.MaxLength = 25
        Me.txtNDestino.Location = New System.Drawing.Point(110, 46)
        Me.txtNDestino.Name = "txtNDestino"
        Me.txtNDestino.Size = New System.Drawing.Size(110, 21)
        Me.txtNDestino.TabIndex = 3
        '
        'frmCopiar
        '
        Me.frmCopiar.Controls.Add(Me.chkTrabajos)
        Me.frmCopiar.Controls.Add(Me.chkSubTrabajos)
        Me.frmCopiar.Controls.Add(Me.chkMateriales)
        Me.frmCopiar.Controls.Add(Me.chkMod)
        Me.frmCopiar.Controls.Add(Me.chkCentros)
        Me.frmCopiar.Controls.Add(Me.chkGastos)
        Me.frmCopiar.Controls.Add(Me.chkVarios)
        Me.frmCopiar.Controls.Add(Me.chkMediciones)
        Me.frmCopiar.Controls.Add(Me.chkCaracteristicas)
        Me.frmCopiar.Controls.Add(Me.chkOficios)
        Me.frmCopiar.Controls.Add(Me.chkRecursos)
        Me.frmCopiar.Controls.Add(Me.chkTareas)
        Me.frmCopiar.Controls.Add(Me.chkAnalitica)
        Me.frmCopiar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmCopiar.Location = New System.Drawing.Point(0, 76)
        Me.frmCopiar.Name = "frmCopiar"
        Me.frmCopiar.Size = New System.Drawing.Size(360, 200)
        Me.frmCopiar.TabIndex = 1
        Me.frmCopiar.TabStop = False
        Me.frmCopiar.Text = "Copiar"
        '
        'chkTrabajos
        '
        Me.chkTrabajos.Checked = True
        Me.chkTrabajos.Location = New System.Drawing.Point(12, 20)
        Me.chkTrabajos.Name = "chkTrabajos"
        Me.chkTrabajos.Size = New System.Drawing.Size(150, 20)
        Me.chkTrabajos.TabIndex = 0
        Me.chkTrabajos.Text = "Trabajos"
        '
        'chkSubTrabajos
        '
        Me.chkSubTrabajos.Checked = True
        Me.chkSubTrabajos.Location = New System.Drawing.Point(180, 20)
        Me.chkSubTrabajos.Name = "chkSubTrabajos"
        Me.chkSubTrabajos.Size = New System.Drawing.Size(150, 20)
        Me.chkSubTrabajos.TabIndex = 1
        Me.chkSubTrabajos.Text = "SubTrabajos"
        '
        'chkMateriales
        '
        Me.chkMateriales.Checked = True
        Me.chkMateriales.Location = New System.Drawing.Point(12, 44)
        Me.chkMateriales.Name = "chkMateriales"
        Me.chkMateriales.Size = New System.Drawing.Size(150, 20)
        Me.chkMateriales.TabIndex = 2
        Me.chkMateriales.Text = "Materiales"
        '
        'chkMod
        '
        Me.chkMod.Checked = True
        Me.chkMod.Location = New System.Drawing.Point(180, 44)
        Me.chkMod.Name = "chkMod"
        Me.chkMod.Size = New System.Drawing.Size(150, 20)
        Me.chkMod.TabIndex = 3
        Me.chkMod.Text = "Mano de Obra"
        '
        'chkCentros
        '
        Me.chkCentros.Checked = True
        Me.chkCentros.Location = New System.Drawing.Point(12, 68)
        Me.chkCentros.Name = "chkCentros"
        Me.chkCentros.Size = New System.Drawing.Size(150, 20)
        Me.chkCentros.TabIndex = 4
        Me.chkCentros.Text = "Centros"
        '
        'chkGastos
        '
        Me.chkGastos.Checked = True
        Me.chkGastos.Location = New System.Drawing.Point(180, 68)
        Me.chkGastos.Name = "chkGastos"
        Me.chkGastos.Size = New System.Drawing.Size(150, 20)
        Me.chkGastos.TabIndex = 5
        Me.chkGastos.Text = "Gastos"
        '
        'chkVarios
        '
        Me.chkVarios.Checked = True
        Me.chkVarios.Location = New System.Drawing.Point(12, 92)
        Me.chkVarios.Name = "chkVarios"
        Me.chkVarios.Size = New System.Drawing.Size(150, 20)
        Me.chkVarios.TabIndex = 6
        Me.chkVarios.Text = "Varios"
        '
        'chkMediciones
        '
        Me.chkMediciones.Location = New System.Drawing.Point(180, 92)
        Me.chkMediciones.Name = "chkMediciones"
        Me.chkMediciones.Size = New System.Drawing.Size(150, 20)
        Me.chkMediciones.TabIndex = 7
        Me.chkMediciones.Text = "Mediciones"
        '
        'chkCaracteristicas
        '
        Me.chkCaracteristicas.Location = New System.Drawing.Point(12, 116)
        Me.chkCaracteristicas.Name = "chkCaracteristicas"
        Me.chkCaracteristicas.Size = New System.Drawing.Size(150, 20)
        Me.chkCaracteristicas.TabIndex = 8
        Me.chkCaracteristicas.Text = "Características"
        '
        'chkOficios
        '
        Me.chkOficios.Location = New System.Drawing.Point(180, 116)
        Me.chkOficios.Name = "chkOficios"
        Me.chkOficios.Size = New System.Drawing.Size(150, 20)
        Me.chkOficios.TabIndex = 9
        Me.chkOficios.Text = "Oficios"
        '
        'chkRecursos
        '
        Me.chkRecursos.Location = New System.Drawing.Point(12, 140)
        Me.chkRecursos.Name = "chkRecursos"
        Me.chkRecursos.Size = New System.Drawing.Size(150, 20)
        Me.chkRecursos.TabIndex = 10
        Me.chkRecursos.Text = "Recursos"
        '
        'chkTareas
        '
        Me.chkTareas.Location = New System.Drawing.Point(180, 140)
        Me.chkTareas.Name = "chkTareas"
        Me.chkTareas.Size = New System.Drawing.Size(150, 20)
        Me.chkTareas.TabIndex = 11
        Me.chkTareas.Text = "Tareas"
        '
        'chkAnalitica
        '
        Me.chkAnalitica.Location = New System.Drawing.Point(12, 164)
        Me.chkAnalitica.Name = "chkAnalitica"
        Me.chkAnalitica.Size = New System.Drawing.Size(150, 20)
        Me.chkAnalitica.TabIndex = 12
        Me.chkAnalitica.Text = "Analítica"
        '
        'FrmCopiaObra
        '
        Me.AcceptButton = Me.btnAceptar
        Me.CancelButton = Me.btnCancelar
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.ClientSize = New System.Drawing.Size(360, 320)
        Me.Controls.Add(Me.frmCopiar)
        Me.Controls.Add(Me.frmDestino)
        Me.Controls.Add(Me.pnlBotones)
        Me.Name = "FrmCopiaObra"
        Me.Text = "Copiar Proyecto"
        Me.pnlBotones.ResumeLayout(False)
        Me.frmDestino.ResumeLayout(False)
        Me.frmCopiar.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlBotones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents frmDestino As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblContador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblNDestino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtNDestino As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents frmCopiar As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents chkTrabajos As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkSubTrabajos As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkMateriales As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkMod As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkCentros As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkGastos As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkVarios As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkMediciones As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkCaracteristicas As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkOficios As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkRecursos As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkTareas As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkAnalitica As Cyrinex.Expertis.Engine.UI.CheckBox
End Class
