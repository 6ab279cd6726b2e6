Partial Class frmFactura
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnAbrir As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnImprimir As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lblFactura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblFactura2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents btnImprimirA4 As Cyrinex.Expertis.Engine.UI.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmFactura))
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnAbrir = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnImprimir = New Cyrinex.Expertis.Engine.UI.Button
        Me.lblFactura = New Cyrinex.Expertis.Engine.UI.Label
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblFactura2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.btnImprimirA4 = New Cyrinex.Expertis.Engine.UI.Button
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAceptar
        '
        Me.btnAceptar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnAceptar.ImageSize = New System.Drawing.Size(25, 25)
        Me.btnAceptar.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Bottom
        Me.btnAceptar.Location = New System.Drawing.Point(120, 16)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(160, 32)
        Me.btnAceptar.TabIndex = 3
        Me.btnAceptar.Text = "Aceptar"
        '
        'btnAbrir
        '
        Me.btnAbrir.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnAbrir.ImageIndex = 0
        Me.btnAbrir.ImageList = Me.ImageList1
        Me.btnAbrir.ImageSize = New System.Drawing.Size(0, 0)
        Me.btnAbrir.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Bottom
        Me.btnAbrir.Location = New System.Drawing.Point(120, 120)
        Me.btnAbrir.Name = "btnAbrir"
        Me.btnAbrir.Size = New System.Drawing.Size(160, 64)
        Me.btnAbrir.TabIndex = 4
        Me.btnAbrir.Text = "Abrir Factura"
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(25, 25)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnImprimir
        '
        Me.btnImprimir.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnImprimir.ImageIndex = 1
        Me.btnImprimir.ImageList = Me.ImageList1
        Me.btnImprimir.ImageSize = New System.Drawing.Size(25, 25)
        Me.btnImprimir.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Bottom
        Me.btnImprimir.Location = New System.Drawing.Point(24, 40)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(160, 64)
        Me.btnImprimir.TabIndex = 5
        Me.btnImprimir.Text = "Imprimir Factura Ticket"
        '
        'lblFactura
        '
        Me.lblFactura.Location = New System.Drawing.Point(16, 8)
        Me.lblFactura.Name = "lblFactura"
        Me.lblFactura.Size = New System.Drawing.Size(152, 17)
        Me.lblFactura.TabIndex = 0
        Me.lblFactura.Text = "Se ha generado la factura"
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.btnAceptar)
        Me.Frame1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Frame1.Location = New System.Drawing.Point(0, 205)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(424, 56)
        Me.Frame1.TabIndex = 8
        Me.Frame1.TabStop = False
        '
        'lblFactura2
        '
        Me.lblFactura2.Location = New System.Drawing.Point(176, 8)
        Me.lblFactura2.Name = "lblFactura2"
        Me.lblFactura2.Size = New System.Drawing.Size(0, 17)
        Me.lblFactura2.TabIndex = 9
        '
        'btnImprimirA4
        '
        Me.btnImprimirA4.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.btnImprimirA4.ImageIndex = 1
        Me.btnImprimirA4.ImageList = Me.ImageList1
        Me.btnImprimirA4.ImageSize = New System.Drawing.Size(25, 25)
        Me.btnImprimirA4.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Bottom
        Me.btnImprimirA4.Location = New System.Drawing.Point(232, 40)
        Me.btnImprimirA4.Name = "btnImprimirA4"
        Me.btnImprimirA4.Size = New System.Drawing.Size(160, 64)
        Me.btnImprimirA4.TabIndex = 10
        Me.btnImprimirA4.Text = "Imprimir Factura Din A4"
        '
        'frmFactura
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(424, 261)
        Me.Controls.Add(Me.btnImprimirA4)
        Me.Controls.Add(Me.lblFactura2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.lblFactura)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.btnAbrir)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFactura"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Opciones Factura"
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
