<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmCambioCondicion
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ClbFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvEstado As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrmCambio As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ULblEstado As Cyrinex.Expertis.Engine.UI.UnderLineLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.ClbFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvEstado = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblEstado = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmCambio = New Cyrinex.Expertis.Engine.UI.Frame
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmCambio.SuspendLayout()
        Me.PnlButtons.suspendlayout()
        Me.SuspendLayout()
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(193, 3)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(93, 30)
        Me.BtnCancelar.TabIndex = 5
        Me.BtnCancelar.Text = "Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(94, 3)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(93, 30)
        Me.BtnAceptar.TabIndex = 4
        Me.BtnAceptar.Text = "Aceptar"
        '
        'ClbFecha
        '
        Me.ClbFecha.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFecha.Location = New System.Drawing.Point(54, 59)
        Me.ClbFecha.Name = "ClbFecha"
        Me.ClbFecha.Size = New System.Drawing.Size(133, 21)
        Me.ClbFecha.TabIndex = 2
        '
        'LblFecha
        '
        Me.LblFecha.Location = New System.Drawing.Point(6, 61)
        Me.LblFecha.Name = "LblFecha"
        Me.LblFecha.Size = New System.Drawing.Size(40, 13)
        Me.LblFecha.TabIndex = 4
        Me.LblFecha.Text = "Fecha"
        '
        'AdvEstado
        '
        Me.AdvEstado.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEstado", Me.ULblEstado)})
        Me.AdvEstado.DisabledBackColor = System.Drawing.Color.White
        Me.AdvEstado.EntityName = "EstadoAmortizacion"
        Me.AdvEstado.Location = New System.Drawing.Point(54, 27)
        Me.AdvEstado.Name = "AdvEstado"
        Me.AdvEstado.SecondaryDataFields = "IDEstado"
        Me.AdvEstado.Size = New System.Drawing.Size(132, 23)
        Me.AdvEstado.TabIndex = 1
        '
        'ULblEstado
        '
        Me.ULblEstado.Location = New System.Drawing.Point(192, 27)
        Me.ULblEstado.Name = "ULblEstado"
        Me.ULblEstado.Size = New System.Drawing.Size(176, 21)
        Me.ULblEstado.TabIndex = 6
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(6, 29)
        Me.LblEstado.Name = "LblEstado"
        Me.LblEstado.Size = New System.Drawing.Size(45, 13)
        Me.LblEstado.TabIndex = 5
        Me.LblEstado.Text = "Estado"
        '
        'FrmCambio
        '
        Me.FrmCambio.Controls.Add(Me.LblEstado)
        Me.FrmCambio.Controls.Add(Me.AdvEstado)
        Me.FrmCambio.Controls.Add(Me.LblFecha)
        Me.FrmCambio.Controls.Add(Me.ULblEstado)
        Me.FrmCambio.Controls.Add(Me.ClbFecha)
        Me.FrmCambio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmCambio.Location = New System.Drawing.Point(0, 0)
        Me.FrmCambio.Name = "FrmCambio"
        Me.FrmCambio.Size = New System.Drawing.Size(380, 90)
        Me.FrmCambio.TabIndex = 0
        Me.FrmCambio.TabStop = False
        Me.FrmCambio.Text = "Datos Cambio"
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 90)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(380, 38)
        Me.PnlButtons.TabIndex = 3
        '
        'frmCambioCondicion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(380, 128)
        Me.Controls.Add(Me.FrmCambio)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCambioCondicion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cambio de Condiciones"
        Me.FrmCambio.ResumeLayout(False)
        Me.FrmCambio.PerformLayout()
        Me.PnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
