<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCopiarPlantilla
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents BtnCopiar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmOpciones As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents AdvModeloDestino As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvModeloOrigen As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmCopiarPlantilla))
        Me.FrmOpciones = New Cyrinex.Expertis.Engine.UI.Frame
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCopiar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.LblModeloOrigen = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblModeloDestino = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvModeloDestino = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblDescOrigen = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ULblDescDestino = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvModeloOrigen = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FrmOpciones.SuspendLayout()
        Me.PnlButtons.suspendlayout()
        Me.SuspendLayout()
        '
        'FrmOpciones
        '
        Me.FrmOpciones.Controls.Add(Me.AdvModeloOrigen)
        Me.FrmOpciones.Controls.Add(Me.ULblDescDestino)
        Me.FrmOpciones.Controls.Add(Me.ULblDescOrigen)
        Me.FrmOpciones.Controls.Add(Me.AdvModeloDestino)
        Me.FrmOpciones.Controls.Add(Me.LblModeloDestino)
        Me.FrmOpciones.Controls.Add(Me.LblModeloOrigen)
        Me.FrmOpciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmOpciones.Location = New System.Drawing.Point(0, 0)
        Me.FrmOpciones.Name = "FrmOpciones"
        Me.FrmOpciones.Size = New System.Drawing.Size(418, 136)
        Me.FrmOpciones.TabIndex = 0
        Me.FrmOpciones.TabStop = False
        Me.FrmOpciones.Text = "Datos Copia Plantilla"
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnCopiar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 136)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(418, 48)
        Me.PnlButtons.TabIndex = 3
        '
        'BtnCopiar
        '
        Me.BtnCopiar.ImageIndex = 0
        Me.BtnCopiar.ImageList = Me.ImgList
        Me.BtnCopiar.Location = New System.Drawing.Point(69, 8)
        Me.BtnCopiar.Name = "BtnCopiar"
        Me.BtnCopiar.Size = New System.Drawing.Size(112, 32)
        Me.BtnCopiar.TabIndex = 4
        Me.BtnCopiar.Text = "C&opiar"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.ImageIndex = 1
        Me.BtnCancelar.ImageList = Me.ImgList
        Me.BtnCancelar.Location = New System.Drawing.Point(197, 8)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(112, 32)
        Me.BtnCancelar.TabIndex = 5
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'ImgList
        '
        Me.ImgList.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        '
        'LblModeloOrigen
        '
        Me.LblModeloOrigen.Location = New System.Drawing.Point(8, 24)
        Me.LblModeloOrigen.Name = "LblModeloOrigen"
        Me.LblModeloOrigen.Size = New System.Drawing.Size(86, 17)
        Me.LblModeloOrigen.TabIndex = 0
        Me.LblModeloOrigen.Text = "Modelo Origen"
        Me.LblModeloOrigen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblModeloDestino
        '
        Me.LblModeloDestino.Location = New System.Drawing.Point(8, 80)
        Me.LblModeloDestino.Name = "LblModeloDestino"
        Me.LblModeloDestino.Size = New System.Drawing.Size(91, 17)
        Me.LblModeloDestino.TabIndex = 2
        Me.LblModeloDestino.Text = "Modelo Destino"
        Me.LblModeloDestino.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvModeloDestino
        '
        Me.AdvModeloDestino.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescModelo", Me.ULblDescDestino)})
        Me.AdvModeloDestino.EntityName = "FicherosModelo"
        Me.AdvModeloDestino.Location = New System.Drawing.Point(8, 104)
        Me.AdvModeloDestino.Name = "AdvModeloDestino"
        Me.AdvModeloDestino.SecondaryDataFields = "IDModelo"
        Me.AdvModeloDestino.Size = New System.Drawing.Size(88, 23)
        Me.AdvModeloDestino.TabIndex = 2
        '
        'ULblDescOrigen
        '
        Me.ULblDescOrigen.Location = New System.Drawing.Point(104, 48)
        Me.ULblDescOrigen.Name = "ULblDescOrigen"
        Me.ULblDescOrigen.Size = New System.Drawing.Size(304, 23)
        Me.ULblDescOrigen.TabIndex = 4
        '
        'ULblDescDestino
        '
        Me.ULblDescDestino.Location = New System.Drawing.Point(104, 104)
        Me.ULblDescDestino.Name = "ULblDescDestino"
        Me.ULblDescDestino.Size = New System.Drawing.Size(304, 24)
        Me.ULblDescDestino.TabIndex = 5
        '
        'AdvModeloOrigen
        '
        Me.AdvModeloOrigen.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescModelo", Me.ULblDescOrigen)})
        Me.AdvModeloOrigen.EntityName = "FicherosModelo"
        Me.AdvModeloOrigen.Location = New System.Drawing.Point(8, 48)
        Me.AdvModeloOrigen.Name = "AdvModeloOrigen"
        Me.AdvModeloOrigen.SecondaryDataFields = "IDModelo"
        Me.AdvModeloOrigen.Size = New System.Drawing.Size(88, 23)
        Me.AdvModeloOrigen.TabIndex = 1
        '
        'FrmCopiarPlantilla
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(418, 184)
        Me.Controls.Add(Me.FrmOpciones)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCopiarPlantilla"
        Me.Text = "Copiar Datos Plantilla"
        Me.FrmOpciones.ResumeLayout(False)
        Me.PnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblModeloOrigen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblModeloDestino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblDescOrigen As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ULblDescDestino As Cyrinex.Expertis.Engine.UI.UnderLineLabel
End Class
