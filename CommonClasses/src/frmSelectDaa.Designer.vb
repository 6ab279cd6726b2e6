<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectDaa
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
        Me.lblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCliente = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDescCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDestino = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvDireccionDestino = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblDescDestino = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEntrega = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvDireccionEntrega = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblDescEntrega = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblOrigenes = New Cyrinex.Expertis.Engine.UI.Label
        Me.GridOrigenes = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlBotones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        CType(Me.GridOrigenes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblCliente
        '
        Me.lblCliente.Location = New System.Drawing.Point(12, 16)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(100, 13)
        Me.lblCliente.Text = "Cliente"
        '
        'txtCliente
        '
        Me.txtCliente.DisabledBackColor = System.Drawing.Color.White
        Me.txtCliente.Enabled = False
        Me.txtCliente.Location = New System.Drawing.Point(120, 12)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Size = New System.Drawing.Size(90, 21)
        Me.txtCliente.TabIndex = 0
        '
        'lblDescCliente
        '
        Me.lblDescCliente.Location = New System.Drawing.Point(216, 16)
        Me.lblDescCliente.Name = "lblDescCliente"
        Me.lblDescCliente.Size = New System.Drawing.Size(300, 13)
        Me.lblDescCliente.Text = ""
        '
        'lblDestino
        '
        Me.lblDestino.Location = New System.Drawing.Point(12, 43)
        Me.lblDestino.Name = "lblDestino"
        Me.lblDestino.Size = New System.Drawing.Size(100, 13)
        Me.lblDestino.Text = "Dir. Destinatario"
        '
        'AdvDireccionDestino
        '
        Me.AdvDireccionDestino.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("RazonSocial", Me.lblDescDestino)})
        Me.AdvDireccionDestino.DisabledBackColor = System.Drawing.Color.White
        Me.AdvDireccionDestino.DisplayField = "IDDireccion"
        Me.AdvDireccionDestino.EntityName = "ClienteDireccion"
        Me.AdvDireccionDestino.Location = New System.Drawing.Point(120, 39)
        Me.AdvDireccionDestino.Name = "AdvDireccionDestino"
        Me.AdvDireccionDestino.PrimaryDataFields = "IDDireccion"
        Me.AdvDireccionDestino.SecondaryDataFields = "IDDireccion"
        Me.AdvDireccionDestino.Size = New System.Drawing.Size(90, 21)
        Me.AdvDireccionDestino.TabIndex = 1
        Me.AdvDireccionDestino.ViewName = "tbClienteDireccion"
        '
        'lblDescDestino
        '
        Me.lblDescDestino.Location = New System.Drawing.Point(216, 43)
        Me.lblDescDestino.Name = "lblDescDestino"
        Me.lblDescDestino.Size = New System.Drawing.Size(300, 13)
        Me.lblDescDestino.Text = ""
        '
        'lblEntrega
        '
        Me.lblEntrega.Location = New System.Drawing.Point(12, 70)
        Me.lblEntrega.Name = "lblEntrega"
        Me.lblEntrega.Size = New System.Drawing.Size(100, 13)
        Me.lblEntrega.Text = "Lugar de Entrega"
        '
        'AdvDireccionEntrega
        '
        Me.AdvDireccionEntrega.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("RazonSocial", Me.lblDescEntrega)})
        Me.AdvDireccionEntrega.DisabledBackColor = System.Drawing.Color.White
        Me.AdvDireccionEntrega.DisplayField = "IDDireccion"
        Me.AdvDireccionEntrega.EntityName = "ClienteDireccion"
        Me.AdvDireccionEntrega.Location = New System.Drawing.Point(120, 66)
        Me.AdvDireccionEntrega.Name = "AdvDireccionEntrega"
        Me.AdvDireccionEntrega.PrimaryDataFields = "IDDireccion"
        Me.AdvDireccionEntrega.SecondaryDataFields = "IDDireccion"
        Me.AdvDireccionEntrega.Size = New System.Drawing.Size(90, 21)
        Me.AdvDireccionEntrega.TabIndex = 2
        Me.AdvDireccionEntrega.ViewName = "tbClienteDireccion"
        '
        'lblDescEntrega
        '
        Me.lblDescEntrega.Location = New System.Drawing.Point(216, 70)
        Me.lblDescEntrega.Name = "lblDescEntrega"
        Me.lblDescEntrega.Size = New System.Drawing.Size(300, 13)
        Me.lblDescEntrega.Text = ""
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(12, 97)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(100, 13)
        Me.lblFecha.Text = "Fecha"
        '
        'clbFecha
        '
        Me.clbFecha.Location = New System.Drawing.Point(120, 93)
        Me.clbFecha.Name = "clbFecha"
        Me.clbFecha.Size = New System.Drawing.Size(110, 21)
        Me.clbFecha.TabIndex = 3
        '
        'lblOrigenes
        '
        Me.lblOrigenes.Location = New System.Drawing.Point(12, 124)
        Me.lblOrigenes.Name = "lblOrigenes"
        Me.lblOrigenes.Size = New System.Drawing.Size(100, 13)
        Me.lblOrigenes.Text = "Documentos"
        '
        'GridOrigenes
        '
        Me.GridOrigenes.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridOrigenes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridOrigenes.EntityName = Nothing
        Me.GridOrigenes.Location = New System.Drawing.Point(12, 142)
        Me.GridOrigenes.Name = "GridOrigenes"
        Me.GridOrigenes.PrimaryDataFields = Nothing
        Me.GridOrigenes.SecondaryDataFields = Nothing
        Me.GridOrigenes.Size = New System.Drawing.Size(504, 130)
        Me.GridOrigenes.TabIndex = 4
        Me.GridOrigenes.ViewName = Nothing
        '
        'pnlBotones
        '
        Me.pnlBotones.Controls.Add(Me.btnCancelar)
        Me.pnlBotones.Controls.Add(Me.btnAceptar)
        Me.pnlBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotones.Location = New System.Drawing.Point(0, 282)
        Me.pnlBotones.Name = "pnlBotones"
        Me.pnlBotones.Size = New System.Drawing.Size(528, 40)
        Me.pnlBotones.TabIndex = 5
        '
        'btnAceptar
        '
        Me.btnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAceptar.Location = New System.Drawing.Point(306, 6)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(102, 28)
        Me.btnAceptar.TabIndex = 0
        Me.btnAceptar.Text = "Generar DAA"
        '
        'btnCancelar
        '
        Me.btnCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelar.Location = New System.Drawing.Point(414, 6)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(102, 28)
        Me.btnCancelar.TabIndex = 1
        Me.btnCancelar.Text = "Cancelar"
        '
        'frmSelectDaa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(528, 322)
        Me.Controls.Add(Me.lblCliente)
        Me.Controls.Add(Me.txtCliente)
        Me.Controls.Add(Me.lblDescCliente)
        Me.Controls.Add(Me.lblDestino)
        Me.Controls.Add(Me.AdvDireccionDestino)
        Me.Controls.Add(Me.lblDescDestino)
        Me.Controls.Add(Me.lblEntrega)
        Me.Controls.Add(Me.AdvDireccionEntrega)
        Me.Controls.Add(Me.lblDescEntrega)
        Me.Controls.Add(Me.lblFecha)
        Me.Controls.Add(Me.clbFecha)
        Me.Controls.Add(Me.lblOrigenes)
        Me.Controls.Add(Me.GridOrigenes)
        Me.Controls.Add(Me.pnlBotones)
        Me.MinimizeBox = False
        Me.Name = "frmSelectDaa"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Generar DAA"
        CType(Me.GridOrigenes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDescCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDestino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvDireccionDestino As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblDescDestino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblEntrega As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvDireccionEntrega As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblDescEntrega As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblOrigenes As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents GridOrigenes As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnlBotones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnCancelar As Cyrinex.Expertis.Engine.UI.Button
End Class
