Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Class frmOperacionesCContables
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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

    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblcfwiCuentaHasta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiCuentaHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblcfwiCuentaDesde As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiCuentaDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiCuentaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiCuentaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiDesdeEjercicio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiDesdeEjercicio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiDesdeEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiSobreescribir As Cyrinex.Expertis.Engine.UI.CheckBox
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.lblcfwiCuentaHasta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiCuentaHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcfwiCuentaDesde = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiCuentaDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiCuentaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiCuentaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiDesdeEjercicio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiDesdeEjercicio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiDesdeEjercicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiSobreescribir = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.SuspendLayout()
        '
        'cmdAceptar
        '
        Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmdAceptar.Location = New System.Drawing.Point(256, 105)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(81, 27)
        Me.cmdAceptar.TabIndex = 4
        Me.cmdAceptar.Text = "Aceptar"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancelar.Location = New System.Drawing.Point(344, 105)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(81, 27)
        Me.cmdCancelar.TabIndex = 5
        Me.cmdCancelar.Text = "Cancelar"
        '
        'lblcfwiCuentaHasta
        '
        Me.lblcfwiCuentaHasta.Location = New System.Drawing.Point(208, 58)
        Me.lblcfwiCuentaHasta.Name = "lblcfwiCuentaHasta"
        Me.lblcfwiCuentaHasta.Size = New System.Drawing.Size(216, 21)
        Me.lblcfwiCuentaHasta.TabIndex = 8
        '
        'fwiCuentaHasta
        '
        Me.fwiCuentaHasta.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCContable", Me.lblcfwiCuentaHasta)})
        Me.fwiCuentaHasta.EntityName = "PlanContable"
        Me.fwiCuentaHasta.Location = New System.Drawing.Point(104, 58)
        Me.fwiCuentaHasta.Name = "fwiCuentaHasta"
        Me.fwiCuentaHasta.SecondaryDataFields = "IDCContable"
        Me.fwiCuentaHasta.Size = New System.Drawing.Size(104, 21)
        Me.fwiCuentaHasta.TabIndex = 2
        Me.fwiCuentaHasta.ViewName = "tbPlanContable"
        '
        'lblcfwiCuentaDesde
        '
        Me.lblcfwiCuentaDesde.Location = New System.Drawing.Point(208, 33)
        Me.lblcfwiCuentaDesde.Name = "lblcfwiCuentaDesde"
        Me.lblcfwiCuentaDesde.Size = New System.Drawing.Size(216, 21)
        Me.lblcfwiCuentaDesde.TabIndex = 9
        '
        'fwiCuentaDesde
        '
        Me.fwiCuentaDesde.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCContable", Me.lblcfwiCuentaDesde)})
        Me.fwiCuentaDesde.EntityName = "PlanContable"
        Me.fwiCuentaDesde.Location = New System.Drawing.Point(104, 33)
        Me.fwiCuentaDesde.Name = "fwiCuentaDesde"
        Me.fwiCuentaDesde.SecondaryDataFields = "IDCContable"
        Me.fwiCuentaDesde.Size = New System.Drawing.Size(104, 21)
        Me.fwiCuentaDesde.TabIndex = 1
        Me.fwiCuentaDesde.ViewName = "tbPlanContable"
        '
        'lblfwiCuentaDesde
        '
        Me.lblfwiCuentaDesde.Location = New System.Drawing.Point(12, 33)
        Me.lblfwiCuentaDesde.Name = "lblfwiCuentaDesde"
        Me.lblfwiCuentaDesde.Size = New System.Drawing.Size(84, 17)
        Me.lblfwiCuentaDesde.TabIndex = 10
        Me.lblfwiCuentaDesde.Text = "Cuenta Desde"
        '
        'lblfwiCuentaHasta
        '
        Me.lblfwiCuentaHasta.Location = New System.Drawing.Point(12, 58)
        Me.lblfwiCuentaHasta.Name = "lblfwiCuentaHasta"
        Me.lblfwiCuentaHasta.Size = New System.Drawing.Size(81, 17)
        Me.lblfwiCuentaHasta.TabIndex = 11
        Me.lblfwiCuentaHasta.Text = "Cuenta Hasta"
        '
        'lblcfwiDesdeEjercicio
        '
        Me.lblcfwiDesdeEjercicio.Location = New System.Drawing.Point(208, 8)
        Me.lblcfwiDesdeEjercicio.Name = "lblcfwiDesdeEjercicio"
        Me.lblcfwiDesdeEjercicio.Size = New System.Drawing.Size(216, 21)
        Me.lblcfwiDesdeEjercicio.TabIndex = 13
        '
        'fwiDesdeEjercicio
        '
        Me.fwiDesdeEjercicio.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEjercicio", Me.lblcfwiDesdeEjercicio)})
        Me.fwiDesdeEjercicio.EntityName = "EjercicioContable"
        Me.fwiDesdeEjercicio.Location = New System.Drawing.Point(104, 8)
        Me.fwiDesdeEjercicio.Name = "fwiDesdeEjercicio"
        Me.fwiDesdeEjercicio.SecondaryDataFields = "IDEjercicio"
        Me.fwiDesdeEjercicio.Size = New System.Drawing.Size(104, 21)
        Me.fwiDesdeEjercicio.TabIndex = 0
        Me.fwiDesdeEjercicio.ViewName = "tbMaestroEjercicio"
        '
        'lblfwiDesdeEjercicio
        '
        Me.lblfwiDesdeEjercicio.Location = New System.Drawing.Point(12, 8)
        Me.lblfwiDesdeEjercicio.Name = "lblfwiDesdeEjercicio"
        Me.lblfwiDesdeEjercicio.Size = New System.Drawing.Size(91, 17)
        Me.lblfwiDesdeEjercicio.TabIndex = 14
        Me.lblfwiDesdeEjercicio.Text = "Desde Ejercicio"
        '
        'fwiSobreescribir
        '
        Me.fwiSobreescribir.Location = New System.Drawing.Point(12, 84)
        Me.fwiSobreescribir.Name = "fwiSobreescribir"
        Me.fwiSobreescribir.Size = New System.Drawing.Size(288, 19)
        Me.fwiSobreescribir.TabIndex = 3
        Me.fwiSobreescribir.Text = "Sobreescribir cuentas si ya existen"
        '
        'frmOperacionesCContables
        '
        Me.AcceptButton = Me.cmdAceptar
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.cmdCancelar
        Me.ClientSize = New System.Drawing.Size(432, 135)
        Me.Controls.Add(Me.fwiSobreescribir)
        Me.Controls.Add(Me.lblfwiDesdeEjercicio)
        Me.Controls.Add(Me.lblfwiCuentaHasta)
        Me.Controls.Add(Me.lblfwiCuentaDesde)
        Me.Controls.Add(Me.lblcfwiDesdeEjercicio)
        Me.Controls.Add(Me.fwiDesdeEjercicio)
        Me.Controls.Add(Me.lblcfwiCuentaHasta)
        Me.Controls.Add(Me.fwiCuentaHasta)
        Me.Controls.Add(Me.lblcfwiCuentaDesde)
        Me.Controls.Add(Me.fwiCuentaDesde)
        Me.Controls.Add(Me.cmdAceptar)
        Me.Controls.Add(Me.cmdCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOperacionesCContables"
        Me.Text = "frmOperacionesCContables"
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
