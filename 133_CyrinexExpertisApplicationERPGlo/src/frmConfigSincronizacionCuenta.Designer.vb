<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmConfigSincronizacionCuenta
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents pnlBotones As Cyrinex.Expertis.Engine.UI.Panel

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlBotones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FraActividades = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblWarning = New Cyrinex.Expertis.Engine.UI.Label
        Me.optNoSincronizarActividad = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.optActividadesCuenta = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.optActividadesOperario = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.FraPersonasContacto = New Cyrinex.Expertis.Engine.UI.Frame
        Me.optNoSincronizarPersonas = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.optPersonasContactoCuenta = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.optPersonasContacto = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.pnlBotones.suspendlayout()
        Me.FraActividades.SuspendLayout()
        Me.FraPersonasContacto.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBotones
        '
        Me.pnlBotones.Controls.Add(Me.cmdCancelar)
        Me.pnlBotones.Controls.Add(Me.cmdAceptar)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Location = New System.Drawing.Point(5, 224)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(385, 37)
        Me.pnlBotones.TabIndex = 2
        '
        'cmdCancelar
        '
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(195, 4)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(82, 29)
        Me.cmdCancelar.TabIndex = 3
        Me.cmdCancelar.Text = "Cancelar"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(108, 4)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(82, 29)
        Me.cmdAceptar.TabIndex = 2
        Me.cmdAceptar.Text = "Aceptar"
        '
        'FraActividades
        '
        Me.FraActividades.Controls.Add(Me.optNoSincronizarActividad)
        Me.FraActividades.Controls.Add(Me.optActividadesCuenta)
        Me.FraActividades.Controls.Add(Me.optActividadesOperario)
        Me.FraActividades.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraActividades.Location = New System.Drawing.Point(5, 5)
        Me.FraActividades.Name = "FraActividades"
        Me.FraActividades.Size = New System.Drawing.Size(385, 93)
        Me.FraActividades.TabIndex = 0
        Me.FraActividades.TabStop = False
        Me.FraActividades.Text = "Sincronizar Actividades"
        '
        'LblWarning
        '
        Me.LblWarning.Location = New System.Drawing.Point(23, 204)
        Me.LblWarning.Name = "LblWarning"
        Me.LblWarning.Size = New System.Drawing.Size(362, 13)
        Me.LblWarning.TabIndex = 4
        Me.LblWarning.Text = "*** La sincronización automática de actividades está activada"
        Me.LblWarning.Visible = False
        '
        'optNoSincronizarActividad
        '
        Me.optNoSincronizarActividad.Checked = True
        Me.optNoSincronizarActividad.Location = New System.Drawing.Point(21, 66)
        Me.optNoSincronizarActividad.Name = "optNoSincronizarActividad"
        Me.optNoSincronizarActividad.Size = New System.Drawing.Size(361, 23)
        Me.optNoSincronizarActividad.TabIndex = 3
        Me.optNoSincronizarActividad.TabStop = True
        Me.optNoSincronizarActividad.Text = "No Sincronizar"
        '
        'optActividadesCuenta
        '
        Me.optActividadesCuenta.Location = New System.Drawing.Point(22, 43)
        Me.optActividadesCuenta.Name = "optActividadesCuenta"
        Me.optActividadesCuenta.Size = New System.Drawing.Size(295, 23)
        Me.optActividadesCuenta.TabIndex = 1
        Me.optActividadesCuenta.Text = "Sincronizar las actividades de la cuenta actual"
        '
        'optActividadesOperario
        '
        Me.optActividadesOperario.Location = New System.Drawing.Point(22, 20)
        Me.optActividadesOperario.Name = "optActividadesOperario"
        Me.optActividadesOperario.Size = New System.Drawing.Size(295, 23)
        Me.optActividadesOperario.TabIndex = 0
        Me.optActividadesOperario.Text = "Sincronizar todas las actividades"
        '
        'FraPersonasContacto
        '
        Me.FraPersonasContacto.Controls.Add(Me.optNoSincronizarPersonas)
        Me.FraPersonasContacto.Controls.Add(Me.optPersonasContactoCuenta)
        Me.FraPersonasContacto.Controls.Add(Me.optPersonasContacto)
        Me.FraPersonasContacto.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraPersonasContacto.Location = New System.Drawing.Point(5, 98)
        Me.FraPersonasContacto.Name = "FraPersonasContacto"
        Me.FraPersonasContacto.Size = New System.Drawing.Size(385, 103)
        Me.FraPersonasContacto.TabIndex = 1
        Me.FraPersonasContacto.TabStop = False
        Me.FraPersonasContacto.Text = "Sincronizar Personas de Contacto"
        '
        'optNoSincronizarPersonas
        '
        Me.optNoSincronizarPersonas.Checked = True
        Me.optNoSincronizarPersonas.Location = New System.Drawing.Point(21, 66)
        Me.optNoSincronizarPersonas.Name = "optNoSincronizarPersonas"
        Me.optNoSincronizarPersonas.Size = New System.Drawing.Size(361, 23)
        Me.optNoSincronizarPersonas.TabIndex = 2
        Me.optNoSincronizarPersonas.TabStop = True
        Me.optNoSincronizarPersonas.Text = "No Sincronizar"
        '
        'optPersonasContactoCuenta
        '
        Me.optPersonasContactoCuenta.Location = New System.Drawing.Point(21, 43)
        Me.optPersonasContactoCuenta.Name = "optPersonasContactoCuenta"
        Me.optPersonasContactoCuenta.Size = New System.Drawing.Size(361, 23)
        Me.optPersonasContactoCuenta.TabIndex = 1
        Me.optPersonasContactoCuenta.Text = "Sincronizar las personas de contacto de la cuenta actual"
        '
        'optPersonasContacto
        '
        Me.optPersonasContacto.Location = New System.Drawing.Point(21, 20)
        Me.optPersonasContacto.Name = "optPersonasContacto"
        Me.optPersonasContacto.Size = New System.Drawing.Size(295, 23)
        Me.optPersonasContacto.TabIndex = 0
        Me.optPersonasContacto.Text = "Sincronizar todas las personas de contacto"
        '
        'frmConfigSincronizacionCuenta
        '
        Me.ClientSize = New System.Drawing.Size(395, 266)
        Me.Controls.Add(Me.LblWarning)
        Me.Controls.Add(Me.FraPersonasContacto)
        Me.Controls.Add(Me.FraActividades)
        Me.Controls.Add(Me.pnlBotones)
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfigSincronizacionCuenta"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Text = "Sincronización de Actividades y Personas de Contacto"
        Me.pnlBotones.ResumeLayout(False)
        Me.FraActividades.ResumeLayout(False)
        Me.FraPersonasContacto.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FraActividades As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents optActividadesOperario As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents optActividadesCuenta As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents FraPersonasContacto As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents optPersonasContactoCuenta As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents optPersonasContacto As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents optNoSincronizarActividad As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents optNoSincronizarPersonas As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents LblWarning As Cyrinex.Expertis.Engine.UI.Label
End Class
