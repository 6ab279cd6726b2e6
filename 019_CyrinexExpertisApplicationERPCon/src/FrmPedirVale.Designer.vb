Partial Class frmPedirVale
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnValesPend As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmVales As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents TxtObservaciones As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents NtbImporte As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ClbFechaCad As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblObservaciones As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblImporte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaCaducidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblVale As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvVale As Cyrinex.Expertis.Engine.UI.AdvSearch

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()

        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPedirVale))
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.BtnValesPend = New Cyrinex.Expertis.Engine.UI.Button()
        Me.FrmVales = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.AdvVale = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.TxtObservaciones = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.NtbImporte = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.ClbFechaCad = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.LblObservaciones = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblImporte = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblFechaCaducidad = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblVale = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Panel1.suspendlayout()
        Me.FrmVales.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BtnCancelar)
        Me.Panel1.Controls.Add(Me.BtnAceptar)
        Me.Panel1.Controls.Add(Me.BtnValesPend)
        Me.Panel1.dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 224)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(378, 56)
        Me.Panel1.TabIndex = 5
        '
        'BtnCancelar
        '
        Me.BtnCancelar.ImageIndex = 1
        Me.BtnCancelar.ImageList = Me.ImgList
        Me.BtnCancelar.Location = New System.Drawing.Point(272, 8)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(96, 40)
        Me.BtnCancelar.TabIndex = 8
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
        Me.BtnAceptar.Location = New System.Drawing.Point(168, 8)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(96, 40)
        Me.BtnAceptar.TabIndex = 7
        Me.BtnAceptar.Text = "&Aceptar (F11)"
        '
        'BtnValesPend
        '
        Me.BtnValesPend.ImageIndex = 2
        Me.BtnValesPend.ImageList = Me.ImgList
        Me.BtnValesPend.Location = New System.Drawing.Point(8, 8)
        Me.BtnValesPend.Name = "BtnValesPend"
        Me.BtnValesPend.Size = New System.Drawing.Size(128, 40)
        Me.BtnValesPend.TabIndex = 6
        Me.BtnValesPend.Text = "&Vales Pendientes (F10)"
        '
        'FrmVales
        '
        Me.FrmVales.Controls.Add(Me.AdvVale)
        Me.FrmVales.Controls.Add(Me.TxtObservaciones)
        Me.FrmVales.Controls.Add(Me.NtbImporte)
        Me.FrmVales.Controls.Add(Me.ClbFechaCad)
        Me.FrmVales.Controls.Add(Me.LblObservaciones)
        Me.FrmVales.Controls.Add(Me.LblImporte)
        Me.FrmVales.Controls.Add(Me.LblFechaCaducidad)
        Me.FrmVales.Controls.Add(Me.LblVale)
        Me.FrmVales.dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmVales.Location = New System.Drawing.Point(0, 0)
        Me.FrmVales.Name = "FrmVales"
        Me.FrmVales.Size = New System.Drawing.Size(378, 224)
        Me.FrmVales.TabIndex = 0
        Me.FrmVales.TabStop = False
        Me.FrmVales.Text = "Datos Vales"
        '
        'AdvVale
        '
        Me.AdvVale.EntityName = "TPVVale"
        Me.AdvVale.Location = New System.Drawing.Point(120, 16)
        Me.AdvVale.Name = "AdvVale"
        Me.AdvVale.SecondaryDataFields = "IDVale"
        Me.AdvVale.Size = New System.Drawing.Size(144, 23)
        Me.AdvVale.TabIndex = 1
        Me.AdvVale.ViewName = "vFrmTPVValesPendientes"
        '
        'TxtObservaciones
        '
        Me.TxtObservaciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TxtObservaciones.Location = New System.Drawing.Point(3, 125)
        Me.TxtObservaciones.Multiline = True
        Me.TxtObservaciones.Name = "TxtObservaciones"
        Me.TxtObservaciones.ReadOnly = True
        Me.TxtObservaciones.Size = New System.Drawing.Size(372, 96)
        Me.TxtObservaciones.TabIndex = 4
        '
        'NtbImporte
        '
        Me.NtbImporte.Location = New System.Drawing.Point(120, 77)
        Me.NtbImporte.Name = "NtbImporte"
        Me.NtbImporte.ReadOnly = True
        Me.NtbImporte.Size = New System.Drawing.Size(144, 21)
        Me.NtbImporte.TabIndex = 3
        '
        'ClbFechaCad
        '
        Me.ClbFechaCad.Location = New System.Drawing.Point(120, 45)
        Me.ClbFechaCad.Name = "ClbFechaCad"
        Me.ClbFechaCad.ReadOnly = True
        Me.ClbFechaCad.ShowDropDown = False
        Me.ClbFechaCad.Size = New System.Drawing.Size(144, 21)
        Me.ClbFechaCad.TabIndex = 2
        '
        'LblObservaciones
        '
        Me.LblObservaciones.Location = New System.Drawing.Point(8, 109)
        Me.LblObservaciones.Name = "LblObservaciones"
        Me.LblObservaciones.Size = New System.Drawing.Size(87, 17)
        Me.LblObservaciones.TabIndex = 11
        Me.LblObservaciones.Text = "Observaciones"
        Me.LblObservaciones.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblImporte
        '
        Me.LblImporte.Location = New System.Drawing.Point(8, 77)
        Me.LblImporte.Name = "LblImporte"
        Me.LblImporte.Size = New System.Drawing.Size(50, 17)
        Me.LblImporte.TabIndex = 8
        Me.LblImporte.Text = "Importe"
        Me.LblImporte.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaCaducidad
        '
        Me.LblFechaCaducidad.Location = New System.Drawing.Point(8, 45)
        Me.LblFechaCaducidad.Name = "LblFechaCaducidad"
        Me.LblFechaCaducidad.TabIndex = 6
        Me.LblFechaCaducidad.Text = "Fecha Caducidad"
        Me.LblFechaCaducidad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblVale
        '
        Me.LblVale.Location = New System.Drawing.Point(8, 16)
        Me.LblVale.Name = "LblVale"
        Me.LblVale.Size = New System.Drawing.Size(29, 17)
        Me.LblVale.TabIndex = 5
        Me.LblVale.Text = "Vale"
        Me.LblVale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmPedirVale
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(378, 280)
        Me.Controls.Add(Me.FrmVales)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPedirVale"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pedir Vale"
        Me.Panel1.ResumeLayout(False)
        Me.FrmVales.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
