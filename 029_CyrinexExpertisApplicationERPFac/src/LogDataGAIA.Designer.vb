<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class LogDataGAIA
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridDataGAIA_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LogDataGAIA))
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnIrControlGAIA = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnIrWebGAIA = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCerrar = New Cyrinex.Expertis.Engine.UI.Button
        Me.GridDataGAIA = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Icons = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.GridDataGAIA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BtnIrControlGAIA)
        Me.Panel1.Controls.Add(Me.BtnIrWebGAIA)
        Me.Panel1.Controls.Add(Me.BtnCerrar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 300)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(627, 46)
        Me.Panel1.TabIndex = 0
        '
        'BtnIrControlGAIA
        '
        Me.BtnIrControlGAIA.Location = New System.Drawing.Point(109, 8)
        Me.BtnIrControlGAIA.Name = "BtnIrControlGAIA"
        Me.BtnIrControlGAIA.Size = New System.Drawing.Size(141, 29)
        Me.BtnIrControlGAIA.TabIndex = 3
        Me.BtnIrControlGAIA.Text = "&Mantenimiento GAIA"
        Me.BtnIrControlGAIA.Visible = False
        '
        'BtnIrWebGAIA
        '
        Me.BtnIrWebGAIA.Location = New System.Drawing.Point(12, 8)
        Me.BtnIrWebGAIA.Name = "BtnIrWebGAIA"
        Me.BtnIrWebGAIA.Size = New System.Drawing.Size(91, 29)
        Me.BtnIrWebGAIA.TabIndex = 2
        Me.BtnIrWebGAIA.Text = "&Web GAIA"
        Me.BtnIrWebGAIA.Visible = False
        '
        'BtnCerrar
        '
        Me.BtnCerrar.Location = New System.Drawing.Point(506, 8)
        Me.BtnCerrar.Name = "BtnCerrar"
        Me.BtnCerrar.Size = New System.Drawing.Size(115, 29)
        Me.BtnCerrar.TabIndex = 0
        Me.BtnCerrar.Text = "&Cerrar"
        '
        'GridDataGAIA
        '
        Me.GridDataGAIA.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridDataGAIA.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridDataGAIA.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridDataGAIA_DesignTimeLayout.LayoutString = resources.GetString("GridDataGAIA_DesignTimeLayout.LayoutString")
        Me.GridDataGAIA.DesignTimeLayout = GridDataGAIA_DesignTimeLayout
        Me.GridDataGAIA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDataGAIA.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridDataGAIA.EntityName = Nothing
        Me.GridDataGAIA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GridDataGAIA.GridLines = Janus.Windows.GridEX.GridLines.Both
        Me.GridDataGAIA.ImageList = Me.Icons
        Me.GridDataGAIA.Location = New System.Drawing.Point(0, 0)
        Me.GridDataGAIA.Name = "GridDataGAIA"
        Me.GridDataGAIA.PrimaryDataFields = Nothing
        Me.GridDataGAIA.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridDataGAIA.SecondaryDataFields = Nothing
        Me.GridDataGAIA.Size = New System.Drawing.Size(627, 300)
        Me.GridDataGAIA.TabIndex = 1
        Me.GridDataGAIA.ViewName = Nothing
        '
        'Icons
        '
        Me.Icons.ImageStream = CType(resources.GetObject("Icons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Icons.TransparentColor = System.Drawing.Color.Transparent
        Me.Icons.Images.SetKeyName(0, "about.ico")
        Me.Icons.Images.SetKeyName(1, "delete.ico")
        Me.Icons.Images.SetKeyName(2, "document_info.ico")
        Me.Icons.Images.SetKeyName(3, "document_error.ico")
        '
        'LogDataGAIA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(627, 346)
        Me.Controls.Add(Me.GridDataGAIA)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LogDataGAIA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Detalle Proceso Plataforma GAIA"
        Me.Panel1.ResumeLayout(False)
        CType(Me.GridDataGAIA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCerrar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents GridDataGAIA As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Icons As System.Windows.Forms.ImageList
    Friend WithEvents BtnIrControlGAIA As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnIrWebGAIA As Cyrinex.Expertis.Engine.UI.Button
End Class
