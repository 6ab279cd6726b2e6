<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfigCierreBodega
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

    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblFechaCierre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxlFechaCierre As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblDescCierreBodega As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDescCierreBodega As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblFechaCierre = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxlFechaCierre = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblDescCierreBodega = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDescCierreBodega = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblFechaCierre
        '
        Me.lblFechaCierre.Location = New System.Drawing.Point(16, 19)
        Me.lblFechaCierre.Name = "lblFechaCierre"
        Me.lblFechaCierre.Size = New System.Drawing.Size(80, 17)
        Me.lblFechaCierre.TabIndex = 0
        Me.lblFechaCierre.Text = "Fecha Cierre"
        '
        'cbxlFechaCierre
        '
        Me.cbxlFechaCierre.Location = New System.Drawing.Point(104, 16)
        Me.cbxlFechaCierre.Name = "cbxlFechaCierre"
        Me.cbxlFechaCierre.Size = New System.Drawing.Size(112, 21)
        Me.cbxlFechaCierre.TabIndex = 1
        '
        'lblDescCierreBodega
        '
        Me.lblDescCierreBodega.Location = New System.Drawing.Point(16, 51)
        Me.lblDescCierreBodega.Name = "lblDescCierreBodega"
        Me.lblDescCierreBodega.Size = New System.Drawing.Size(80, 17)
        Me.lblDescCierreBodega.TabIndex = 2
        Me.lblDescCierreBodega.Text = "Descripción"
        '
        'txtDescCierreBodega
        '
        Me.txtDescCierreBodega.Location = New System.Drawing.Point(104, 48)
        Me.txtDescCierreBodega.Name = "txtDescCierreBodega"
        Me.txtDescCierreBodega.Size = New System.Drawing.Size(240, 21)
        Me.txtDescCierreBodega.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmbCancelar)
        Me.Panel1.Controls.Add(Me.cmbAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 86)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(360, 48)
        Me.Panel1.TabIndex = 4
        '
        'cmbCancelar
        '
        Me.cmbCancelar.Location = New System.Drawing.Point(188, 8)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(88, 32)
        Me.cmbCancelar.TabIndex = 6
        Me.cmbCancelar.Text = "Cancelar"
        '
        'cmbAceptar
        '
        Me.cmbAceptar.Location = New System.Drawing.Point(84, 8)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(88, 32)
        Me.cmbAceptar.TabIndex = 5
        Me.cmbAceptar.Text = "Aceptar"
        '
        'frmConfigCierreBodega
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(360, 134)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtDescCierreBodega)
        Me.Controls.Add(Me.lblDescCierreBodega)
        Me.Controls.Add(Me.cbxlFechaCierre)
        Me.Controls.Add(Me.lblFechaCierre)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfigCierreBodega"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cierre de Bodega"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
