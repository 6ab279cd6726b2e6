<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRutaPlanControl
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

    Friend WithEvents lblInfo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImgButtons As System.Windows.Forms.ImageList
    Friend WithEvents CmdCancel As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmdContinuar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ULblRuta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblTitulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TvRutas As System.Windows.Forms.TreeView
    Friend WithEvents LblModificarRuta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PnlDatos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents AdvRuta As Cyrinex.Expertis.Engine.UI.AdvSearch

    'Requerido por el Diseñador de Windows Forms
    ''' <summary>
    ''' Método necesario para admitir el Diseñador. No se puede modificar el contenido del método con el editor de código.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRutaPlanControl))
        Me.CmdCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.CmdContinuar = New Cyrinex.Expertis.Engine.UI.Button
        Me.ULblRuta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblInfo = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTitulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.TvRutas = New System.Windows.Forms.TreeView
        Me.ImgButtons = New System.Windows.Forms.ImageList(Me.components)
        Me.LblModificarRuta = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PnlDatos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.AdvRuta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Panel1.suspendlayout()
        Me.PnlDatos.suspendlayout()
        Me.SuspendLayout()
        '
        'CmdCancel
        '
        Me.CmdCancel.Location = New System.Drawing.Point(416, 40)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.Size = New System.Drawing.Size(98, 32)
        Me.CmdCancel.TabIndex = 2
        Me.CmdCancel.Text = "C&ancelar"
        '
        'CmdContinuar
        '
        Me.CmdContinuar.Location = New System.Drawing.Point(312, 40)
        Me.CmdContinuar.Name = "CmdContinuar"
        Me.CmdContinuar.Size = New System.Drawing.Size(98, 32)
        Me.CmdContinuar.TabIndex = 1
        Me.CmdContinuar.Text = "&Continuar"
        '
        'ULblRuta
        '
        Me.ULblRuta.Location = New System.Drawing.Point(216, 8)
        Me.ULblRuta.Name = "ULblRuta"
        Me.ULblRuta.Size = New System.Drawing.Size(296, 21)
        Me.ULblRuta.TabIndex = 6
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(16, 224)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(477, 53)
        Me.lblInfo.TabIndex = 7
        '
        'LblTitulo
        '
        Me.LblTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.LblTitulo.Location = New System.Drawing.Point(0, 0)
        Me.LblTitulo.Name = "LblTitulo"
        Me.LblTitulo.Size = New System.Drawing.Size(520, 26)
        Me.LblTitulo.TabIndex = 8
        Me.LblTitulo.text = "Rutas seleccionadas en la estructura del artículo: "
        Me.LblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TvRutas
        '
        Me.TvRutas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TvRutas.ImageList = Me.ImgButtons
        Me.TvRutas.Location = New System.Drawing.Point(0, 26)
        Me.TvRutas.Name = "TvRutas"
        Me.TvRutas.Size = New System.Drawing.Size(520, 310)
        Me.TvRutas.TabIndex = 9
        '
        'ImgButtons
        '
        Me.ImgButtons.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImgButtons.ImageStream = CType(resources.GetObject("ImgButtons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgButtons.TransparentColor = System.Drawing.Color.Transparent
        '
        'LblModificarRuta
        '
        Me.LblModificarRuta.Location = New System.Drawing.Point(8, 8)
        Me.LblModificarRuta.Name = "LblModificarRuta"
        Me.LblModificarRuta.Size = New System.Drawing.Size(86, 17)
        Me.LblModificarRuta.TabIndex = 10
        Me.LblModificarRuta.text = "Modificar Ruta"
        Me.LblModificarRuta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TvRutas)
        Me.Panel1.Controls.Add(Me.LblTitulo)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(520, 336)
        Me.Panel1.TabIndex = 11
        '
        'PnlDatos
        '
        Me.PnlDatos.Controls.Add(Me.AdvRuta)
        Me.PnlDatos.Controls.Add(Me.LblModificarRuta)
        Me.PnlDatos.Controls.Add(Me.ULblRuta)
        Me.PnlDatos.Controls.Add(Me.CmdContinuar)
        Me.PnlDatos.Controls.Add(Me.CmdCancel)
        Me.PnlDatos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlDatos.Location = New System.Drawing.Point(0, 336)
        Me.PnlDatos.Name = "PnlDatos"
        Me.PnlDatos.Size = New System.Drawing.Size(520, 77)
        Me.PnlDatos.TabIndex = 12
        '
        'AdvRuta
        '
        Me.AdvRuta.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescRuta", Me.ULblRuta)})
        Me.AdvRuta.DisplayField = "IDRuta"
        Me.AdvRuta.EntityName = "Ruta"
        Me.AdvRuta.Location = New System.Drawing.Point(104, 8)
        Me.AdvRuta.Name = "AdvRuta"
        Me.AdvRuta.SecondaryDataFields = "IDRuta"
        Me.AdvRuta.Size = New System.Drawing.Size(104, 21)
        Me.AdvRuta.TabIndex = 11
        Me.AdvRuta.ViewName = "tbRuta"
        '
        'frmRutaPlanControl
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(520, 413)
        Me.Controls.Add(Me.PnlDatos)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRutaPlanControl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Impresión del Plan de Control"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Panel1.ResumeLayout(False)
        Me.PnlDatos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
