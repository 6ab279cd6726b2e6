<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCambiarContador
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
    Friend WithEvents FrmDatos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents LblContador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ULblDescContador As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ULblDescTipoAlbaran As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvTipoAlbaran As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblTipoAlbaran As Cyrinex.Expertis.Engine.UI.Label

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCambiarContador))
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.FrmDatos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ULblDescTipoAlbaran = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvTipoAlbaran = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblDescContador = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblTipoAlbaran = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmDatos.SuspendLayout()
        Me.PnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImgList
        '
        Me.ImgList.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        '
        'FrmDatos
        '
        Me.FrmDatos.Controls.Add(Me.ULblDescTipoAlbaran)
        Me.FrmDatos.Controls.Add(Me.AdvTipoAlbaran)
        Me.FrmDatos.Controls.Add(Me.LblTipoAlbaran)
        Me.FrmDatos.Controls.Add(Me.ULblDescContador)
        Me.FrmDatos.Controls.Add(Me.AdvContador)
        Me.FrmDatos.Controls.Add(Me.LblContador)
        Me.FrmDatos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDatos.Location = New System.Drawing.Point(0, 0)
        Me.FrmDatos.Name = "FrmDatos"
        Me.FrmDatos.Size = New System.Drawing.Size(450, 136)
        Me.FrmDatos.TabIndex = 0
        Me.FrmDatos.TabStop = False
        Me.FrmDatos.Text = "Datos Nuevo Contador"
        '
        'ULblDescTipoAlbaran
        '
        Me.ULblDescTipoAlbaran.Location = New System.Drawing.Point(176, 104)
        Me.ULblDescTipoAlbaran.Name = "ULblDescTipoAlbaran"
        Me.ULblDescTipoAlbaran.Size = New System.Drawing.Size(264, 23)
        Me.ULblDescTipoAlbaran.TabIndex = 5
        '
        'AdvTipoAlbaran
        '
        Me.AdvTipoAlbaran.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescTipoAlbaran", Me.ULblDescTipoAlbaran)})
        Me.AdvTipoAlbaran.EntityName = "TipoAlbaran"
        Me.AdvTipoAlbaran.Location = New System.Drawing.Point(8, 104)
        Me.AdvTipoAlbaran.Name = "AdvTipoAlbaran"
        Me.AdvTipoAlbaran.SecondaryDataFields = "IDTipoAlbaran"
        Me.AdvTipoAlbaran.Size = New System.Drawing.Size(152, 23)
        Me.AdvTipoAlbaran.TabIndex = 2
        '
        'ULblDescContador
        '
        Me.ULblDescContador.Location = New System.Drawing.Point(176, 48)
        Me.ULblDescContador.Name = "ULblDescContador"
        Me.ULblDescContador.Size = New System.Drawing.Size(264, 23)
        Me.ULblDescContador.TabIndex = 2
        '
        'LblTipoAlbaran
        '
        Me.LblTipoAlbaran.Location = New System.Drawing.Point(8, 80)
        Me.LblTipoAlbaran.Name = "LblTipoAlbaran"
        Me.LblTipoAlbaran.Size = New System.Drawing.Size(76, 17)
        Me.LblTipoAlbaran.TabIndex = 3
        Me.LblTipoAlbaran.Text = "Tipo Albarán"
        Me.LblTipoAlbaran.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvContador
        '
        Me.AdvContador.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescContador", Me.ULblDescContador)})
        Me.AdvContador.EntityName = "Contador"
        Me.AdvContador.Location = New System.Drawing.Point(8, 48)
        Me.AdvContador.Name = "AdvContador"
        Me.AdvContador.SecondaryDataFields = "IDContador"
        Me.AdvContador.Size = New System.Drawing.Size(152, 23)
        Me.AdvContador.TabIndex = 1
        '
        'LblContador
        '
        Me.LblContador.Location = New System.Drawing.Point(8, 24)
        Me.LblContador.Name = "LblContador"
        Me.LblContador.Size = New System.Drawing.Size(56, 17)
        Me.LblContador.TabIndex = 0
        Me.LblContador.Text = "Contador"
        Me.LblContador.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 136)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(450, 56)
        Me.PnlButtons.TabIndex = 3
        '
        'BtnCancelar
        '
        Me.BtnCancelar.ImageIndex = 1
        Me.BtnCancelar.ImageList = Me.ImgList
        Me.BtnCancelar.Location = New System.Drawing.Point(233, 8)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(96, 40)
        Me.BtnCancelar.TabIndex = 5
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.ImageIndex = 0
        Me.BtnAceptar.ImageList = Me.ImgList
        Me.BtnAceptar.Location = New System.Drawing.Point(121, 8)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(96, 40)
        Me.BtnAceptar.TabIndex = 4
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'frmCambiarContador
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(450, 192)
        Me.Controls.Add(Me.FrmDatos)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCambiarContador"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cambiar Contador Albaranes"
        Me.FrmDatos.ResumeLayout(False)
        Me.PnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
