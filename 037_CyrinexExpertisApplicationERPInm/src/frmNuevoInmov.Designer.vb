Partial Class frmNuevoInmov
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ClbFechaInmovilizado As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaInmovilizado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtIdInmov As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblIdInmov As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtDescInmov As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FrmDatos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents LblDescInmov As Cyrinex.Expertis.Engine.UI.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.ClbFechaInmovilizado = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaInmovilizado = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtIdInmov = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblIdInmov = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtDescInmov = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblDescInmov = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmDatos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmDatos.SuspendLayout()
        Me.PnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(238, 5)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(90, 27)
        Me.BtnCancelar.TabIndex = 6
        Me.BtnCancelar.Text = "Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(142, 5)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(90, 27)
        Me.BtnAceptar.TabIndex = 5
        Me.BtnAceptar.Text = "Aceptar"
        '
        'ClbFechaInmovilizado
        '
        Me.ClbFechaInmovilizado.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaInmovilizado.Location = New System.Drawing.Point(134, 76)
        Me.ClbFechaInmovilizado.Name = "ClbFechaInmovilizado"
        Me.ClbFechaInmovilizado.Size = New System.Drawing.Size(121, 21)
        Me.ClbFechaInmovilizado.TabIndex = 3
        '
        'LblFechaInmovilizado
        '
        Me.LblFechaInmovilizado.Location = New System.Drawing.Point(6, 78)
        Me.LblFechaInmovilizado.Name = "LblFechaInmovilizado"
        Me.LblFechaInmovilizado.Size = New System.Drawing.Size(117, 13)
        Me.LblFechaInmovilizado.TabIndex = 4
        Me.LblFechaInmovilizado.Text = "Fecha Inmovilizado"
        '
        'TxtIdInmov
        '
        Me.TxtIdInmov.DisabledBackColor = System.Drawing.Color.White
        Me.TxtIdInmov.Location = New System.Drawing.Point(134, 26)
        Me.TxtIdInmov.Name = "TxtIdInmov"
        Me.TxtIdInmov.Size = New System.Drawing.Size(121, 21)
        Me.TxtIdInmov.TabIndex = 1
        '
        'LblIdInmov
        '
        Me.LblIdInmov.Location = New System.Drawing.Point(6, 28)
        Me.LblIdInmov.Name = "LblIdInmov"
        Me.LblIdInmov.Size = New System.Drawing.Size(80, 13)
        Me.LblIdInmov.TabIndex = 5
        Me.LblIdInmov.Tag = "IdRec=5133;"
        Me.LblIdInmov.Text = "Inmovilizado"
        '
        'TxtDescInmov
        '
        Me.TxtDescInmov.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescInmov.Location = New System.Drawing.Point(134, 51)
        Me.TxtDescInmov.Name = "TxtDescInmov"
        Me.TxtDescInmov.Size = New System.Drawing.Size(333, 21)
        Me.TxtDescInmov.TabIndex = 2
        '
        'LblDescInmov
        '
        Me.LblDescInmov.Location = New System.Drawing.Point(6, 53)
        Me.LblDescInmov.Name = "LblDescInmov"
        Me.LblDescInmov.Size = New System.Drawing.Size(116, 13)
        Me.LblDescInmov.TabIndex = 6
        Me.LblDescInmov.Tag = "IdRec=5132;"
        Me.LblDescInmov.Text = "Desc. Inmovilizado"
        '
        'FrmDatos
        '
        Me.FrmDatos.Controls.Add(Me.LblIdInmov)
        Me.FrmDatos.Controls.Add(Me.TxtDescInmov)
        Me.FrmDatos.Controls.Add(Me.LblFechaInmovilizado)
        Me.FrmDatos.Controls.Add(Me.TxtIdInmov)
        Me.FrmDatos.Controls.Add(Me.ClbFechaInmovilizado)
        Me.FrmDatos.Controls.Add(Me.LblDescInmov)
        Me.FrmDatos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDatos.Location = New System.Drawing.Point(0, 0)
        Me.FrmDatos.Name = "FrmDatos"
        Me.FrmDatos.Size = New System.Drawing.Size(471, 105)
        Me.FrmDatos.TabIndex = 0
        Me.FrmDatos.TabStop = False
        Me.FrmDatos.Text = "Datos Nuevo Inmovilizado"
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 105)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(471, 37)
        Me.PnlButtons.TabIndex = 4
        '
        'frmNuevoInmov
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(471, 142)
        Me.Controls.Add(Me.FrmDatos)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNuevoInmov"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nuevo Inmovilizado"
        Me.FrmDatos.ResumeLayout(False)
        Me.FrmDatos.PerformLayout()
        Me.PnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
