Imports Cyrinex.Expertis.Engine.UI

Partial Public Class MntoAuditoriaProcedimiento
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Overloads Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents PicGrid As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GridAudi As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents PnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents LblAuditoria As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CntAuditoria As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Friend WithEvents LblResponsable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblResponsable As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblFechaInicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaFin As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvResponsable As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ClbFechaInicio As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ClbFechaFin As Cyrinex.Expertis.Engine.UI.CalendarBox

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim JanusLayoutReference1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoAuditoriaProcedimiento))
        Me.PicGrid = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridAudi = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.LblAuditoria = New Cyrinex.Expertis.Engine.UI.Label
        Me.CntAuditoria = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.LblResponsable = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblResponsable = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvResponsable = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblFechaInicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaInicio = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaFin = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaFin = New Cyrinex.Expertis.Engine.UI.CalendarBox
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.PicGrid.suspendlayout()
        CType(Me.GridAudi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlCabecera.suspendlayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(720, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.PicGrid)
        Me.MainPanel.Controls.Add(Me.PnlCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(712, 436)
        '
        'PicGrid
        '
        Me.PicGrid.Controls.Add(Me.GridAudi)
        Me.PicGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicGrid.Location = New System.Drawing.Point(0, 64)
        Me.PicGrid.Name = "PicGrid"
        Me.PicGrid.Size = New System.Drawing.Size(712, 372)
        Me.PicGrid.TabIndex = 0
        '
        'GridAudi
        '
        Me.GridAudi.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDProcedimiento", "Procedimiento", "IDProcedimiento", "tbMaestroProcedimiento"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAuditor", "Auditor", "IDAuditor", "tbMaestroAuditor"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDDepartamentoAuditado", "ProcedimientoDepar", "IDDepartamento", "tbProcedimientoDepar"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDResponsable", "Responsable", "IDResponsable", "tbMaestroResponsable")})
        JanusLayoutReference1.Instance = CType(resources.GetObject("GridAudi_DesignTimeLayout_Reference_0.Instance"), Object)
        GridEXLayout1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference1})
        GridEXLayout1.LayoutString = resources.GetString("GridAudi_DesignTimeLayout.LayoutString")
        Me.GridAudi.DesignTimeLayout = GridEXLayout1
        Me.GridAudi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAudi.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridAudi.EntityName = "AuditoriaProcedLinea"
        Me.GridAudi.ImageList = Me.ImageList1
        Me.GridAudi.Location = New System.Drawing.Point(0, 0)
        Me.GridAudi.Name = "GridAudi"
        Me.GridAudi.PrimaryDataFields = "IDAuditoria"
        Me.GridAudi.SecondaryDataFields = "IDAuditoria"
        Me.GridAudi.Size = New System.Drawing.Size(712, 372)
        Me.GridAudi.TabIndex = 4
        Me.GridAudi.ViewName = "vfrmAuditoriasProcedimientosLineas"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "form_green.ico")
        Me.ImageList1.Images.SetKeyName(1, "form_yellow.ico")
        '
        'PnlCabecera
        '
        Me.PnlCabecera.Controls.Add(Me.LblAuditoria)
        Me.PnlCabecera.Controls.Add(Me.CntAuditoria)
        Me.PnlCabecera.Controls.Add(Me.LblResponsable)
        Me.PnlCabecera.Controls.Add(Me.ULblResponsable)
        Me.PnlCabecera.Controls.Add(Me.AdvResponsable)
        Me.PnlCabecera.Controls.Add(Me.LblFechaInicio)
        Me.PnlCabecera.Controls.Add(Me.ClbFechaInicio)
        Me.PnlCabecera.Controls.Add(Me.LblFechaFin)
        Me.PnlCabecera.Controls.Add(Me.ClbFechaFin)
        Me.PnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PnlCabecera.Name = "PnlCabecera"
        Me.PnlCabecera.Size = New System.Drawing.Size(712, 64)
        Me.PnlCabecera.TabIndex = 1
        '
        'LblAuditoria
        '
        Me.LblAuditoria.Location = New System.Drawing.Point(8, 13)
        Me.LblAuditoria.Name = "LblAuditoria"
        Me.LblAuditoria.Size = New System.Drawing.Size(76, 13)
        Me.LblAuditoria.TabIndex = 0
        Me.LblAuditoria.Text = "Nº Auditoria"
        '
        'CntAuditoria
        '
        Me.TryDataBinding(Me.CntAuditoria, New System.Windows.Forms.Binding("Text", Me, "IDAuditoria", True))
        Me.CntAuditoria.DisabledBackColor = System.Drawing.Color.White
        Me.CntAuditoria.Location = New System.Drawing.Point(88, 8)
        Me.CntAuditoria.Name = "CntAuditoria"
        Me.CntAuditoria.Size = New System.Drawing.Size(104, 23)
        Me.CntAuditoria.TabIndex = 0
        '
        'LblResponsable
        '
        Me.LblResponsable.Location = New System.Drawing.Point(203, 13)
        Me.LblResponsable.Name = "LblResponsable"
        Me.LblResponsable.Size = New System.Drawing.Size(79, 13)
        Me.LblResponsable.TabIndex = 1
        Me.LblResponsable.Text = "Responsable"
        '
        'ULblResponsable
        '
        Me.TryDataBinding(Me.ULblResponsable, New System.Windows.Forms.Binding("Text", Me.AdvResponsable, "DescResponsable", True))
        Me.ULblResponsable.Location = New System.Drawing.Point(400, 8)
        Me.ULblResponsable.Name = "ULblResponsable"
        Me.ULblResponsable.Size = New System.Drawing.Size(296, 21)
        Me.ULblResponsable.TabIndex = 2
        Me.ULblResponsable.UseMnemonic = False
        '
        'AdvResponsable
        '
        Me.TryDataBinding(Me.AdvResponsable, New System.Windows.Forms.Binding("Text", Me, "IDResponsable", True))
        Me.AdvResponsable.DisabledBackColor = System.Drawing.Color.White
        Me.AdvResponsable.EntityName = "Responsable"
        Me.AdvResponsable.Location = New System.Drawing.Point(288, 8)
        Me.AdvResponsable.Name = "AdvResponsable"
        Me.AdvResponsable.PrimaryDataFields = "IDResponsable"
        Me.AdvResponsable.SecondaryDataFields = "IDResponsable"
        Me.AdvResponsable.Size = New System.Drawing.Size(104, 23)
        Me.AdvResponsable.TabIndex = 1
        '
        'LblFechaInicio
        '
        Me.LblFechaInicio.Location = New System.Drawing.Point(7, 40)
        Me.LblFechaInicio.Name = "LblFechaInicio"
        Me.LblFechaInicio.Size = New System.Drawing.Size(75, 13)
        Me.LblFechaInicio.TabIndex = 3
        Me.LblFechaInicio.Text = "Fecha Inicio"
        '
        'ClbFechaInicio
        '
        Me.TryDataBinding(Me.ClbFechaInicio, New System.Windows.Forms.Binding("BindableValue", Me, "FechaInicio", True))
        Me.ClbFechaInicio.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaInicio.Location = New System.Drawing.Point(88, 36)
        Me.ClbFechaInicio.Name = "ClbFechaInicio"
        Me.ClbFechaInicio.Size = New System.Drawing.Size(104, 21)
        Me.ClbFechaInicio.TabIndex = 2
        '
        'LblFechaFin
        '
        Me.LblFechaFin.Location = New System.Drawing.Point(203, 40)
        Me.LblFechaFin.Name = "LblFechaFin"
        Me.LblFechaFin.Size = New System.Drawing.Size(60, 13)
        Me.LblFechaFin.TabIndex = 4
        Me.LblFechaFin.Text = "Fecha Fin"
        '
        'ClbFechaFin
        '
        Me.TryDataBinding(Me.ClbFechaFin, New System.Windows.Forms.Binding("BindableValue", Me, "FechaFin", True))
        Me.ClbFechaFin.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaFin.Location = New System.Drawing.Point(288, 36)
        Me.ClbFechaFin.Name = "ClbFechaFin"
        Me.ClbFechaFin.Size = New System.Drawing.Size(104, 21)
        Me.ClbFechaFin.TabIndex = 3
        '
        'MntoAuditoriaProcedimiento
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(720, 509)
        Me.EntityName = "AuditoriaProcedimiento"
        Me.Name = "MntoAuditoriaProcedimiento"
        Me.NavigationFields = "IDAuditoria"
        Me.ViewName = "frmMntoAuditoriaProcedimiento"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.PicGrid.ResumeLayout(False)
        CType(Me.GridAudi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlCabecera.ResumeLayout(False)
        Me.PnlCabecera.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
