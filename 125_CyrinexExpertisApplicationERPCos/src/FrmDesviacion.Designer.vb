<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDesviacion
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

    Public WithEvents CmdSalir As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents GridDesv As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents FrmArticulo As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents PnlInfo As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents LblInfo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents TxtArticulo As Cyrinex.Expertis.Engine.UI.TextBox

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridDesv_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDesviacion))
        Me.CmdSalir = New Cyrinex.Expertis.Engine.UI.Button()
        Me.GridDesv = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.TxtArticulo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.FrmArticulo = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.PnlInfo = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.LblInfo = New Cyrinex.Expertis.Engine.UI.Label()
        CType(Me.GridDesv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlInfo.suspendlayout()
        Me.SuspendLayout()
        '
        'CmdSalir
        '
        Me.CmdSalir.Location = New System.Drawing.Point(919, 8)
        Me.CmdSalir.Name = "CmdSalir"
        Me.CmdSalir.Size = New System.Drawing.Size(111, 25)
        Me.CmdSalir.TabIndex = 0
        Me.CmdSalir.Text = "Cerrar"
        '
        'GridDesv
        '
        Me.GridDesv.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridDesv.AllowCardSizing = False
        Me.GridDesv.AllowColumnDrag = False
        Me.GridDesv.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridDesv.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridDesv_DesignTimeLayout.LayoutString = resources.GetString("GridDesv_DesignTimeLayout.LayoutString")
        Me.GridDesv.DesignTimeLayout = GridDesv_DesignTimeLayout
        Me.GridDesv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDesv.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridDesv.EntityName = Nothing
        Me.GridDesv.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridDesv.Location = New System.Drawing.Point(0, 48)
        Me.GridDesv.Name = "GridDesv"
        Me.GridDesv.PrimaryDataFields = Nothing
        Me.GridDesv.SecondaryDataFields = Nothing
        Me.GridDesv.SelectedFormatStyle.BackColor = System.Drawing.Color.Empty
        Me.GridDesv.SelectedFormatStyle.BackColorGradient = System.Drawing.Color.Black
        Me.GridDesv.SelectedFormatStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridDesv.Size = New System.Drawing.Size(1041, 509)
        Me.GridDesv.TabIndex = 1
        Me.GridDesv.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridDesv.ViewName = Nothing
        '
        'TxtArticulo
        '
        Me.TxtArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtArticulo.Enabled = False
        Me.TxtArticulo.Location = New System.Drawing.Point(8, 20)
        Me.TxtArticulo.Name = "TxtArticulo"
        Me.TxtArticulo.Size = New System.Drawing.Size(1027, 21)
        Me.TxtArticulo.TabIndex = 2
        '
        'FrmArticulo
        '
        Me.FrmArticulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmArticulo.Location = New System.Drawing.Point(0, 0)
        Me.FrmArticulo.Name = "FrmArticulo"
        Me.FrmArticulo.Size = New System.Drawing.Size(1041, 48)
        Me.FrmArticulo.TabIndex = 3
        Me.FrmArticulo.TabStop = False
        Me.FrmArticulo.Text = "Artículo"
        '
        'PnlInfo
        '
        Me.PnlInfo.Controls.Add(Me.LblInfo)
        Me.PnlInfo.Controls.Add(Me.CmdSalir)
        Me.PnlInfo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlInfo.Location = New System.Drawing.Point(0, 557)
        Me.PnlInfo.Name = "PnlInfo"
        Me.PnlInfo.Size = New System.Drawing.Size(1041, 40)
        Me.PnlInfo.TabIndex = 5
        '
        'LblInfo
        '
        Me.LblInfo.Location = New System.Drawing.Point(8, 8)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(739, 13)
        Me.LblInfo.TabIndex = 1
        Me.LblInfo.Text = "La lista siguiente corresponde a los componentes que no aparecen en la estructura " &
    "con la que se ha calculado el coste estándar"
        Me.LblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblInfo.Visible = False
        '
        'frmDesviacion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(1041, 597)
        Me.Controls.Add(Me.GridDesv)
        Me.Controls.Add(Me.PnlInfo)
        Me.Controls.Add(Me.TxtArticulo)
        Me.Controls.Add(Me.FrmArticulo)
        Me.HelpButton = False
        Me.MinimizeBox = False
        Me.Name = "frmDesviacion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Desviaciones"
        CType(Me.GridDesv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlInfo.ResumeLayout(False)
        Me.PnlInfo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
