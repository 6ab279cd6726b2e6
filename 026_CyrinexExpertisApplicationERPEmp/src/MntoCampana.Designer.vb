<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoCampana
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridCampañaActividad_Layout_0 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoCampana))
        Me.pnlCampaña = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cbxFechaFin = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaInicio = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.CtrlImage1 = New Cyrinex.Expertis.Application.ERP.CommonClasses.CtrlImage
        Me.btnComentarios = New Cyrinex.Expertis.Engine.UI.Button
        Me.lblObservaciones = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtObservaciones = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.chkActiva = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaInicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDescCampaña = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtIDCampaña = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblIDCampaña = New Cyrinex.Expertis.Engine.UI.Label
        Me.GridCampañaActividad = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.pnlCampaña.suspendlayout()
        CType(Me.GridCampañaActividad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(721, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.GridCampañaActividad)
        Me.MainPanel.Controls.Add(Me.pnlCampaña)
        Me.MainPanel.Size = New System.Drawing.Size(784, 374)
        '
        'pnlCampaña
        '
        Me.pnlCampaña.Controls.Add(Me.cbxFechaFin)
        Me.pnlCampaña.Controls.Add(Me.cbxFechaInicio)
        Me.pnlCampaña.Controls.Add(Me.CtrlImage1)
        Me.pnlCampaña.Controls.Add(Me.btnComentarios)
        Me.pnlCampaña.Controls.Add(Me.lblObservaciones)
        Me.pnlCampaña.Controls.Add(Me.txtObservaciones)
        Me.pnlCampaña.Controls.Add(Me.chkActiva)
        Me.pnlCampaña.Controls.Add(Me.Label1)
        Me.pnlCampaña.Controls.Add(Me.lblFechaInicio)
        Me.pnlCampaña.Controls.Add(Me.txtDescCampaña)
        Me.pnlCampaña.Controls.Add(Me.txtIDCampaña)
        Me.pnlCampaña.Controls.Add(Me.lblIDCampaña)
        Me.pnlCampaña.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCampaña.Location = New System.Drawing.Point(0, 0)
        Me.pnlCampaña.Name = "pnlCampaña"
        Me.pnlCampaña.Size = New System.Drawing.Size(784, 90)
        Me.pnlCampaña.TabIndex = 0
        '
        'cbxFechaFin
        '
        Me.TryDataBinding(Me.cbxFechaFin, New System.Windows.Forms.Binding("BindableValue", Me, "FechaFin", True))
        Me.cbxFechaFin.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaFin.Location = New System.Drawing.Point(286, 36)
        Me.cbxFechaFin.Name = "cbxFechaFin"
        Me.cbxFechaFin.Size = New System.Drawing.Size(108, 21)
        Me.cbxFechaFin.TabIndex = 4
        '
        'cbxFechaInicio
        '
        Me.TryDataBinding(Me.cbxFechaInicio, New System.Windows.Forms.Binding("BindableValue", Me, "FechaInicio", True))
        Me.cbxFechaInicio.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaInicio.Location = New System.Drawing.Point(95, 36)
        Me.cbxFechaInicio.Name = "cbxFechaInicio"
        Me.cbxFechaInicio.Size = New System.Drawing.Size(108, 21)
        Me.cbxFechaInicio.TabIndex = 3
        '
        'CtrlImage1
        '
        Me.CtrlImage1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlImage1.Location = New System.Drawing.Point(702, 2)
        Me.CtrlImage1.Name = "CtrlImage1"
        Me.CtrlImage1.Size = New System.Drawing.Size(77, 77)
        Me.CtrlImage1.TabIndex = 176
        '
        'btnComentarios
        '
        Me.btnComentarios.ButtonStyle = Janus.Windows.EditControls.ButtonStyle.ToolbarButton
        Me.btnComentarios.Icon = CType(resources.GetObject("btnComentarios.Icon"), System.Drawing.Icon)
        Me.btnComentarios.Location = New System.Drawing.Point(678, 61)
        Me.btnComentarios.Name = "btnComentarios"
        Me.btnComentarios.Size = New System.Drawing.Size(21, 21)
        Me.btnComentarios.TabIndex = 6
        '
        'lblObservaciones
        '
        Me.lblObservaciones.Location = New System.Drawing.Point(4, 65)
        Me.lblObservaciones.Name = "lblObservaciones"
        Me.lblObservaciones.Size = New System.Drawing.Size(91, 13)
        Me.lblObservaciones.TabIndex = 178
        Me.lblObservaciones.Text = "Observaciones"
        '
        'txtObservaciones
        '
        Me.TryDataBinding(Me.txtObservaciones, New System.Windows.Forms.Binding("Text", Me, "Observaciones", True))
        Me.txtObservaciones.DisabledBackColor = System.Drawing.Color.White
        Me.txtObservaciones.Location = New System.Drawing.Point(95, 61)
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(580, 21)
        Me.txtObservaciones.TabIndex = 5
        '
        'chkActiva
        '
        Me.TryDataBinding(Me.chkActiva, New System.Windows.Forms.Binding("BindableValue", Me, "Activa", True))
        Me.chkActiva.Location = New System.Drawing.Point(633, 9)
        Me.chkActiva.Name = "chkActiva"
        Me.chkActiva.Size = New System.Drawing.Size(63, 23)
        Me.chkActiva.TabIndex = 2
        Me.chkActiva.Text = "Activa"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(222, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Fecha fin"
        '
        'lblFechaInicio
        '
        Me.lblFechaInicio.Location = New System.Drawing.Point(4, 40)
        Me.lblFechaInicio.Name = "lblFechaInicio"
        Me.lblFechaInicio.Size = New System.Drawing.Size(73, 13)
        Me.lblFechaInicio.TabIndex = 3
        Me.lblFechaInicio.Text = "Fecha inicio"
        '
        'txtDescCampaña
        '
        Me.TryDataBinding(Me.txtDescCampaña, New System.Windows.Forms.Binding("Text", Me, "DescCampaña", True))
        Me.txtDescCampaña.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescCampaña.Location = New System.Drawing.Point(207, 11)
        Me.txtDescCampaña.Name = "txtDescCampaña"
        Me.txtDescCampaña.Size = New System.Drawing.Size(420, 21)
        Me.txtDescCampaña.TabIndex = 1
        '
        'txtIDCampaña
        '
        Me.TryDataBinding(Me.txtIDCampaña, New System.Windows.Forms.Binding("Text", Me, "IDCampaña", True))
        Me.txtIDCampaña.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDCampaña.Location = New System.Drawing.Point(95, 11)
        Me.txtIDCampaña.Name = "txtIDCampaña"
        Me.txtIDCampaña.Size = New System.Drawing.Size(108, 21)
        Me.txtIDCampaña.TabIndex = 0
        '
        'lblIDCampaña
        '
        Me.lblIDCampaña.Location = New System.Drawing.Point(4, 15)
        Me.lblIDCampaña.Name = "lblIDCampaña"
        Me.lblIDCampaña.Size = New System.Drawing.Size(62, 13)
        Me.lblIDCampaña.TabIndex = 1
        Me.lblIDCampaña.Text = "Campaña"
        '
        'GridCampañaActividad
        '
        Me.GridCampañaActividad.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOperario", "Operario", "IDOperario", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOperario", "DescOperario")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDProducto", "Producto", "IDProducto", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescProducto", "DescProducto")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDSituacionActividad", "SituacionActividad", "IDSituacionActividad", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescSituacionActividad", "DescSituacionActividad")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipoActividad", "TipoActividad", "IDTipoActividad", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescTipoActividad", "DescTipoActividad")}))})
        GridCampañaActividad_Layout_0.LayoutString = resources.GetString("GridCampañaActividad_DesignTimeLayout.LayoutString")
        Me.GridCampañaActividad.DesignTimeLayout = GridCampañaActividad_Layout_0
        Me.GridCampañaActividad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCampañaActividad.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridCampañaActividad.EntityName = "CampanaActividad"
        Me.GridCampañaActividad.ImageList = Me.ImageList1
        Me.GridCampañaActividad.Location = New System.Drawing.Point(0, 90)
        Me.GridCampañaActividad.Name = "GridCampañaActividad"
        Me.GridCampañaActividad.PrimaryDataFields = "IDCampaña"
        Me.GridCampañaActividad.SecondaryDataFields = "IDCampaña"
        Me.GridCampañaActividad.Size = New System.Drawing.Size(784, 284)
        Me.GridCampañaActividad.TabIndex = 1
        Me.GridCampañaActividad.ViewName = "vMntoCampañaActividad"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder_edit.ico")
        Me.ImageList1.Images.SetKeyName(1, "")
        '
        'MntoCampaña
        '
        Me.ClientSize = New System.Drawing.Size(792, 447)
        Me.EntityName = "Campana"
        Me.FindTextField = "IDCampaña"
        Me.Name = "MntoCampaña"
        Me.NavigationFields = "IDCampaña"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.txtIDCampaña})
        Me.ViewName = "vMntoCampaña"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlCampaña.ResumeLayout(False)
        Me.pnlCampaña.PerformLayout()
        CType(Me.GridCampañaActividad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridCampañaActividad As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnlCampaña As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtDescCampaña As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtIDCampaña As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblIDCampaña As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lblFechaInicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents chkActiva As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents CtrlImage1 As Cyrinex.Expertis.Application.ERP.CommonClasses.CtrlImage
    Friend WithEvents lblObservaciones As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtObservaciones As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents btnComentarios As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cbxFechaFin As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaInicio As Cyrinex.Expertis.Engine.UI.CalendarBox

End Class
