Partial Class frmArticuloPlano
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Public WithEvents cmbVincular As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents cmbGuardarComo As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents cmbRuta As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents cmbImprimir As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents fwiRuta As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents fwiDescPlano As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblfwiDescPlano As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwicodigoPlano As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblfwicodigoPlano As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiIdArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblfwiIdArticulo As Cyrinex.Expertis.Engine.UI.Label

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.cmbVincular = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbGuardarComo = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbRuta = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbImprimir = New Cyrinex.Expertis.Engine.UI.Button
        Me.fwiRuta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiDescPlano = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiDescPlano = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwicodigoPlano = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwicodigoPlano = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIdArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiIdArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.SuspendLayout()
        '
        'cmbVincular
        '
        Me.cmbVincular.Location = New System.Drawing.Point(437, 58)
        Me.cmbVincular.Name = "cmbVincular"
        Me.cmbVincular.Size = New System.Drawing.Size(24, 24)
        Me.cmbVincular.TabIndex = 8
        '
        'cmbGuardarComo
        '
        Me.cmbGuardarComo.Location = New System.Drawing.Point(463, 58)
        Me.cmbGuardarComo.Name = "cmbGuardarComo"
        Me.cmbGuardarComo.Size = New System.Drawing.Size(24, 24)
        Me.cmbGuardarComo.TabIndex = 7
        '
        'cmbRuta
        '
        Me.cmbRuta.Location = New System.Drawing.Point(4, 57)
        Me.cmbRuta.Name = "cmbRuta"
        Me.cmbRuta.Size = New System.Drawing.Size(24, 24)
        Me.cmbRuta.TabIndex = 1
        '
        'cmbImprimir
        '
        Me.cmbImprimir.Location = New System.Drawing.Point(488, 58)
        Me.cmbImprimir.Name = "cmbImprimir"
        Me.cmbImprimir.Size = New System.Drawing.Size(24, 24)
        Me.cmbImprimir.TabIndex = 0
        '
        'fwiRuta
        '
        Me.fwiRuta.Enabled = False
        Me.fwiRuta.Location = New System.Drawing.Point(30, 59)
        Me.fwiRuta.Name = "fwiRuta"
        Me.fwiRuta.Size = New System.Drawing.Size(403, 21)
        Me.fwiRuta.TabIndex = 2
        '
        'fwiDescPlano
        '
        Me.fwiDescPlano.Enabled = False
        Me.fwiDescPlano.Location = New System.Drawing.Point(89, 32)
        Me.fwiDescPlano.Name = "fwiDescPlano"
        Me.fwiDescPlano.Size = New System.Drawing.Size(423, 21)
        Me.fwiDescPlano.TabIndex = 5
        '
        'lblfwiDescPlano
        '
        Me.lblfwiDescPlano.Location = New System.Drawing.Point(8, 32)
        Me.lblfwiDescPlano.Name = "lblfwiDescPlano"
        Me.lblfwiDescPlano.Size = New System.Drawing.Size(70, 17)
        Me.lblfwiDescPlano.TabIndex = 9
        Me.lblfwiDescPlano.Text = "Desc. Plano"
        '
        'fwicodigoPlano
        '
        Me.fwicodigoPlano.Enabled = False
        Me.fwicodigoPlano.Location = New System.Drawing.Point(376, 8)
        Me.fwicodigoPlano.Name = "fwicodigoPlano"
        Me.fwicodigoPlano.Size = New System.Drawing.Size(136, 21)
        Me.fwicodigoPlano.TabIndex = 4
        '
        'lblfwicodigoPlano
        '
        Me.lblfwicodigoPlano.Location = New System.Drawing.Point(320, 8)
        Me.lblfwicodigoPlano.Name = "lblfwicodigoPlano"
        Me.lblfwicodigoPlano.Size = New System.Drawing.Size(35, 17)
        Me.lblfwicodigoPlano.TabIndex = 10
        Me.lblfwicodigoPlano.Text = "Plano"
        '
        'fwiIdArticulo
        '
        Me.fwiIdArticulo.Enabled = False
        Me.fwiIdArticulo.Location = New System.Drawing.Point(89, 8)
        Me.fwiIdArticulo.Name = "fwiIdArticulo"
        Me.fwiIdArticulo.Size = New System.Drawing.Size(127, 21)
        Me.fwiIdArticulo.TabIndex = 3
        '
        'lblfwiIdArticulo
        '
        Me.lblfwiIdArticulo.Location = New System.Drawing.Point(8, 8)
        Me.lblfwiIdArticulo.Name = "lblfwiIdArticulo"
        Me.lblfwiIdArticulo.Size = New System.Drawing.Size(47, 17)
        Me.lblfwiIdArticulo.TabIndex = 11
        Me.lblfwiIdArticulo.Text = "Articulo"
        '
        'frmArticuloPlano
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(520, 341)
        Me.Controls.Add(Me.cmbVincular)
        Me.Controls.Add(Me.cmbGuardarComo)
        Me.Controls.Add(Me.cmbRuta)
        Me.Controls.Add(Me.cmbImprimir)
        Me.Controls.Add(Me.fwiRuta)
        Me.Controls.Add(Me.lblfwiDescPlano)
        Me.Controls.Add(Me.fwiDescPlano)
        Me.Controls.Add(Me.lblfwicodigoPlano)
        Me.Controls.Add(Me.fwicodigoPlano)
        Me.Controls.Add(Me.lblfwiIdArticulo)
        Me.Controls.Add(Me.fwiIdArticulo)
        Me.Name = "frmArticuloPlano"
        Me.Text = """Planos"""
        Me.ResumeLayout(False)

    End Sub

End Class
