Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNuevaRevisionOficio
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    Friend WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cbxFechaRevision As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaRevision As Cyrinex.Expertis.Engine.UI.Label
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cbxFechaRevision = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaRevision = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlBottom.suspendlayout()
        Me.SuspendLayout()
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cmbCancelar)
        Me.pnlBottom.Controls.Add(Me.CmbAceptar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 46)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(272, 48)
        Me.pnlBottom.TabIndex = 25
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(145, 10)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(94, 29)
        Me.cmbCancelar.TabIndex = 35
        Me.cmbCancelar.Text = "Cancelar"
        '
        'CmbAceptar
        '
        Me.CmbAceptar.Location = New System.Drawing.Point(33, 10)
        Me.CmbAceptar.Name = "CmbAceptar"
        Me.CmbAceptar.Size = New System.Drawing.Size(94, 29)
        Me.CmbAceptar.TabIndex = 34
        Me.CmbAceptar.Text = "Aceptar"
        '
        'cbxFechaRevision
        '
        Me.cbxFechaRevision.Location = New System.Drawing.Point(132, 18)
        Me.cbxFechaRevision.Name = "cbxFechaRevision"
        Me.cbxFechaRevision.Size = New System.Drawing.Size(112, 21)
        Me.cbxFechaRevision.TabIndex = 37
        '
        'lblFechaRevision
        '
        Me.lblFechaRevision.Location = New System.Drawing.Point(23, 19)
        Me.lblFechaRevision.Name = "lblFechaRevision"
        Me.lblFechaRevision.Size = New System.Drawing.Size(89, 17)
        Me.lblFechaRevision.TabIndex = 36
        Me.lblFechaRevision.Text = "Fecha Revisión"
        '
        'frmNuevaRevisionOficio
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(272, 94)
        Me.Controls.Add(Me.cbxFechaRevision)
        Me.Controls.Add(Me.lblFechaRevision)
        Me.Controls.Add(Me.pnlBottom)
        Me.Name = "frmNuevaRevisionOficio"
        Me.Text = "Nueva Revisión"
        Me.pnlBottom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
