<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCtlProdBase
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Protected WithEvents PnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Protected WithEvents pnlInfo As System.Windows.Forms.Panel
    Protected WithEvents LblInfo As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents grxOFControl As Cyrinex.Expertis.Engine.UI.Grid
    Protected WithEvents ImgList As System.Windows.Forms.ImageList

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    Protected WithEvents picIcon As System.Windows.Forms.PictureBox

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim grxOFControl_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCtlProdBase))
        Me.PnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlInfo = New System.Windows.Forms.Panel
        Me.picIcon = New System.Windows.Forms.PictureBox
        Me.LblInfo = New Cyrinex.Expertis.Engine.UI.Label
        Me.grxOFControl = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.pnlInfo.SuspendLayout()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grxOFControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Duplicate
        '
        Me.Duplicate.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(669, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'Delete
        '
        Me.Delete.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'NewRow
        '
        Me.NewRow.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.grxOFControl)
        Me.MainPanel.Controls.Add(Me.pnlInfo)
        Me.MainPanel.Controls.Add(Me.PnlCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(816, 356)
        '
        'PnlCabecera
        '
        Me.PnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PnlCabecera.Name = "PnlCabecera"
        Me.PnlCabecera.Size = New System.Drawing.Size(816, 56)
        Me.PnlCabecera.TabIndex = 0
        '
        'pnlInfo
        '
        Me.pnlInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlInfo.Controls.Add(Me.picIcon)
        Me.pnlInfo.Controls.Add(Me.LblInfo)
        Me.pnlInfo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlInfo.Location = New System.Drawing.Point(0, 316)
        Me.pnlInfo.Name = "pnlInfo"
        Me.pnlInfo.Size = New System.Drawing.Size(816, 40)
        Me.pnlInfo.TabIndex = 7
        '
        'picIcon
        '
        Me.picIcon.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(8, 8)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(24, 24)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picIcon.TabIndex = 0
        Me.picIcon.TabStop = False
        '
        'LblInfo
        '
        Me.LblInfo.Location = New System.Drawing.Point(40, 12)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(614, 13)
        Me.LblInfo.TabIndex = 3
        Me.LblInfo.Text = "Existen operaciones pendientes de actualizar. Compruebe los movimientos de stock "& _
            "asociados a la Orden."
        Me.LblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grxOFControl
        '
        Me.grxOFControl.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOperario", "Operario", "IDOperario", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOperario", "DescOperario")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("Secuencia", "OrdenRuta", "Secuencia"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCentro", "Centro", "IDCentro"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDHora", "Hora", "IDHora"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDIncidencia", "Incidencia", "IDIncidencia", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescIncidencia", "DescIncidencia")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NOrden", "OrdenFabricacion", "NOrden", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("QFabricar", "QFabricar"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("QFabricada", "QFabricada"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Estado", "Estado"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDOrden", "IDOrden")}))})
        grxOFControl_DesignTimeLayout.LayoutString = resources.GetString("grxOFControl_DesignTimeLayout.LayoutString")
        Me.grxOFControl.DesignTimeLayout = grxOFControl_DesignTimeLayout
        Me.grxOFControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxOFControl.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grxOFControl.EntityName = ""
        Me.grxOFControl.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grxOFControl.ImageList = Me.ImgList
        Me.grxOFControl.Location = New System.Drawing.Point(0, 56)
        Me.grxOFControl.Name = "grxOFControl"
        Me.grxOFControl.PrimaryDataFields = ""
        Me.grxOFControl.SecondaryDataFields = ""
        Me.grxOFControl.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
        Me.grxOFControl.Size = New System.Drawing.Size(816, 260)
        Me.grxOFControl.TabIndex = 8
        Me.grxOFControl.ViewName = "vFrmControlProduccion"
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "box_delete.ico")
        Me.ImgList.Images.SetKeyName(1, "document_attachment.ico")
        Me.ImgList.Images.SetKeyName(2, "Lock.ico")
        '
        'FrmCtlProdBase
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(824, 429)
        Me.Name = "FrmCtlProdBase"
        Me.Text = "FrmCtlProdBase"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlInfo.ResumeLayout(False)
        Me.pnlInfo.PerformLayout()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grxOFControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
