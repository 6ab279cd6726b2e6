Partial Class FrmDeclaCompSust
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmOpciones As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents RadioComplementaria As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents RadioSustitutiva As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents LblNumDeclaAnt As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtNumDeclaAnt As Cyrinex.Expertis.Engine.UI.TextBox
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmDeclaCompSust))
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmOpciones = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtNumDeclaAnt = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.RadioSustitutiva = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.RadioComplementaria = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.LblNumDeclaAnt = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlButtons.suspendlayout()
        Me.FrmOpciones.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImgList
        '
        Me.ImgList.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 144)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(330, 48)
        Me.PnlButtons.TabIndex = 4
        '
        'BtnAceptar
        '
        Me.BtnAceptar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.far
        Me.BtnAceptar.ImageIndex = 0
        Me.BtnAceptar.ImageList = Me.ImgList
        Me.BtnAceptar.Location = New System.Drawing.Point(61, 8)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(96, 32)
        Me.BtnAceptar.TabIndex = 5
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.far
        Me.BtnCancelar.ImageIndex = 1
        Me.BtnCancelar.ImageList = Me.ImgList
        Me.BtnCancelar.Location = New System.Drawing.Point(173, 8)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(96, 32)
        Me.BtnCancelar.TabIndex = 6
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'FrmOpciones
        '
        Me.FrmOpciones.Controls.Add(Me.TxtNumDeclaAnt)
        Me.FrmOpciones.Controls.Add(Me.RadioSustitutiva)
        Me.FrmOpciones.Controls.Add(Me.RadioComplementaria)
        Me.FrmOpciones.Controls.Add(Me.LblNumDeclaAnt)
        Me.FrmOpciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmOpciones.Location = New System.Drawing.Point(0, 0)
        Me.FrmOpciones.Name = "FrmOpciones"
        Me.FrmOpciones.Size = New System.Drawing.Size(330, 144)
        Me.FrmOpciones.TabIndex = 0
        Me.FrmOpciones.TabStop = False
        Me.FrmOpciones.Text = "Opciones Declaración"
        '
        'TxtNumDeclaAnt
        '
        Me.TxtNumDeclaAnt.Enabled = False
        Me.TxtNumDeclaAnt.Location = New System.Drawing.Point(8, 112)
        Me.TxtNumDeclaAnt.MaxLength = 13
        Me.TxtNumDeclaAnt.Name = "TxtNumDeclaAnt"
        Me.TxtNumDeclaAnt.Size = New System.Drawing.Size(312, 21)
        Me.TxtNumDeclaAnt.TabIndex = 3
        '
        'RadioSustitutiva
        '
        Me.RadioSustitutiva.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioSustitutiva.Location = New System.Drawing.Point(8, 56)
        Me.RadioSustitutiva.Name = "RadioSustitutiva"
        Me.RadioSustitutiva.Size = New System.Drawing.Size(208, 23)
        Me.RadioSustitutiva.TabIndex = 2
        Me.RadioSustitutiva.Text = "Declaración Sustitutiva"
        '
        'RadioComplementaria
        '
        Me.RadioComplementaria.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RadioComplementaria.Location = New System.Drawing.Point(8, 24)
        Me.RadioComplementaria.Name = "RadioComplementaria"
        Me.RadioComplementaria.Size = New System.Drawing.Size(208, 23)
        Me.RadioComplementaria.TabIndex = 1
        Me.RadioComplementaria.Text = "Declaración Complementaria"
        '
        'LblNumDeclaAnt
        '
        Me.LblNumDeclaAnt.Location = New System.Drawing.Point(8, 88)
        Me.LblNumDeclaAnt.Name = "LblNumDeclaAnt"
        Me.LblNumDeclaAnt.Size = New System.Drawing.Size(169, 17)
        Me.LblNumDeclaAnt.TabIndex = 0
        Me.LblNumDeclaAnt.Text = "Número Declaración Anterior"
        Me.LblNumDeclaAnt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmDeclaCompSust
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(330, 192)
        Me.Controls.Add(Me.FrmOpciones)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDeclaCompSust"
        Me.Text = "Opciones Declaración Complementaria / Sustitutiva"
        Me.PnlButtons.ResumeLayout(False)
        Me.FrmOpciones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
