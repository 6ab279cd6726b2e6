Partial Class frmNuevoParte
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents FrmDatosParte As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents LblNumOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtNumOperario As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TxtDescOperario As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblDescOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaParte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblOperarioIT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvOperarioIT As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblTipoParte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvTipoParte As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ClbFechaParte As Cyrinex.Expertis.Engine.UI.CalendarBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FrmDatosParte = New Cyrinex.Expertis.Engine.UI.Frame
        Me.AdvTipoParte = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblTipoParte = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvOperarioIT = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblOperarioIT = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaParte = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaParte = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtDescOperario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblDescOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtNumOperario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblNumOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmDatosParte.SuspendLayout()
        Me.PnlButtons.suspendlayout()
        Me.SuspendLayout()
        '
        'FrmDatosParte
        '
        Me.FrmDatosParte.Controls.Add(Me.AdvTipoParte)
        Me.FrmDatosParte.Controls.Add(Me.LblTipoParte)
        Me.FrmDatosParte.Controls.Add(Me.AdvOperarioIT)
        Me.FrmDatosParte.Controls.Add(Me.LblOperarioIT)
        Me.FrmDatosParte.Controls.Add(Me.ClbFechaParte)
        Me.FrmDatosParte.Controls.Add(Me.LblFechaParte)
        Me.FrmDatosParte.Controls.Add(Me.TxtDescOperario)
        Me.FrmDatosParte.Controls.Add(Me.LblDescOperario)
        Me.FrmDatosParte.Controls.Add(Me.TxtNumOperario)
        Me.FrmDatosParte.Controls.Add(Me.LblNumOperario)
        Me.FrmDatosParte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDatosParte.Location = New System.Drawing.Point(0, 0)
        Me.FrmDatosParte.Name = "FrmDatosParte"
        Me.FrmDatosParte.Size = New System.Drawing.Size(354, 152)
        Me.FrmDatosParte.TabIndex = 0
        Me.FrmDatosParte.TabStop = False
        Me.FrmDatosParte.Text = "Datos Nuevo Parte"
        '
        'AdvTipoParte
        '
        Me.AdvTipoParte.EntityName = "RHTipoParte"
        Me.AdvTipoParte.Location = New System.Drawing.Point(104, 126)
        Me.AdvTipoParte.Name = "AdvTipoParte"
        Me.AdvTipoParte.SecondaryDataFields = "IDTipoParte"
        Me.AdvTipoParte.Size = New System.Drawing.Size(120, 23)
        Me.AdvTipoParte.TabIndex = 4
        '
        'LblTipoParte
        '
        Me.LblTipoParte.Location = New System.Drawing.Point(8, 126)
        Me.LblTipoParte.Name = "LblTipoParte"
        Me.LblTipoParte.Size = New System.Drawing.Size(62, 17)
        Me.LblTipoParte.TabIndex = 8
        Me.LblTipoParte.Text = "Tipo Parte"
        Me.LblTipoParte.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvOperarioIT
        '
        Me.AdvOperarioIT.EntityName = "RHOperarioIT"
        Me.AdvOperarioIT.Location = New System.Drawing.Point(104, 99)
        Me.AdvOperarioIT.Name = "AdvOperarioIT"
        Me.AdvOperarioIT.SecondaryDataFields = "IDOperarioIT"
        Me.AdvOperarioIT.Size = New System.Drawing.Size(120, 23)
        Me.AdvOperarioIT.TabIndex = 3
        '
        'LblOperarioIT
        '
        Me.LblOperarioIT.Location = New System.Drawing.Point(8, 99)
        Me.LblOperarioIT.Name = "LblOperarioIT"
        Me.LblOperarioIT.Size = New System.Drawing.Size(69, 17)
        Me.LblOperarioIT.TabIndex = 6
        Me.LblOperarioIT.Text = "Operario IT"
        Me.LblOperarioIT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaParte
        '
        Me.ClbFechaParte.Enabled = False
        Me.ClbFechaParte.Location = New System.Drawing.Point(104, 74)
        Me.ClbFechaParte.Name = "ClbFechaParte"
        Me.ClbFechaParte.ShowDropDown = False
        Me.ClbFechaParte.Size = New System.Drawing.Size(120, 21)
        Me.ClbFechaParte.TabIndex = 2
        '
        'LblFechaParte
        '
        Me.LblFechaParte.Location = New System.Drawing.Point(8, 74)
        Me.LblFechaParte.Name = "LblFechaParte"
        Me.LblFechaParte.Size = New System.Drawing.Size(71, 17)
        Me.LblFechaParte.TabIndex = 4
        Me.LblFechaParte.Text = "Fecha Parte"
        Me.LblFechaParte.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtDescOperario
        '
        Me.TxtDescOperario.Enabled = False
        Me.TxtDescOperario.Location = New System.Drawing.Point(104, 49)
        Me.TxtDescOperario.Name = "TxtDescOperario"
        Me.TxtDescOperario.Size = New System.Drawing.Size(240, 21)
        Me.TxtDescOperario.TabIndex = 1
        '
        'LblDescOperario
        '
        Me.LblDescOperario.Location = New System.Drawing.Point(8, 49)
        Me.LblDescOperario.Name = "LblDescOperario"
        Me.LblDescOperario.Size = New System.Drawing.Size(89, 17)
        Me.LblDescOperario.TabIndex = 2
        Me.LblDescOperario.Text = "Desc. Operario"
        Me.LblDescOperario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtNumOperario
        '
        Me.TxtNumOperario.Enabled = False
        Me.TxtNumOperario.Location = New System.Drawing.Point(104, 24)
        Me.TxtNumOperario.Name = "TxtNumOperario"
        Me.TxtNumOperario.Size = New System.Drawing.Size(240, 21)
        Me.TxtNumOperario.TabIndex = 0
        '
        'LblNumOperario
        '
        Me.LblNumOperario.Location = New System.Drawing.Point(8, 24)
        Me.LblNumOperario.Name = "LblNumOperario"
        Me.LblNumOperario.Size = New System.Drawing.Size(53, 17)
        Me.LblNumOperario.TabIndex = 0
        Me.LblNumOperario.Text = "Operario"
        Me.LblNumOperario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 152)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(354, 48)
        Me.PnlButtons.TabIndex = 5
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(185, 8)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(96, 32)
        Me.BtnCancelar.TabIndex = 7
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(73, 8)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(96, 32)
        Me.BtnAceptar.TabIndex = 6
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'frmNuevoParte
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(354, 200)
        Me.Controls.Add(Me.FrmDatosParte)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNuevoParte"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nuevo Parte"
        Me.FrmDatosParte.ResumeLayout(False)
        Me.PnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
