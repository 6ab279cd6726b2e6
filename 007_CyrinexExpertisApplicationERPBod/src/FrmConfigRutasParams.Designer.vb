<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmConfigRutasParams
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmConfigRutasParams))
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmParams = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblRutaOrigen = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtRutaOrigen = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.BtnRutaOrigen = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblRutaDestino = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtRutaDestino = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.BtnRutaDestino = New Cyrinex.Expertis.Engine.UI.Button
        Me.Panel1.suspendlayout()
        Me.FrmParams.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BtnCancelar)
        Me.Panel1.Controls.Add(Me.BtnAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 102)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(321, 45)
        Me.Panel1.TabIndex = 0
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(59, 7)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(89, 31)
        Me.BtnAceptar.TabIndex = 0
        Me.BtnAceptar.Text = "Aceptar"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(172, 7)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(89, 31)
        Me.BtnCancelar.TabIndex = 1
        Me.BtnCancelar.Text = "Cancelar"
        '
        'FrmParams
        '
        Me.FrmParams.Controls.Add(Me.BtnRutaDestino)
        Me.FrmParams.Controls.Add(Me.TxtRutaDestino)
        Me.FrmParams.Controls.Add(Me.LblRutaDestino)
        Me.FrmParams.Controls.Add(Me.BtnRutaOrigen)
        Me.FrmParams.Controls.Add(Me.TxtRutaOrigen)
        Me.FrmParams.Controls.Add(Me.LblRutaOrigen)
        Me.FrmParams.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmParams.Location = New System.Drawing.Point(0, 0)
        Me.FrmParams.Name = "FrmParams"
        Me.FrmParams.Size = New System.Drawing.Size(321, 102)
        Me.FrmParams.TabIndex = 1
        Me.FrmParams.TabStop = False
        Me.FrmParams.Text = "Parámetros"
        '
        'LblRutaOrigen
        '
        Me.LblRutaOrigen.Location = New System.Drawing.Point(6, 17)
        Me.LblRutaOrigen.Name = "LblRutaOrigen"
        Me.LblRutaOrigen.Size = New System.Drawing.Size(244, 13)
        Me.LblRutaOrigen.TabIndex = 0
        Me.LblRutaOrigen.Text = "Ruta Generación / Origen Ficheros Excels"
        '
        'TxtRutaOrigen
        '
        Me.TxtRutaOrigen.DisabledBackColor = System.Drawing.Color.White
        Me.TxtRutaOrigen.Location = New System.Drawing.Point(6, 33)
        Me.TxtRutaOrigen.Name = "TxtRutaOrigen"
        Me.TxtRutaOrigen.Size = New System.Drawing.Size(274, 21)
        Me.TxtRutaOrigen.TabIndex = 1
        '
        'BtnRutaOrigen
        '
        Me.BtnRutaOrigen.Icon = CType(resources.GetObject("BtnRutaOrigen.Icon"), System.Drawing.Icon)
        Me.BtnRutaOrigen.Location = New System.Drawing.Point(286, 31)
        Me.BtnRutaOrigen.Name = "BtnRutaOrigen"
        Me.BtnRutaOrigen.Size = New System.Drawing.Size(28, 23)
        Me.BtnRutaOrigen.TabIndex = 2
        '
        'LblRutaDestino
        '
        Me.LblRutaDestino.Location = New System.Drawing.Point(6, 57)
        Me.LblRutaDestino.Name = "LblRutaDestino"
        Me.LblRutaDestino.Size = New System.Drawing.Size(136, 13)
        Me.LblRutaDestino.TabIndex = 3
        Me.LblRutaDestino.Text = "Ruta Final Importación"
        '
        'TxtRutaDestino
        '
        Me.TxtRutaDestino.DisabledBackColor = System.Drawing.Color.White
        Me.TxtRutaDestino.Location = New System.Drawing.Point(6, 73)
        Me.TxtRutaDestino.Name = "TxtRutaDestino"
        Me.TxtRutaDestino.Size = New System.Drawing.Size(274, 21)
        Me.TxtRutaDestino.TabIndex = 4
        '
        'BtnRutaDestino
        '
        Me.BtnRutaDestino.Icon = CType(resources.GetObject("BtnRutaDestino.Icon"), System.Drawing.Icon)
        Me.BtnRutaDestino.Location = New System.Drawing.Point(286, 73)
        Me.BtnRutaDestino.Name = "BtnRutaDestino"
        Me.BtnRutaDestino.Size = New System.Drawing.Size(28, 23)
        Me.BtnRutaDestino.TabIndex = 5
        '
        'FrmConfigRutasParams
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(321, 147)
        Me.Controls.Add(Me.FrmParams)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmConfigRutasParams"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuración Parámetros"
        Me.Panel1.ResumeLayout(False)
        Me.FrmParams.ResumeLayout(False)
        Me.FrmParams.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmParams As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents BtnRutaDestino As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents TxtRutaDestino As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblRutaDestino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents BtnRutaOrigen As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents TxtRutaOrigen As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblRutaOrigen As Cyrinex.Expertis.Engine.UI.Label
End Class
