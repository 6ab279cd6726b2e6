Partial Class FrmNombreFichero
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents TxtNomFichero As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblFichero As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblExtension As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmNombreFichero))
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblFichero = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtNomFichero = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblExtension = New Cyrinex.Expertis.Engine.UI.Label
        Me.SuspendLayout()
        '
        'BtnAceptar
        '
        Me.BtnAceptar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.BtnAceptar.ImageIndex = 0
        Me.BtnAceptar.ImageList = Me.ImgList
        Me.BtnAceptar.Location = New System.Drawing.Point(45, 96)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(112, 24)
        Me.BtnAceptar.TabIndex = 1
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'ImgList
        '
        Me.ImgList.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        '
        'BtnCancelar
        '
        Me.BtnCancelar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.BtnCancelar.ImageIndex = 1
        Me.BtnCancelar.ImageList = Me.ImgList
        Me.BtnCancelar.Location = New System.Drawing.Point(181, 96)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(112, 24)
        Me.BtnCancelar.TabIndex = 2
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'LblFichero
        '
        Me.LblFichero.Location = New System.Drawing.Point(8, 8)
        Me.LblFichero.Name = "LblFichero"
        Me.LblFichero.Size = New System.Drawing.Size(262, 17)
        Me.LblFichero.TabIndex = 2
        Me.LblFichero.Text = "Establezca un nuevo nombre para el Fichero:"
        '
        'TxtNomFichero
        '
        Me.TxtNomFichero.Location = New System.Drawing.Point(8, 32)
        Me.TxtNomFichero.Name = "TxtNomFichero"
        Me.TxtNomFichero.Size = New System.Drawing.Size(320, 21)
        Me.TxtNomFichero.TabIndex = 0
        '
        'LblExtension
        '
        Me.LblExtension.Location = New System.Drawing.Point(8, 56)
        Me.LblExtension.Name = "LblExtension"
        Me.LblExtension.Size = New System.Drawing.Size(320, 23)
        Me.LblExtension.TabIndex = 3
        Me.LblExtension.Text = "(si se introduce una extensión no se tendrá en cuenta a la hora de generar el fiche" & _
            "ro)"
        Me.LblExtension.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmNombreFichero
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(338, 127)
        Me.Controls.Add(Me.LblExtension)
        Me.Controls.Add(Me.TxtNomFichero)
        Me.Controls.Add(Me.LblFichero)
        Me.Controls.Add(Me.BtnCancelar)
        Me.Controls.Add(Me.BtnAceptar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmNombreFichero"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Establecer un nuevo nombre de Fichero"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.ResumeLayout(False)

    End Sub

End Class
