<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddRuta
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

    Public WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents CmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents txtIDRuta As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblRuta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblDescRuta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtDescRuta As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents chkPrincipal As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents lblPrincipal As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFechaVigencia As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxFechaVigencia As Cyrinex.Expertis.Engine.UI.CalendarBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.txtIDRuta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblRuta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDescRuta = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDescRuta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.chkPrincipal = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblPrincipal = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaVigencia = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaVigencia = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmbCancelar)
        Me.Panel1.Controls.Add(Me.CmbAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 113)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(346, 41)
        Me.Panel1.TabIndex = 4
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(176, 6)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(94, 29)
        Me.cmbCancelar.TabIndex = 6
        Me.cmbCancelar.Text = "Cancelar"
        '
        'CmbAceptar
        '
        Me.CmbAceptar.Location = New System.Drawing.Point(76, 6)
        Me.CmbAceptar.Name = "CmbAceptar"
        Me.CmbAceptar.Size = New System.Drawing.Size(94, 29)
        Me.CmbAceptar.TabIndex = 5
        Me.CmbAceptar.Text = "Aceptar"
        '
        'txtIDRuta
        '
        Me.TryDataBinding(Me.txtIDRuta, New System.Windows.Forms.Binding("Text", Me, "IDRuta", True))
        Me.txtIDRuta.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDRuta.Location = New System.Drawing.Point(108, 11)
        Me.txtIDRuta.Name = "txtIDRuta"
        Me.txtIDRuta.Size = New System.Drawing.Size(112, 21)
        Me.txtIDRuta.TabIndex = 0
        '
        'lblRuta
        '
        Me.lblRuta.Location = New System.Drawing.Point(7, 12)
        Me.lblRuta.Name = "lblRuta"
        Me.lblRuta.Size = New System.Drawing.Size(33, 13)
        Me.lblRuta.TabIndex = 2
        Me.lblRuta.Text = "Ruta"
        '
        'lblDescRuta
        '
        Me.lblDescRuta.Location = New System.Drawing.Point(7, 38)
        Me.lblDescRuta.Name = "lblDescRuta"
        Me.lblDescRuta.Size = New System.Drawing.Size(69, 13)
        Me.lblDescRuta.TabIndex = 4
        Me.lblDescRuta.Text = "Desc. Ruta"
        '
        'txtDescRuta
        '
        Me.TryDataBinding(Me.txtDescRuta, New System.Windows.Forms.Binding("Text", Me, "DescRuta", True))
        Me.txtDescRuta.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescRuta.Location = New System.Drawing.Point(108, 37)
        Me.txtDescRuta.Name = "txtDescRuta"
        Me.txtDescRuta.Size = New System.Drawing.Size(233, 21)
        Me.txtDescRuta.TabIndex = 1
        '
        'chkPrincipal
        '
        Me.TryDataBinding(Me.chkPrincipal, New System.Windows.Forms.Binding("BindableValue", Me, "Principal", True))
        Me.chkPrincipal.Location = New System.Drawing.Point(108, 62)
        Me.chkPrincipal.Name = "chkPrincipal"
        Me.chkPrincipal.Size = New System.Drawing.Size(104, 21)
        Me.chkPrincipal.TabIndex = 2
        '
        'lblPrincipal
        '
        Me.lblPrincipal.Location = New System.Drawing.Point(7, 64)
        Me.lblPrincipal.Name = "lblPrincipal"
        Me.lblPrincipal.Size = New System.Drawing.Size(55, 13)
        Me.lblPrincipal.TabIndex = 6
        Me.lblPrincipal.Text = "Principal"
        '
        'lblFechaVigencia
        '
        Me.lblFechaVigencia.Location = New System.Drawing.Point(7, 89)
        Me.lblFechaVigencia.Name = "lblFechaVigencia"
        Me.lblFechaVigencia.Size = New System.Drawing.Size(92, 13)
        Me.lblFechaVigencia.TabIndex = 7
        Me.lblFechaVigencia.Text = "Fecha Vigencia"
        '
        'cbxFechaVigencia
        '
        Me.TryDataBinding(Me.cbxFechaVigencia, New System.Windows.Forms.Binding("BindableValue", Me, "FechaVigencia", True))
        Me.cbxFechaVigencia.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaVigencia.Location = New System.Drawing.Point(107, 87)
        Me.cbxFechaVigencia.Name = "cbxFechaVigencia"
        Me.cbxFechaVigencia.Size = New System.Drawing.Size(112, 21)
        Me.cbxFechaVigencia.TabIndex = 3
        '
        'frmAddRuta
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(346, 154)
        Me.Controls.Add(Me.cbxFechaVigencia)
        Me.Controls.Add(Me.lblFechaVigencia)
        Me.Controls.Add(Me.lblPrincipal)
        Me.Controls.Add(Me.chkPrincipal)
        Me.Controls.Add(Me.lblDescRuta)
        Me.Controls.Add(Me.txtDescRuta)
        Me.Controls.Add(Me.lblRuta)
        Me.Controls.Add(Me.txtIDRuta)
        Me.Controls.Add(Me.Panel1)
        Me.EntityName = "ArticuloRuta"
        Me.MaximizeBox = False
        Me.Name = "frmAddRuta"
        Me.NavigationFields = "IDRuta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nueva Ruta"
        Me.ViewName = "tbArticuloRuta"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
