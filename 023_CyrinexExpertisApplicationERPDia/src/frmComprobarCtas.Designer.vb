Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmComprobarCtas
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ulblDescInforme = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.AdvEjercicio = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblEjercicio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblCuentaDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvCuentaDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvCuentaHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.CmdAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.CmdCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.SuspendLayout()
        '
        'ulblDescInforme
        '
        Me.ulblDescInforme.AutoSize = True
        Me.ulblDescInforme.Location = New System.Drawing.Point(26, 19)
        Me.ulblDescInforme.Name = "ulblDescInforme"
        Me.ulblDescInforme.Size = New System.Drawing.Size(101, 13)
        Me.ulblDescInforme.TabIndex = 0
        Me.ulblDescInforme.Text = "UnderLineLabel1"
        '
        'AdvEjercicio
        '
        Me.AdvEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.AdvEjercicio.EntityName = "EjercicioContable"
        Me.AdvEjercicio.Location = New System.Drawing.Point(137, 61)
        Me.AdvEjercicio.Name = "AdvEjercicio"
        Me.AdvEjercicio.SecondaryDataFields = "IDEjercicio"
        Me.AdvEjercicio.Size = New System.Drawing.Size(122, 23)
        Me.AdvEjercicio.TabIndex = 1
        Me.AdvEjercicio.ViewName = "tbMaestroEjercicio"
        '
        'lblEjercicio
        '
        Me.lblEjercicio.Location = New System.Drawing.Point(35, 66)
        Me.lblEjercicio.Name = "lblEjercicio"
        Me.lblEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.lblEjercicio.TabIndex = 2
        Me.lblEjercicio.Text = "Ejercicio"
        '
        'lblCuentaDesde
        '
        Me.lblCuentaDesde.Location = New System.Drawing.Point(35, 102)
        Me.lblCuentaDesde.Name = "lblCuentaDesde"
        Me.lblCuentaDesde.Size = New System.Drawing.Size(88, 13)
        Me.lblCuentaDesde.TabIndex = 5
        Me.lblCuentaDesde.Text = "Cuenta Desde"
        '
        'AdvCuentaDesde
        '
        Me.AdvCuentaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCuentaDesde.EntityName = "PlanContable"
        Me.AdvCuentaDesde.Location = New System.Drawing.Point(137, 97)
        Me.AdvCuentaDesde.Name = "AdvCuentaDesde"
        Me.AdvCuentaDesde.SecondaryDataFields = "IDCContable"
        Me.AdvCuentaDesde.Size = New System.Drawing.Size(122, 23)
        Me.AdvCuentaDesde.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(35, 141)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Cuenta Hasta"
        '
        'AdvCuentaHasta
        '
        Me.AdvCuentaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCuentaHasta.EntityName = "PlanContable"
        Me.AdvCuentaHasta.Location = New System.Drawing.Point(137, 136)
        Me.AdvCuentaHasta.Name = "AdvCuentaHasta"
        Me.AdvCuentaHasta.SecondaryDataFields = "IDCContable"
        Me.AdvCuentaHasta.Size = New System.Drawing.Size(122, 23)
        Me.AdvCuentaHasta.TabIndex = 7
        '
        'CmdAceptar
        '
        Me.CmdAceptar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.CmdAceptar.ImageIndex = 0
        Me.CmdAceptar.Location = New System.Drawing.Point(119, 204)
        Me.CmdAceptar.Name = "CmdAceptar"
        Me.CmdAceptar.Size = New System.Drawing.Size(90, 32)
        Me.CmdAceptar.TabIndex = 10
        Me.CmdAceptar.Text = "Aceptar"
        '
        'CmdCancelar
        '
        Me.CmdCancelar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.CmdCancelar.ImageIndex = 1
        Me.CmdCancelar.Location = New System.Drawing.Point(215, 204)
        Me.CmdCancelar.Name = "CmdCancelar"
        Me.CmdCancelar.Size = New System.Drawing.Size(90, 32)
        Me.CmdCancelar.TabIndex = 11
        Me.CmdCancelar.Text = "Cancelar"
        '
        'frmComprobarCtas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(310, 248)
        Me.Controls.Add(Me.CmdAceptar)
        Me.Controls.Add(Me.CmdCancelar)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.AdvCuentaHasta)
        Me.Controls.Add(Me.lblCuentaDesde)
        Me.Controls.Add(Me.AdvCuentaDesde)
        Me.Controls.Add(Me.lblEjercicio)
        Me.Controls.Add(Me.AdvEjercicio)
        Me.Controls.Add(Me.ulblDescInforme)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmComprobarCtas"
        Me.Text = "Comprobar Cuentas Balance"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ulblDescInforme As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvEjercicio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCuentaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCuentaDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCuentaHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents CmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmdCancelar As Cyrinex.Expertis.Engine.UI.Button
End Class
End Namespace
