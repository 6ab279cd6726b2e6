<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSeleccionarTipoEnvase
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
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FraMain = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblTipoEnvase = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulblDescCodigo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvTipoEnvase = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.PanelTipo = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PanelParametro = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtParametro = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlBottom.SuspendLayout()
        Me.FraMain.SuspendLayout()
        Me.PanelTipo.SuspendLayout()
        Me.PanelParametro.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cmdCancelar)
        Me.pnlBottom.Controls.Add(Me.cmdAceptar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 123)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(400, 48)
        Me.pnlBottom.TabIndex = 2
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(212, 9)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(86, 27)
        Me.cmdCancelar.TabIndex = 1
        Me.cmdCancelar.Text = "Cancelar"
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(99, 9)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(86, 27)
        Me.cmdAceptar.TabIndex = 0
        Me.cmdAceptar.Text = "Aceptar"
        '
        'FraMain
        '
        Me.FraMain.Controls.Add(Me.PanelParametro)
        Me.FraMain.Controls.Add(Me.PanelTipo)
        Me.FraMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraMain.Location = New System.Drawing.Point(0, 0)
        Me.FraMain.Name = "FraMain"
        Me.FraMain.Size = New System.Drawing.Size(400, 123)
        Me.FraMain.TabIndex = 3
        Me.FraMain.TabStop = False
        Me.FraMain.Text = "Seleccione Tipo"
        '
        'lblTipoEnvase
        '
        Me.lblTipoEnvase.Location = New System.Drawing.Point(5, 21)
        Me.lblTipoEnvase.Name = "lblTipoEnvase"
        Me.lblTipoEnvase.Size = New System.Drawing.Size(31, 13)
        Me.lblTipoEnvase.TabIndex = 5
        Me.lblTipoEnvase.Text = "Tipo"
        '
        'ulblDescCodigo
        '
        Me.ulblDescCodigo.Location = New System.Drawing.Point(143, 16)
        Me.ulblDescCodigo.Name = "ulblDescCodigo"
        Me.ulblDescCodigo.Size = New System.Drawing.Size(237, 23)
        Me.ulblDescCodigo.TabIndex = 4
        Me.ulblDescCodigo.UseMnemonic = False
        '
        'AdvTipoEnvase
        '
        Me.AdvTipoEnvase.AcceptsReturn = True
        Me.AdvTipoEnvase.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCodigo", Me.ulblDescCodigo)})
        Me.AdvTipoEnvase.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipoEnvase.EntityName = "BdgSilicieListaCodigosLinea"
        Me.AdvTipoEnvase.Location = New System.Drawing.Point(56, 16)
        Me.AdvTipoEnvase.Name = "AdvTipoEnvase"
        Me.AdvTipoEnvase.SecondaryDataFields = "IDCodigo"
        Me.AdvTipoEnvase.Size = New System.Drawing.Size(84, 23)
        Me.AdvTipoEnvase.TabIndex = 3
        '
        'PanelTipo
        '
        Me.PanelTipo.Controls.Add(Me.AdvTipoEnvase)
        Me.PanelTipo.Controls.Add(Me.ulblDescCodigo)
        Me.PanelTipo.Controls.Add(Me.lblTipoEnvase)
        Me.PanelTipo.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTipo.Location = New System.Drawing.Point(3, 17)
        Me.PanelTipo.Name = "PanelTipo"
        Me.PanelTipo.Size = New System.Drawing.Size(394, 47)
        Me.PanelTipo.TabIndex = 7
        '
        'PanelParametro
        '
        Me.PanelParametro.Controls.Add(Me.txtParametro)
        Me.PanelParametro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelParametro.Location = New System.Drawing.Point(3, 64)
        Me.PanelParametro.Name = "PanelParametro"
        Me.PanelParametro.Size = New System.Drawing.Size(394, 56)
        Me.PanelParametro.TabIndex = 8
        '
        'txtParametro
        '
        Me.txtParametro.DisabledBackColor = System.Drawing.Color.White
        Me.txtParametro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtParametro.Enabled = False
        Me.txtParametro.Location = New System.Drawing.Point(0, 0)
        Me.txtParametro.Multiline = True
        Me.txtParametro.Name = "txtParametro"
        Me.txtParametro.Size = New System.Drawing.Size(394, 56)
        Me.txtParametro.TabIndex = 0
        '
        'frmSeleccionarTipoEnvase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 171)
        Me.Controls.Add(Me.FraMain)
        Me.Controls.Add(Me.pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmSeleccionarTipoEnvase"
        Me.Text = "Seleccionar Tipo de Envase"
        Me.pnlBottom.ResumeLayout(False)
        Me.FraMain.ResumeLayout(False)
        Me.PanelTipo.ResumeLayout(False)
        Me.PanelTipo.PerformLayout()
        Me.PanelParametro.ResumeLayout(False)
        Me.PanelParametro.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FraMain As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblTipoEnvase As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulblDescCodigo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvTipoEnvase As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents PanelParametro As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PanelTipo As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtParametro As Cyrinex.Expertis.Engine.UI.TextBox
End Class
