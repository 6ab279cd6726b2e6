Partial Public Class FichaEmpresa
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
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents BEmpresa As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FichaEmpresa))
        Me.BEmpresa = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BEmpresa
        '
        Me.BEmpresa.ImageIndex = 0
        Me.BEmpresa.ImageList = Me.ImageList1
        Me.BEmpresa.ImageSize = New System.Drawing.Size(50, 50)
        Me.BEmpresa.Location = New System.Drawing.Point(0, 0)
        Me.BEmpresa.Name = "BEmpresa"
        Me.BEmpresa.Size = New System.Drawing.Size(55, 55)
        Me.BEmpresa.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(50, 50)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BEmpresa)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(55, 55)
        Me.Panel1.TabIndex = 1
        '
        'FichaEmpresa
        '
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FichaEmpresa"
        Me.Size = New System.Drawing.Size(55, 55)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
