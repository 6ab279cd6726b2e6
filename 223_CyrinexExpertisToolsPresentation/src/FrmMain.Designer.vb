<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMain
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Dim GrdActions_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.FrmListActions = New Cyrinex.Expertis.Engine.UI.Frame
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.SplButtons = New System.Windows.Forms.SplitContainer
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.GrdActions = New Cyrinex.Expertis.Engine.UI.Grid
        Me.BtnExecActions = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnEditActions = New Cyrinex.Expertis.Engine.UI.Button
        Me.TimerCheckCenter = New System.Windows.Forms.Timer(Me.components)
        CType(Me.FrmListActions, System.Windows.Forms.Control).SuspendLayout()
        Me.PnlButtons.SuspendLayout()
        Me.SplButtons.Panel1.SuspendLayout()
        Me.SplButtons.Panel2.SuspendLayout()
        Me.SplButtons.SuspendLayout()
        CType(Me.GrdActions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrmListActions
        '
        Me.FrmListActions.Controls.Add(Me.PnlButtons)
        Me.FrmListActions.Controls.Add(Me.GrdActions)
        Me.FrmListActions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmListActions.Location = New System.Drawing.Point(0, 60)
        Me.FrmListActions.Name = "FrmListActions"
        Me.FrmListActions.Size = New System.Drawing.Size(642, 446)
        Me.FrmListActions.TabIndex = 1
        Me.FrmListActions.TabStop = False
        Me.FrmListActions.Text = "Listado Acciones"
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.SplButtons)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(3, 395)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(636, 48)
        Me.PnlButtons.TabIndex = 1
        Me.PnlButtons.Visible = False
        '
        'SplButtons
        '
        Me.SplButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplButtons.Location = New System.Drawing.Point(0, 0)
        Me.SplButtons.Name = "SplButtons"
        '
        'SplButtons.Panel1
        '
        Me.SplButtons.Panel1.Controls.Add(Me.BtnAceptar)
        '
        'SplButtons.Panel2
        '
        Me.SplButtons.Panel2.Controls.Add(Me.BtnCancelar)
        Me.SplButtons.Size = New System.Drawing.Size(636, 48)
        Me.SplButtons.SplitterDistance = 317
        Me.SplButtons.TabIndex = 0
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnAceptar.Icon = CType(resources.GetObject("BtnAceptar.Icon"), System.Drawing.Icon)
        Me.BtnAceptar.ImageList = Me.ImgList
        Me.BtnAceptar.ImageSize = New System.Drawing.Size(32, 32)
        Me.BtnAceptar.Location = New System.Drawing.Point(0, 0)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(317, 48)
        Me.BtnAceptar.TabIndex = 0
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "photo_scenery.ico")
        Me.ImgList.Images.SetKeyName(1, "movie.ico")
        Me.ImgList.Images.SetKeyName(2, "id_cards.ico")
        Me.ImgList.Images.SetKeyName(3, "index.ico")
        Me.ImgList.Images.SetKeyName(4, "environment_ok.ico")
        Me.ImgList.Images.SetKeyName(5, "folder_view.ico")
        Me.ImgList.Images.SetKeyName(6, "gears.ico")
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnCancelar.Icon = CType(resources.GetObject("BtnCancelar.Icon"), System.Drawing.Icon)
        Me.BtnCancelar.ImageSize = New System.Drawing.Size(32, 32)
        Me.BtnCancelar.Location = New System.Drawing.Point(0, 0)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(315, 48)
        Me.BtnCancelar.TabIndex = 0
        '
        'GrdActions
        '
        Me.GrdActions.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdActions.AllowCardSizing = False
        Me.GrdActions.AllowColumnDrag = False
        Me.GrdActions.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdActions.AlternatingColors = True
        GrdActions_DesignTimeLayout.LayoutString = resources.GetString("GrdActions_DesignTimeLayout.LayoutString")
        Me.GrdActions.DesignTimeLayout = GrdActions_DesignTimeLayout
        Me.GrdActions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdActions.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNextColumn
        Me.GrdActions.EntityName = Nothing
        Me.GrdActions.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdActions.ImageList = Me.ImgList
        Me.GrdActions.Location = New System.Drawing.Point(3, 17)
        Me.GrdActions.Name = "GrdActions"
        Me.GrdActions.PrimaryDataFields = Nothing
        Me.GrdActions.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdActions.SecondaryDataFields = Nothing
        Me.GrdActions.SelectedFormatStyle.BackColor = System.Drawing.Color.Orange
        Me.GrdActions.SelectedFormatStyle.BackColorGradient = System.Drawing.Color.Orange
        Me.GrdActions.Size = New System.Drawing.Size(636, 426)
        Me.GrdActions.TabIndex = 0
        Me.GrdActions.ViewName = Nothing
        '
        'BtnExecActions
        '
        Me.BtnExecActions.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BtnExecActions.Location = New System.Drawing.Point(0, 506)
        Me.BtnExecActions.Name = "BtnExecActions"
        Me.BtnExecActions.Size = New System.Drawing.Size(642, 60)
        Me.BtnExecActions.TabIndex = 2
        Me.BtnExecActions.Text = "EJECUTAR ACCIONES"
        Me.BtnExecActions.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'BtnEditActions
        '
        Me.BtnEditActions.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnEditActions.Location = New System.Drawing.Point(0, 0)
        Me.BtnEditActions.Name = "BtnEditActions"
        Me.BtnEditActions.Size = New System.Drawing.Size(642, 60)
        Me.BtnEditActions.TabIndex = 3
        Me.BtnEditActions.Text = "EDITAR ACCIONES"
        Me.BtnEditActions.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'TimerCheckCenter
        '
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(642, 566)
        Me.Controls.Add(Me.FrmListActions)
        Me.Controls.Add(Me.BtnEditActions)
        Me.Controls.Add(Me.BtnExecActions)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmMain"
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Expertis Tools Presentation Tasks"
        CType(Me.FrmListActions, System.Windows.Forms.Control).ResumeLayout(False)
        Me.PnlButtons.ResumeLayout(False)
        Me.SplButtons.Panel1.ResumeLayout(False)
        Me.SplButtons.Panel2.ResumeLayout(False)
        Me.SplButtons.ResumeLayout(False)
        CType(Me.GrdActions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrmListActions As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents BtnExecActions As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnEditActions As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents GrdActions As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents SplButtons As System.Windows.Forms.SplitContainer
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents TimerCheckCenter As System.Windows.Forms.Timer
End Class
