Option Compare Text

Partial Class frmEmbalaje
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Código generado por el Diseñador de Windows Forms "

    'required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents CancelButt As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents OKButton As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FraContenedor As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraEmbalaje As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents nbxQContenedor As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblnbxQContenedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lbladvIDArticuloContenedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcadvIDArticuloContenedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advIDArticuloContenedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents nbxQEmbalaje As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents advIDArticuloEmbalaje As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblcadvIDArticuloEmbalaje As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblnbxQEmbalaje As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lbladvIDArticuloEmbalaje As Cyrinex.Expertis.Engine.UI.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.CancelButt = New Cyrinex.Expertis.Engine.UI.Button
        Me.OKButton = New Cyrinex.Expertis.Engine.UI.Button
        Me.FraContenedor = New Cyrinex.Expertis.Engine.UI.Frame
        Me.nbxQContenedor = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblnbxQContenedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lbladvIDArticuloContenedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcadvIDArticuloContenedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDArticuloContenedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FraEmbalaje = New Cyrinex.Expertis.Engine.UI.Frame
        Me.nbxQEmbalaje = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.advIDArticuloEmbalaje = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcadvIDArticuloEmbalaje = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblnbxQEmbalaje = New Cyrinex.Expertis.Engine.UI.Label
        Me.lbladvIDArticuloEmbalaje = New Cyrinex.Expertis.Engine.UI.Label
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
        Me.FraContenedor.Controls.Add(Me.nbxQContenedor)
        Me.FraContenedor.Controls.Add(Me.lblnbxQContenedor)
        Me.FraContenedor.Controls.Add(Me.lbladvIDArticuloContenedor)
        Me.FraContenedor.Controls.Add(Me.lblcadvIDArticuloContenedor)
        Me.FraContenedor.Controls.Add(Me.advIDArticuloContenedor)
        Me.FraContenedor.Location = New System.Drawing.Point(8, 8)
        Me.FraContenedor.Name = "FraContenedor"
        Me.FraContenedor.Size = New System.Drawing.Size(520, 80)
        Me.FraContenedor.TabIndex = 31
        Me.FraContenedor.TabStop = False
        Me.FraContenedor.Text = "Contenedor"
        '
        'nbxQContenedor
        '
        Me.nbxQContenedor.Location = New System.Drawing.Point(136, 50)
        Me.nbxQContenedor.Name = "nbxQContenedor"
        Me.nbxQContenedor.Size = New System.Drawing.Size(80, 21)
        Me.nbxQContenedor.TabIndex = 34
        '
        'lblnbxQContenedor
        '
        Me.lblnbxQContenedor.Location = New System.Drawing.Point(16, 50)
        Me.lblnbxQContenedor.Name = "lblnbxQContenedor"
        Me.lblnbxQContenedor.Size = New System.Drawing.Size(118, 17)
        Me.lblnbxQContenedor.TabIndex = 31
        Me.lblnbxQContenedor.Tag = "IdRec=9344;"
        Me.lblnbxQContenedor.Text = "Piezas / Contenedor"
        '
        'lbladvIDArticuloContenedor
        '
        Me.lbladvIDArticuloContenedor.Location = New System.Drawing.Point(16, 25)
        Me.lbladvIDArticuloContenedor.Name = "lbladvIDArticuloContenedor"
        Me.lbladvIDArticuloContenedor.Size = New System.Drawing.Size(98, 17)
        Me.lbladvIDArticuloContenedor.TabIndex = 32
        Me.lbladvIDArticuloContenedor.Tag = "IdRec=9346;"
        Me.lbladvIDArticuloContenedor.Text = "Tipo Contenedor"
        '
        'lblcadvIDArticuloContenedor
        '
        Me.lblcadvIDArticuloContenedor.Location = New System.Drawing.Point(274, 25)
        Me.lblcadvIDArticuloContenedor.Name = "lblcadvIDArticuloContenedor"
        Me.lblcadvIDArticuloContenedor.Size = New System.Drawing.Size(238, 21)
        Me.lblcadvIDArticuloContenedor.TabIndex = 33
        '
        'advIDArticuloContenedor
        '
        Me.advIDArticuloContenedor.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescArticulo", Me.lblcadvIDArticuloContenedor)})
        Me.advIDArticuloContenedor.EntityName = "Articulo"
        Me.advIDArticuloContenedor.Location = New System.Drawing.Point(136, 25)
        Me.advIDArticuloContenedor.Name = "advIDArticuloContenedor"
        Me.advIDArticuloContenedor.SecondaryDataFields = "IdArticulo"
        Me.advIDArticuloContenedor.Size = New System.Drawing.Size(136, 21)
        Me.advIDArticuloContenedor.TabIndex = 30
        '
        'FraEmbalaje
        '
        Me.FraEmbalaje.Controls.Add(Me.nbxQEmbalaje)
        Me.FraEmbalaje.Controls.Add(Me.advIDArticuloEmbalaje)
        Me.FraEmbalaje.Controls.Add(Me.lblcadvIDArticuloEmbalaje)
        Me.FraEmbalaje.Controls.Add(Me.lblnbxQEmbalaje)
        Me.FraEmbalaje.Controls.Add(Me.lbladvIDArticuloEmbalaje)
        Me.FraEmbalaje.Location = New System.Drawing.Point(8, 96)
        Me.FraEmbalaje.Name = "FraEmbalaje"
        Me.FraEmbalaje.Size = New System.Drawing.Size(520, 80)
        Me.FraEmbalaje.TabIndex = 32
        Me.FraEmbalaje.TabStop = False
        Me.FraEmbalaje.Text = "Embalaje"
        '
        'nbxQEmbalaje
        '
        Me.nbxQEmbalaje.Location = New System.Drawing.Point(136, 48)
        Me.nbxQEmbalaje.Name = "nbxQEmbalaje"
        Me.nbxQEmbalaje.Size = New System.Drawing.Size(80, 21)
        Me.nbxQEmbalaje.TabIndex = 33
        '
        'advIDArticuloEmbalaje
        '
        Me.advIDArticuloEmbalaje.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescArticulo", Me.lblcadvIDArticuloEmbalaje)})
        Me.advIDArticuloEmbalaje.EntityName = "Articulo"
        Me.advIDArticuloEmbalaje.Location = New System.Drawing.Point(136, 24)
        Me.advIDArticuloEmbalaje.Name = "advIDArticuloEmbalaje"
        Me.advIDArticuloEmbalaje.SecondaryDataFields = "IdArticulo"
        Me.advIDArticuloEmbalaje.Size = New System.Drawing.Size(136, 21)
        Me.advIDArticuloEmbalaje.TabIndex = 32
        '
        'lblcadvIDArticuloEmbalaje
        '
        Me.lblcadvIDArticuloEmbalaje.Location = New System.Drawing.Point(274, 24)
        Me.lblcadvIDArticuloEmbalaje.Name = "lblcadvIDArticuloEmbalaje"
        Me.lblcadvIDArticuloEmbalaje.Size = New System.Drawing.Size(238, 21)
        Me.lblcadvIDArticuloEmbalaje.TabIndex = 31
        '
        'lblnbxQEmbalaje
        '
        Me.lblnbxQEmbalaje.Location = New System.Drawing.Point(16, 48)
        Me.lblnbxQEmbalaje.Name = "lblnbxQEmbalaje"
        Me.lblnbxQEmbalaje.Size = New System.Drawing.Size(105, 17)
        Me.lblnbxQEmbalaje.TabIndex = 29
        Me.lblnbxQEmbalaje.Tag = "IdRec=9345;"
        Me.lblnbxQEmbalaje.Text = "Piezas / Embalaje"
        '
        'lbladvIDArticuloEmbalaje
        '
        Me.lbladvIDArticuloEmbalaje.Location = New System.Drawing.Point(16, 24)
        Me.lbladvIDArticuloEmbalaje.Name = "lbladvIDArticuloEmbalaje"
        Me.lbladvIDArticuloEmbalaje.Size = New System.Drawing.Size(85, 17)
        Me.lbladvIDArticuloEmbalaje.TabIndex = 30
        Me.lbladvIDArticuloEmbalaje.Tag = "IdRec=8970;"
        Me.lbladvIDArticuloEmbalaje.Text = "Tipo Embalaje"
        '
        'frmEmbalaje
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(536, 221)
        Me.Controls.Add(Me.FraEmbalaje)
        Me.Controls.Add(Me.FraContenedor)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmEmbalaje"
        Me.Text = "Embalaje"
        Me.Panel1.ResumeLayout(False)
        Me.FraContenedor.ResumeLayout(False)
        Me.FraEmbalaje.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
