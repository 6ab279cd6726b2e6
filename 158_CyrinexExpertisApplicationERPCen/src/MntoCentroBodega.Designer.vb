Partial Public Class MntoCentroBodega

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

    Friend WithEvents lblIDUdMedida As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDUdMedida As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblIDUdMedida = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDUdMedida = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.PicCabecera.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        '
        'PicCabecera
        '
        Me.PicCabecera.Controls.Add(Me.lblIDUdMedida)
        Me.PicCabecera.Controls.Add(Me.advIDUdMedida)
        Me.PicCabecera.Name = "PicCabecera"
        Me.PicCabecera.Controls.SetChildIndex(Me.advIDUdMedida, 0)
        Me.PicCabecera.Controls.SetChildIndex(Me.lblIDUdMedida, 0)
        '
        'ToolBar
        '
        Me.ToolBar.Name = "ToolBar"
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(720, 24)
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        '
        'lblIDUdMedida
        '
        Me.lblIDUdMedida.Location = New System.Drawing.Point(560, 129)
        Me.lblIDUdMedida.Name = "lblIDUdMedida"
        Me.lblIDUdMedida.Size = New System.Drawing.Size(68, 17)
        Me.lblIDUdMedida.TabIndex = 2
        Me.lblIDUdMedida.Text = "Ud. Medida"
        '
        'advIDUdMedida
        '
        Me.TryDataBinding(Me.advIDUdMedida, New System.Windows.Forms.Binding("Text", Me, "IDUdMedida"))
        Me.advIDUdMedida.EntityName = "UdMedida"
        Me.advIDUdMedida.Location = New System.Drawing.Point(640, 125)
        Me.advIDUdMedida.Name = "advIDUdMedida"
        Me.advIDUdMedida.PrimaryDataFields = "IDUdMedida"
        Me.advIDUdMedida.SecondaryDataFields = "IDUdMedida"
        Me.advIDUdMedida.Size = New System.Drawing.Size(64, 23)
        Me.advIDUdMedida.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(568, 128)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 17)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Ud. Medida"
        '
        'MntoCentroBodega
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(720, 509)
        Me.Name = "MntoCentroBodega"
        Me.Text = "MntoCentroBodega"
        Me.PicCabecera.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)

    End Sub

End Class
