Option Compare Text

Partial Class frmEmbalaje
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
    Friend WithEvents CancelButt As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents OKButton As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FraContenedor As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents fwiQContenedor As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiQContenedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiIDArticuloContenedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiIDArticuloContenedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiIDArticuloContenedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FraEmbalaje As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents fwiQEmbalaje As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiIDArticuloEmbalaje As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblcfwiIDArticuloEmbalaje As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblfwiQEmbalaje As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiIDArticuloEmbalaje As Cyrinex.Expertis.Engine.UI.Label

    'Requerido por el Diseñador de Windows Forms
    'Puede modificarse usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.CancelButt = New Cyrinex.Expertis.Engine.UI.Button
        Me.OKButton = New Cyrinex.Expertis.Engine.UI.Button
        Me.FraContenedor = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fwiQContenedor = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiQContenedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiIDArticuloContenedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiIDArticuloContenedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiIDArticuloContenedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FraEmbalaje = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fwiQEmbalaje = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiIDArticuloEmbalaje = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcfwiIDArticuloEmbalaje = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblfwiQEmbalaje = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiIDArticuloEmbalaje = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel1.suspendlayout()
        Me.FraContenedor.SuspendLayout()
        Me.FraEmbalaje.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CancelButt)
        Me.Panel1.Controls.Add(Me.OKButton)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 181)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(536, 40)
        Me.Panel1.TabIndex = 30
        '
        'CancelButt
        '
        Me.CancelButt.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButt.Location = New System.Drawing.Point(272, 4)
        Me.CancelButt.Name = "CancelButt"
        Me.CancelButt.Size = New System.Drawing.Size(81, 32)
        Me.CancelButt.TabIndex = 7
        Me.CancelButt.Text = "Cancelar"
        '
        'OKButton
        '
        Me.OKButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OKButton.Location = New System.Drawing.Point(176, 4)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(81, 32)
        Me.OKButton.TabIndex = 6
        Me.OKButton.Text = "Aceptar"
        '
        'FraContenedor
        '
        Me.FraContenedor.Controls.Add(Me.fwiQContenedor)
        Me.FraContenedor.Controls.Add(Me.lblfwiQContenedor)
        Me.FraContenedor.Controls.Add(Me.lblfwiIDArticuloContenedor)
        Me.FraContenedor.Controls.Add(Me.lblcfwiIDArticuloContenedor)
        Me.FraContenedor.Controls.Add(Me.fwiIDArticuloContenedor)
        Me.FraContenedor.Location = New System.Drawing.Point(8, 8)
        Me.FraContenedor.Name = "FraContenedor"
        Me.FraContenedor.Size = New System.Drawing.Size(520, 80)
        Me.FraContenedor.TabIndex = 31
        Me.FraContenedor.TabStop = False
        Me.FraContenedor.Text = "Contenedor"
        '
        'fwiQContenedor
        '
        Me.fwiQContenedor.DisabledBackColor = System.Drawing.Color.White
        Me.fwiQContenedor.Location = New System.Drawing.Point(136, 50)
        Me.fwiQContenedor.Name = "fwiQContenedor"
        Me.fwiQContenedor.Size = New System.Drawing.Size(80, 21)
        Me.fwiQContenedor.TabIndex = 34
        '
        'lblfwiQContenedor
        '
        Me.lblfwiQContenedor.Location = New System.Drawing.Point(16, 50)
        Me.lblfwiQContenedor.Name = "lblfwiQContenedor"
        Me.lblfwiQContenedor.Size = New System.Drawing.Size(123, 13)
        Me.lblfwiQContenedor.TabIndex = 31
        Me.lblfwiQContenedor.Tag = "IdRec=9344;"
        Me.lblfwiQContenedor.Text = "Piezas / Contenedor"
        '
        'lblfwiIDArticuloContenedor
        '
        Me.lblfwiIDArticuloContenedor.Location = New System.Drawing.Point(16, 25)
        Me.lblfwiIDArticuloContenedor.Name = "lblfwiIDArticuloContenedor"
        Me.lblfwiIDArticuloContenedor.Size = New System.Drawing.Size(102, 13)
        Me.lblfwiIDArticuloContenedor.TabIndex = 32
        Me.lblfwiIDArticuloContenedor.Tag = "IdRec=9346;"
        Me.lblfwiIDArticuloContenedor.Text = "Tipo Contenedor"
        '
        'lblcfwiIDArticuloContenedor
        '
        Me.lblcfwiIDArticuloContenedor.Location = New System.Drawing.Point(274, 25)
        Me.lblcfwiIDArticuloContenedor.Name = "lblcfwiIDArticuloContenedor"
        Me.lblcfwiIDArticuloContenedor.Size = New System.Drawing.Size(238, 21)
        Me.lblcfwiIDArticuloContenedor.TabIndex = 33
        '
        'fwiIDArticuloContenedor
        '
        Me.fwiIDArticuloContenedor.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDArticuloContenedor.EntityName = "Articulo"
        Me.fwiIDArticuloContenedor.Location = New System.Drawing.Point(136, 25)
        Me.fwiIDArticuloContenedor.Name = "fwiIDArticuloContenedor"
        Me.fwiIDArticuloContenedor.SecondaryDataFields = "IdArticulo"
        Me.fwiIDArticuloContenedor.Size = New System.Drawing.Size(136, 23)
        Me.fwiIDArticuloContenedor.TabIndex = 30
        '
        'FraEmbalaje
        '
        Me.FraEmbalaje.Controls.Add(Me.fwiQEmbalaje)
        Me.FraEmbalaje.Controls.Add(Me.fwiIDArticuloEmbalaje)
        Me.FraEmbalaje.Controls.Add(Me.lblcfwiIDArticuloEmbalaje)
        Me.FraEmbalaje.Controls.Add(Me.lblfwiQEmbalaje)
        Me.FraEmbalaje.Controls.Add(Me.lblfwiIDArticuloEmbalaje)
        Me.FraEmbalaje.Location = New System.Drawing.Point(8, 96)
        Me.FraEmbalaje.Name = "FraEmbalaje"
        Me.FraEmbalaje.Size = New System.Drawing.Size(520, 80)
        Me.FraEmbalaje.TabIndex = 32
        Me.FraEmbalaje.TabStop = False
        Me.FraEmbalaje.Text = "Embalaje"
        '
        'fwiQEmbalaje
        '
        Me.fwiQEmbalaje.DisabledBackColor = System.Drawing.Color.White
        Me.fwiQEmbalaje.Location = New System.Drawing.Point(136, 48)
        Me.fwiQEmbalaje.Name = "fwiQEmbalaje"
        Me.fwiQEmbalaje.Size = New System.Drawing.Size(80, 21)
        Me.fwiQEmbalaje.TabIndex = 33
        '
        'fwiIDArticuloEmbalaje
        '
        Me.fwiIDArticuloEmbalaje.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDArticuloEmbalaje.EntityName = "Articulo"
        Me.fwiIDArticuloEmbalaje.Location = New System.Drawing.Point(136, 24)
        Me.fwiIDArticuloEmbalaje.Name = "fwiIDArticuloEmbalaje"
        Me.fwiIDArticuloEmbalaje.SecondaryDataFields = "IdArticulo"
        Me.fwiIDArticuloEmbalaje.Size = New System.Drawing.Size(136, 23)
        Me.fwiIDArticuloEmbalaje.TabIndex = 32
        '
        'lblcfwiIDArticuloEmbalaje
        '
        Me.lblcfwiIDArticuloEmbalaje.Location = New System.Drawing.Point(274, 24)
        Me.lblcfwiIDArticuloEmbalaje.Name = "lblcfwiIDArticuloEmbalaje"
        Me.lblcfwiIDArticuloEmbalaje.Size = New System.Drawing.Size(238, 21)
        Me.lblcfwiIDArticuloEmbalaje.TabIndex = 31
        '
        'lblfwiQEmbalaje
        '
        Me.lblfwiQEmbalaje.Location = New System.Drawing.Point(16, 48)
        Me.lblfwiQEmbalaje.Name = "lblfwiQEmbalaje"
        Me.lblfwiQEmbalaje.Size = New System.Drawing.Size(109, 13)
        Me.lblfwiQEmbalaje.TabIndex = 29
        Me.lblfwiQEmbalaje.Tag = "IdRec=9345;"
        Me.lblfwiQEmbalaje.Text = "Piezas / Embalaje"
        '
        'lblfwiIDArticuloEmbalaje
        '
        Me.lblfwiIDArticuloEmbalaje.Location = New System.Drawing.Point(16, 24)
        Me.lblfwiIDArticuloEmbalaje.Name = "lblfwiIDArticuloEmbalaje"
        Me.lblfwiIDArticuloEmbalaje.Size = New System.Drawing.Size(88, 13)
        Me.lblfwiIDArticuloEmbalaje.TabIndex = 30
        Me.lblfwiIDArticuloEmbalaje.Tag = "IdRec=8970;"
        Me.lblfwiIDArticuloEmbalaje.Text = "Tipo Embalaje"
        '
        'frmEmbalaje
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(536, 221)
        Me.Controls.Add(Me.FraEmbalaje)
        Me.Controls.Add(Me.FraContenedor)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmEmbalaje"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Embalaje"
        Me.Panel1.ResumeLayout(False)
        Me.FraContenedor.ResumeLayout(False)
        Me.FraContenedor.PerformLayout()
        Me.FraEmbalaje.ResumeLayout(False)
        Me.FraEmbalaje.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
