Partial Public Class FichaContacto
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents PBoton As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents BContacto As Cyrinex.Expertis.Engine.UI.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FichaContacto))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PBoton = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BContacto = New Cyrinex.Expertis.Engine.UI.Button
        Me.PBoton.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(50, 50)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'PBoton
        '
        Me.PBoton.Controls.Add(Me.BContacto)
        Me.PBoton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PBoton.Location = New System.Drawing.Point(0, 0)
        Me.PBoton.Name = "PBoton"
        Me.PBoton.Size = New System.Drawing.Size(55, 55)
        Me.PBoton.TabIndex = 1
        '
        'BContacto
        '
        Me.BContacto.ImageIndex = 0
        Me.BContacto.ImageList = Me.ImageList1
        Me.BContacto.ImageSize = New System.Drawing.Size(50, 50)
        Me.BContacto.Location = New System.Drawing.Point(0, 0)
        Me.BContacto.Name = "BContacto"
        Me.BContacto.Size = New System.Drawing.Size(55, 55)
        Me.BContacto.TabIndex = 1
        '
        'FichaContacto
        '
        Me.Controls.Add(Me.PBoton)
        Me.Name = "FichaContacto"
        Me.Size = New System.Drawing.Size(55, 55)
        Me.PBoton.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
