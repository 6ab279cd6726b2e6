Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class FrmEmpresaExportacion
        Inherits Cyrinex.Expertis.Engine.UI.FormBase

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        Private components As System.ComponentModel.IContainer

        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.lblEjercicio = New Cyrinex.Expertis.Engine.UI.Label
            Me.txtEjercicio = New Cyrinex.Expertis.Engine.UI.TextBox
            Me.lblEmpresa = New Cyrinex.Expertis.Engine.UI.Label
            Me.txtEmpresa = New Cyrinex.Expertis.Engine.UI.TextBox
            Me.chkBorrar = New Cyrinex.Expertis.Engine.UI.CheckBox
            Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
            Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
            Me.SuspendLayout()
            Me.lblEjercicio.Location = New System.Drawing.Point(12, 15)
            Me.lblEjercicio.Name = "lblEjercicio"
            Me.lblEjercicio.Size = New System.Drawing.Size(80, 20)
            Me.lblEjercicio.Text = "Ejercicio"
            Me.txtEjercicio.Location = New System.Drawing.Point(100, 12)
            Me.txtEjercicio.Name = "txtEjercicio"
            Me.txtEjercicio.Size = New System.Drawing.Size(120, 21)
            Me.txtEjercicio.TabIndex = 0
            Me.lblEmpresa.Location = New System.Drawing.Point(12, 42)
            Me.lblEmpresa.Name = "lblEmpresa"
            Me.lblEmpresa.Size = New System.Drawing.Size(80, 20)
            Me.lblEmpresa.Text = "Empresa"
            Me.txtEmpresa.Location = New System.Drawing.Point(100, 39)
            Me.txtEmpresa.Name = "txtEmpresa"
            Me.txtEmpresa.Size = New System.Drawing.Size(200, 21)
            Me.txtEmpresa.TabIndex = 1
            Me.chkBorrar.Location = New System.Drawing.Point(100, 66)
            Me.chkBorrar.Name = "chkBorrar"
            Me.chkBorrar.Size = New System.Drawing.Size(220, 20)
            Me.chkBorrar.TabIndex = 2
            Me.chkBorrar.Text = "Borrar lo exportado anteriormente"
            Me.cmdAceptar.Location = New System.Drawing.Point(144, 96)
            Me.cmdAceptar.Name = "cmdAceptar"
            Me.cmdAceptar.Size = New System.Drawing.Size(75, 23)
            Me.cmdAceptar.TabIndex = 3
            Me.cmdAceptar.Text = "Aceptar"
            Me.cmdCancelar.Location = New System.Drawing.Point(225, 96)
            Me.cmdCancelar.Name = "cmdCancelar"
            Me.cmdCancelar.Size = New System.Drawing.Size(75, 23)
            Me.cmdCancelar.TabIndex = 4
            Me.cmdCancelar.Text = "Cancelar"
            Me.ClientSize = New System.Drawing.Size(320, 130)
            Me.Controls.Add(Me.lblEjercicio)
            Me.Controls.Add(Me.txtEjercicio)
            Me.Controls.Add(Me.lblEmpresa)
            Me.Controls.Add(Me.txtEmpresa)
            Me.Controls.Add(Me.chkBorrar)
            Me.Controls.Add(Me.cmdAceptar)
            Me.Controls.Add(Me.cmdCancelar)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "FrmEmpresaExportacion"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            Me.Text = "Exportación del Diario"
            Me.ResumeLayout(False)
        End Sub

        Friend WithEvents lblEjercicio As Cyrinex.Expertis.Engine.UI.Label
        Friend WithEvents txtEjercicio As Cyrinex.Expertis.Engine.UI.TextBox
        Friend WithEvents lblEmpresa As Cyrinex.Expertis.Engine.UI.Label
        Friend WithEvents txtEmpresa As Cyrinex.Expertis.Engine.UI.TextBox
        Friend WithEvents chkBorrar As Cyrinex.Expertis.Engine.UI.CheckBox
        Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
        Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    End Class
End Namespace
