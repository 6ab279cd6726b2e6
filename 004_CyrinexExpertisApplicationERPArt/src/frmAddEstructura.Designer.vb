<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddEstructura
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
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents txtIDEstructura As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblEstructura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDescEstructura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDescEstructura As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents chkPrincipal As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents lblPrincipal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaVigencia As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents advRuta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblRuta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaVigencia As Cyrinex.Expertis.Engine.UI.Label

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmbAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.txtIDEstructura = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblEstructura = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDescEstructura = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDescEstructura = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.chkPrincipal = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblPrincipal = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaVigencia = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaVigencia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblRuta = New Cyrinex.Expertis.Engine.UI.Label
        Me.advRuta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Panel1.suspendlayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmbCancelar)
        Me.Panel1.Controls.Add(Me.CmbAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 143)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(346, 41)
        Me.Panel1.TabIndex = 5
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(176, 6)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(94, 29)
        Me.cmbCancelar.TabIndex = 7
        Me.cmbCancelar.Text = "Cancelar"
        '
        'CmbAceptar
        '
        Me.CmbAceptar.Location = New System.Drawing.Point(76, 6)
        Me.CmbAceptar.Name = "CmbAceptar"
        Me.CmbAceptar.Size = New System.Drawing.Size(94, 29)
        Me.CmbAceptar.TabIndex = 6
        Me.CmbAceptar.Text = "Aceptar"
        '
        'txtIDEstructura
        '
        Me.TryDataBinding(Me.txtIDEstructura, New System.Windows.Forms.Binding("Text", Me, "IDEstructura", True))
        Me.txtIDEstructura.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDEstructura.Location = New System.Drawing.Point(108, 11)
        Me.txtIDEstructura.Name = "txtIDEstructura"
        Me.txtIDEstructura.Size = New System.Drawing.Size(112, 21)
        Me.txtIDEstructura.TabIndex = 0
        '
        'lblEstructura
        '
        Me.lblEstructura.Location = New System.Drawing.Point(7, 12)
        Me.lblEstructura.Name = "lblEstructura"
        Me.lblEstructura.Size = New System.Drawing.Size(65, 13)
        Me.lblEstructura.TabIndex = 2
        Me.lblEstructura.Text = "Estructura"
        '
        'lblDescEstructura
        '
        Me.lblDescEstructura.Location = New System.Drawing.Point(7, 38)
        Me.lblDescEstructura.Name = "lblDescEstructura"
        Me.lblDescEstructura.Size = New System.Drawing.Size(101, 13)
        Me.lblDescEstructura.TabIndex = 4
        Me.lblDescEstructura.Text = "Desc. Estructura"
        '
        'txtDescEstructura
        '
        Me.TryDataBinding(Me.txtDescEstructura, New System.Windows.Forms.Binding("Text", Me, "DescEstructura", True))
        Me.txtDescEstructura.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescEstructura.Location = New System.Drawing.Point(108, 37)
        Me.txtDescEstructura.Name = "txtDescEstructura"
        Me.txtDescEstructura.Size = New System.Drawing.Size(233, 21)
        Me.txtDescEstructura.TabIndex = 1
        '
        'chkPrincipal
        '
        Me.TryDataBinding(Me.chkPrincipal, New System.Windows.Forms.Binding("BindableValue", Me, "Principal", True))
        Me.chkPrincipal.Location = New System.Drawing.Point(108, 90)
        Me.chkPrincipal.Name = "chkPrincipal"
        Me.chkPrincipal.Size = New System.Drawing.Size(104, 21)
        Me.chkPrincipal.TabIndex = 3
        '
        'lblPrincipal
        '
        Me.lblPrincipal.Location = New System.Drawing.Point(7, 92)
        Me.lblPrincipal.Name = "lblPrincipal"
        Me.lblPrincipal.Size = New System.Drawing.Size(55, 13)
        Me.lblPrincipal.TabIndex = 8
        Me.lblPrincipal.Text = "Principal"
        '
        'cbxFechaVigencia
        '
        Me.TryDataBinding(Me.cbxFechaVigencia, New System.Windows.Forms.Binding("BindableValue", Me, "FechaVigencia", True))
        Me.cbxFechaVigencia.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaVigencia.Location = New System.Drawing.Point(108, 115)
        Me.cbxFechaVigencia.Name = "cbxFechaVigencia"
        Me.cbxFechaVigencia.Size = New System.Drawing.Size(112, 21)
        Me.cbxFechaVigencia.TabIndex = 4
        '
        'lblFechaVigencia
        '
        Me.lblFechaVigencia.Location = New System.Drawing.Point(7, 117)
        Me.lblFechaVigencia.Name = "lblFechaVigencia"
        Me.lblFechaVigencia.Size = New System.Drawing.Size(92, 13)
        Me.lblFechaVigencia.TabIndex = 9
        Me.lblFechaVigencia.Text = "Fecha Vigencia"
        '
        'lblRuta
        '
        Me.lblRuta.Location = New System.Drawing.Point(7, 66)
        Me.lblRuta.Name = "lblRuta"
        Me.lblRuta.Size = New System.Drawing.Size(33, 13)
        Me.lblRuta.TabIndex = 6
        Me.lblRuta.Text = "Ruta"
        '
        'advRuta
        '
        Me.TryDataBinding(Me.advRuta, New System.Windows.Forms.Binding("Text", Me, "IDRuta", True))
        Me.advRuta.DisabledBackColor = System.Drawing.Color.White
        Me.advRuta.DisplayField = "IDRuta"
        Me.advRuta.EntityName = "ArticuloRuta"
        Me.advRuta.Location = New System.Drawing.Point(108, 64)
        Me.advRuta.Name = "advRuta"
        Me.advRuta.SecondaryDataFields = "IDRuta"
        Me.advRuta.Size = New System.Drawing.Size(100, 23)
        Me.advRuta.TabIndex = 2
        '
        'frmAddEstructura
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(346, 184)
        Me.Controls.Add(Me.advRuta)
        Me.Controls.Add(Me.lblRuta)
        Me.Controls.Add(Me.cbxFechaVigencia)
        Me.Controls.Add(Me.lblFechaVigencia)
        Me.Controls.Add(Me.lblPrincipal)
        Me.Controls.Add(Me.chkPrincipal)
        Me.Controls.Add(Me.lblDescEstructura)
        Me.Controls.Add(Me.txtDescEstructura)
        Me.Controls.Add(Me.lblEstructura)
        Me.Controls.Add(Me.txtIDEstructura)
        Me.Controls.Add(Me.Panel1)
        Me.EntityName = "ArticuloEstructura"
        Me.MaximizeBox = False
        Me.Name = "frmAddEstructura"
        Me.NavigationFields = "IDEstructura"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nueva Estructura"
        Me.ViewName = "tbArticuloEstructura"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
