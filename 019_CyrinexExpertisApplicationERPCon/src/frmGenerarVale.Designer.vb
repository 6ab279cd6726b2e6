<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGenerarVale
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
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FrmDatosGenerar As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblVale As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtObservaciones As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents LblFechaCaducidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblImporte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblObservaciones As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtVale As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents NtbImporte As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ClbFechaCad As Cyrinex.Expertis.Engine.UI.CalendarBox

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmGenerarVale))
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmDatosGenerar = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtVale = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtObservaciones = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.NtbImporte = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ClbFechaCad = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblObservaciones = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblImporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaCaducidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblVale = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlButtons.suspendlayout()
        Me.FrmDatosGenerar.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 240)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(322, 56)
        Me.PnlButtons.TabIndex = 5
        '
        'BtnCancelar
        '
        Me.BtnCancelar.ImageIndex = 1
        Me.BtnCancelar.ImageList = Me.ImgList
        Me.BtnCancelar.Location = New System.Drawing.Point(221, 8)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(96, 40)
        Me.BtnCancelar.TabIndex = 7
        Me.BtnCancelar.Text = "&Cancelar (F12)"
        '
        'ImgList
        '
        Me.ImgList.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        '
        'BtnAceptar
        '
        Me.BtnAceptar.ImageIndex = 0
        Me.BtnAceptar.ImageList = Me.ImgList
        Me.BtnAceptar.Location = New System.Drawing.Point(109, 8)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(96, 40)
        Me.BtnAceptar.TabIndex = 6
        Me.BtnAceptar.Text = "&Aceptar (F11)"
        '
        'FrmDatosGenerar
        '
        Me.FrmDatosGenerar.Controls.Add(Me.TxtVale)
        Me.FrmDatosGenerar.Controls.Add(Me.TxtObservaciones)
        Me.FrmDatosGenerar.Controls.Add(Me.NtbImporte)
        Me.FrmDatosGenerar.Controls.Add(Me.ClbFechaCad)
        Me.FrmDatosGenerar.Controls.Add(Me.LblObservaciones)
        Me.FrmDatosGenerar.Controls.Add(Me.LblImporte)
        Me.FrmDatosGenerar.Controls.Add(Me.LblFechaCaducidad)
        Me.FrmDatosGenerar.Controls.Add(Me.LblVale)
        Me.FrmDatosGenerar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDatosGenerar.Location = New System.Drawing.Point(0, 0)
        Me.FrmDatosGenerar.Name = "FrmDatosGenerar"
        Me.FrmDatosGenerar.Size = New System.Drawing.Size(322, 240)
        Me.FrmDatosGenerar.TabIndex = 0
        Me.FrmDatosGenerar.TabStop = False
        Me.FrmDatosGenerar.Text = "Datos Vale"
        '
        'TxtVale
        '
        Me.TxtVale.Location = New System.Drawing.Point(120, 24)
        Me.TxtVale.Name = "TxtVale"
        Me.TxtVale.ReadOnly = True
        Me.TxtVale.Size = New System.Drawing.Size(144, 21)
        Me.TxtVale.TabIndex = 1
        '
        'TxtObservaciones
        '
        Me.TxtObservaciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TxtObservaciones.Location = New System.Drawing.Point(3, 141)
        Me.TxtObservaciones.Multiline = True
        Me.TxtObservaciones.Name = "TxtObservaciones"
        Me.TxtObservaciones.Size = New System.Drawing.Size(316, 96)
        Me.TxtObservaciones.TabIndex = 4
        '
        'NtbImporte
        '
        Me.NtbImporte.Location = New System.Drawing.Point(120, 88)
        Me.NtbImporte.Name = "NtbImporte"
        Me.NtbImporte.Size = New System.Drawing.Size(144, 21)
        Me.NtbImporte.TabIndex = 3
        '
        'ClbFechaCad
        '
        Me.ClbFechaCad.Location = New System.Drawing.Point(120, 56)
        Me.ClbFechaCad.Name = "ClbFechaCad"
        Me.ClbFechaCad.Size = New System.Drawing.Size(144, 21)
        Me.ClbFechaCad.TabIndex = 2
        '
        'LblObservaciones
        '
        Me.LblObservaciones.Location = New System.Drawing.Point(8, 120)
        Me.LblObservaciones.Name = "LblObservaciones"
        Me.LblObservaciones.Size = New System.Drawing.Size(87, 17)
        Me.LblObservaciones.TabIndex = 3
        Me.LblObservaciones.Text = "Observaciones"
        Me.LblObservaciones.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblImporte
        '
        Me.LblImporte.Location = New System.Drawing.Point(8, 88)
        Me.LblImporte.Name = "LblImporte"
        Me.LblImporte.Size = New System.Drawing.Size(50, 17)
        Me.LblImporte.TabIndex = 2
        Me.LblImporte.Text = "Importe"
        Me.LblImporte.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaCaducidad
        '
        Me.LblFechaCaducidad.Location = New System.Drawing.Point(8, 56)
        Me.LblFechaCaducidad.Name = "LblFechaCaducidad"
        Me.LblFechaCaducidad.TabIndex = 1
        Me.LblFechaCaducidad.Text = "Fecha Caducidad"
        Me.LblFechaCaducidad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblVale
        '
        Me.LblVale.Location = New System.Drawing.Point(8, 24)
        Me.LblVale.Name = "LblVale"
        Me.LblVale.Size = New System.Drawing.Size(29, 17)
        Me.LblVale.TabIndex = 0
        Me.LblVale.Text = "Vale"
        Me.LblVale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmGenerarVale
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(322, 296)
        Me.Controls.Add(Me.FrmDatosGenerar)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGenerarVale"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generar Vale"
        Me.PnlButtons.ResumeLayout(False)
        Me.FrmDatosGenerar.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
