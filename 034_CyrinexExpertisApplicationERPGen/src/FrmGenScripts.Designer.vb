<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGenScripts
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
        Dim GrdData_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGenScripts))
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmSelData = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdData = New Cyrinex.Expertis.Engine.UI.Grid
        Me.SplButtons = New System.Windows.Forms.SplitContainer
        Me.BtnUnCheckAll = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCheckAll = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.PnlButtons.suspendlayout()
        Me.FrmSelData.SuspendLayout()
        CType(Me.GrdData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplButtons.Panel1.SuspendLayout()
        Me.SplButtons.Panel2.SuspendLayout()
        Me.SplButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 310)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(459, 47)
        Me.PnlButtons.TabIndex = 2
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(238, 7)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(90, 33)
        Me.BtnCancelar.TabIndex = 4
        Me.BtnCancelar.Text = "Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(131, 7)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(90, 33)
        Me.BtnAceptar.TabIndex = 3
        Me.BtnAceptar.Text = "Aceptar"
        '
        'FrmSelData
        '
        Me.FrmSelData.Controls.Add(Me.GrdData)
        Me.FrmSelData.Controls.Add(Me.SplButtons)
        Me.FrmSelData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmSelData.Location = New System.Drawing.Point(0, 0)
        Me.FrmSelData.Name = "FrmSelData"
        Me.FrmSelData.Size = New System.Drawing.Size(459, 310)
        Me.FrmSelData.TabIndex = 0
        Me.FrmSelData.TabStop = False
        Me.FrmSelData.Text = "Seleccione datos a generar script..."
        '
        'GrdData
        '
        Me.GrdData.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdData.AllowCardSizing = False
        Me.GrdData.AllowColumnDrag = False
        Me.GrdData.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        GrdData_DesignTimeLayout.LayoutString = resources.GetString("GrdData_DesignTimeLayout.LayoutString")
        Me.GrdData.DesignTimeLayout = GrdData_DesignTimeLayout
        Me.GrdData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdData.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdData.EntityName = Nothing
        Me.GrdData.Location = New System.Drawing.Point(3, 53)
        Me.GrdData.Name = "GrdData"
        Me.GrdData.PrimaryDataFields = Nothing
        Me.GrdData.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdData.SecondaryDataFields = Nothing
        Me.GrdData.Size = New System.Drawing.Size(453, 254)
        Me.GrdData.TabIndex = 1
        Me.GrdData.ViewName = Nothing
        '
        'SplButtons
        '
        Me.SplButtons.Dock = System.Windows.Forms.DockStyle.Top
        Me.SplButtons.IsSplitterFixed = True
        Me.SplButtons.Location = New System.Drawing.Point(3, 17)
        Me.SplButtons.Name = "SplButtons"
        '
        'SplButtons.Panel1
        '
        Me.SplButtons.Panel1.Controls.Add(Me.BtnCheckAll)
        '
        'SplButtons.Panel2
        '
        Me.SplButtons.Panel2.Controls.Add(Me.BtnUnCheckAll)
        Me.SplButtons.Size = New System.Drawing.Size(453, 36)
        Me.SplButtons.SplitterDistance = 225
        Me.SplButtons.SplitterWidth = 1
        Me.SplButtons.TabIndex = 2
        '
        'BtnUnCheckAll
        '
        Me.BtnUnCheckAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnUnCheckAll.ImageIndex = 1
        Me.BtnUnCheckAll.ImageList = Me.ImgList
        Me.BtnUnCheckAll.Location = New System.Drawing.Point(0, 0)
        Me.BtnUnCheckAll.Name = "BtnUnCheckAll"
        Me.BtnUnCheckAll.Size = New System.Drawing.Size(227, 36)
        Me.BtnUnCheckAll.TabIndex = 0
        Me.BtnUnCheckAll.Text = "Deseleccionar Todos"
        '
        'BtnCheckAll
        '
        Me.BtnCheckAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnCheckAll.ImageIndex = 0
        Me.BtnCheckAll.ImageList = Me.ImgList
        Me.BtnCheckAll.Location = New System.Drawing.Point(0, 0)
        Me.BtnCheckAll.Name = "BtnCheckAll"
        Me.BtnCheckAll.Size = New System.Drawing.Size(225, 36)
        Me.BtnCheckAll.TabIndex = 1
        Me.BtnCheckAll.Text = "Seleccionar Todos"
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "document_edit.ico")
        Me.ImgList.Images.SetKeyName(1, "document_error.ico")
        '
        'FrmGenScripts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(459, 357)
        Me.Controls.Add(Me.FrmSelData)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmGenScripts"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generación de Scripts"
        Me.PnlButtons.ResumeLayout(False)
        Me.FrmSelData.ResumeLayout(False)
        CType(Me.GrdData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplButtons.Panel1.ResumeLayout(False)
        Me.SplButtons.Panel2.ResumeLayout(False)
        Me.SplButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmSelData As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GrdData As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents SplButtons As System.Windows.Forms.SplitContainer
    Friend WithEvents BtnCheckAll As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnUnCheckAll As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
End Class
