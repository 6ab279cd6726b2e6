Imports Cyrinex.Expertis.Application.ERP.RH
Namespace Global.Cyrinex.Expertis.Application.ERP.RH
Partial Class frmCierreEvaluaciones
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblFechaAprobacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cbxFechaCierre As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cbxFechaCierre = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaAprobacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.pnlBottom.suspendlayout()
        Me.SuspendLayout()
        '
        'cbxFechaCierre
        '
        Me.cbxFechaCierre.Location = New System.Drawing.Point(136, 24)
        Me.cbxFechaCierre.Name = "cbxFechaCierre"
        Me.cbxFechaCierre.Size = New System.Drawing.Size(112, 21)
        Me.cbxFechaCierre.TabIndex = 39
        '
        'lblFechaAprobacion
        '
        Me.lblFechaAprobacion.Location = New System.Drawing.Point(48, 25)
        Me.lblFechaAprobacion.Name = "lblFechaAprobacion"
        Me.lblFechaAprobacion.Size = New System.Drawing.Size(75, 17)
        Me.lblFechaAprobacion.TabIndex = 38
        Me.lblFechaAprobacion.Text = "Fecha Cierre"
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.cmbCancelar)
        Me.pnlBottom.Controls.Add(Me.CmbAceptar)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlBottom.Location = New System.Drawing.Point(0, 54)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(312, 48)
        Me.pnlBottom.TabIndex = 40
        '
        'cmbCancelar
        '
        Me.cmbCancelar.BackColor = System.Drawing.Color.White
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCancelar.Location = New System.Drawing.Point(165, 10)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(94, 29)
        Me.cmbCancelar.TabIndex = 37
        Me.cmbCancelar.Text = "Cancelar"
        '
        'CmbAceptar
        '
        Me.CmbAceptar.BackColor = System.Drawing.Color.White
        Me.CmbAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.CmbAceptar.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbAceptar.Location = New System.Drawing.Point(53, 10)
        Me.CmbAceptar.Name = "CmbAceptar"
        Me.CmbAceptar.Size = New System.Drawing.Size(94, 29)
        Me.CmbAceptar.TabIndex = 36
        Me.CmbAceptar.Text = "Aceptar"
        '
        'frmCierreEvaluaciones
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(312, 102)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.cbxFechaCierre)
        Me.Controls.Add(Me.lblFechaAprobacion)
        Me.Name = "frmCierreEvaluaciones"
        Me.Text = "Cerrar Evaluaciones"
        Me.pnlBottom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
