<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmContactoEmpresa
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
        Me.lblNombre = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNombreValor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTelefono = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTelefonoValor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMovil = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMovilValor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFax = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFaxValor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEmail = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEmailValor = New Cyrinex.Expertis.Engine.UI.Label
        Me.btnCerrar = New Cyrinex.Expertis.Engine.UI.Button
        Me.SuspendLayout()
        '
        'lblNombre
        '
        Me.lblNombre.Location = New System.Drawing.Point(12, 15)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(80, 13)
        Me.lblNombre.Text = "Nombre"
        '
        'lblNombreValor
        '
        Me.lblNombreValor.Location = New System.Drawing.Point(100, 15)
        Me.lblNombreValor.Name = "lblNombreValor"
        Me.lblNombreValor.Size = New System.Drawing.Size(260, 13)
        '
        'lblTelefono
        '
        Me.lblTelefono.Location = New System.Drawing.Point(12, 40)
        Me.lblTelefono.Name = "lblTelefono"
        Me.lblTelefono.Size = New System.Drawing.Size(80, 13)
        Me.lblTelefono.Text = "Teléfono"
        '
        'lblTelefonoValor
        '
        Me.lblTelefonoValor.Location = New System.Drawing.Point(100, 40)
        Me.lblTelefonoValor.Name = "lblTelefonoValor"
        Me.lblTelefonoValor.Size = New System.Drawing.Size(260, 13)
        '
        'lblMovil
        '
        Me.lblMovil.Location = New System.Drawing.Point(12, 65)
        Me.lblMovil.Name = "lblMovil"
        Me.lblMovil.Size = New System.Drawing.Size(80, 13)
        Me.lblMovil.Text = "Móvil"
        '
        'lblMovilValor
        '
        Me.lblMovilValor.Location = New System.Drawing.Point(100, 65)
        Me.lblMovilValor.Name = "lblMovilValor"
        Me.lblMovilValor.Size = New System.Drawing.Size(260, 13)
        '
        'lblFax
        '
        Me.lblFax.Location = New System.Drawing.Point(12, 90)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(80, 13)
        Me.lblFax.Text = "Fax"
        '
        'lblFaxValor
        '
        Me.lblFaxValor.Location = New System.Drawing.Point(100, 90)
        Me.lblFaxValor.Name = "lblFaxValor"
        Me.lblFaxValor.Size = New System.Drawing.Size(260, 13)
        '
        'lblEmail
        '
        Me.lblEmail.Location = New System.Drawing.Point(12, 115)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(80, 13)
        Me.lblEmail.Text = "E-mail"
        '
        'lblEmailValor
        '
        Me.lblEmailValor.Location = New System.Drawing.Point(100, 115)
        Me.lblEmailValor.Name = "lblEmailValor"
        Me.lblEmailValor.Size = New System.Drawing.Size(260, 13)
        '
        'btnCerrar
        '
        Me.btnCerrar.Location = New System.Drawing.Point(285, 145)
        Me.btnCerrar.Name = "btnCerrar"
        Me.btnCerrar.Size = New System.Drawing.Size(75, 23)
        Me.btnCerrar.Text = "Cerrar"
        '
        'FrmContactoEmpresa
        '
        Me.ClientSize = New System.Drawing.Size(374, 180)
        Me.Controls.Add(Me.lblNombre)
        Me.Controls.Add(Me.lblNombreValor)
        Me.Controls.Add(Me.lblTelefono)
        Me.Controls.Add(Me.lblTelefonoValor)
        Me.Controls.Add(Me.lblMovil)
        Me.Controls.Add(Me.lblMovilValor)
        Me.Controls.Add(Me.lblFax)
        Me.Controls.Add(Me.lblFaxValor)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.lblEmailValor)
        Me.Controls.Add(Me.btnCerrar)
        Me.Name = "FrmContactoEmpresa"
        Me.Text = "Persona de Contacto"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents lblNombre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblNombreValor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTelefono As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTelefonoValor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblMovil As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblMovilValor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFax As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFaxValor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblEmail As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblEmailValor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents btnCerrar As Cyrinex.Expertis.Engine.UI.Button
End Class
