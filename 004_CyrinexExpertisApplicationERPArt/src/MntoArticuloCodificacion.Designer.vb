#Region "Imports"

Option Explicit On
Option Strict On

Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoArticuloCodificacion
    Inherits Engine.UI.SimpleMnto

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
        Dim GrdDetalleCodigo_Layout_0 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoArticuloCodificacion))
        Dim GrdDetalleDescripcion_Layout_0 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.PnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.AdvContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtDescCodigo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblDescCodigo = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmDetalle = New Cyrinex.Expertis.Engine.UI.Frame
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.FrmDetalleCodigos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdDetalleCodigo = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FrmDetalleDescripciones = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdDetalleDescripcion = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.PnlCabecera.suspendlayout()
        Me.FrmDetalle.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.FrmDetalleCodigos.SuspendLayout()
        CType(Me.GrdDetalleCodigo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmDetalleDescripciones.SuspendLayout()
        CType(Me.GrdDetalleDescripcion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(716, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.FrmDetalle)
        Me.MainPanel.Controls.Add(Me.PnlCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(708, 451)
        '
        'PnlCabecera
        '
        Me.PnlCabecera.Controls.Add(Me.AdvContador)
        Me.PnlCabecera.Controls.Add(Me.LblContador)
        Me.PnlCabecera.Controls.Add(Me.TxtDescCodigo)
        Me.PnlCabecera.Controls.Add(Me.LblDescCodigo)
        Me.PnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PnlCabecera.Name = "PnlCabecera"
        Me.PnlCabecera.Size = New System.Drawing.Size(708, 36)
        Me.PnlCabecera.TabIndex = 0
        '
        'AdvContador
        '
        Me.TryDataBinding(Me.AdvContador, New System.Windows.Forms.Binding("Value", Me, "IDContador", True))
        Me.AdvContador.DisabledBackColor = System.Drawing.Color.White
        Me.AdvContador.EntityName = "Contador"
        Me.AdvContador.Location = New System.Drawing.Point(578, 6)
        Me.AdvContador.Name = "AdvContador"
        Me.AdvContador.PrimaryDataFields = "IDContador"
        Me.AdvContador.SecondaryDataFields = "IDContador"
        Me.AdvContador.Size = New System.Drawing.Size(122, 23)
        Me.AdvContador.TabIndex = 2
        '
        'LblContador
        '
        Me.LblContador.Location = New System.Drawing.Point(503, 11)
        Me.LblContador.Name = "LblContador"
        Me.LblContador.Size = New System.Drawing.Size(60, 13)
        Me.LblContador.TabIndex = 2
        Me.LblContador.Text = "Contador"
        '
        'TxtDescCodigo
        '
        Me.TryDataBinding(Me.TxtDescCodigo, New System.Windows.Forms.Binding("Text", Me, "DescCodigo", True))
        Me.TxtDescCodigo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescCodigo.Location = New System.Drawing.Point(97, 7)
        Me.TxtDescCodigo.Name = "TxtDescCodigo"
        Me.TxtDescCodigo.Size = New System.Drawing.Size(400, 21)
        Me.TxtDescCodigo.TabIndex = 1
        '
        'LblDescCodigo
        '
        Me.LblDescCodigo.Location = New System.Drawing.Point(8, 11)
        Me.LblDescCodigo.Name = "LblDescCodigo"
        Me.LblDescCodigo.Size = New System.Drawing.Size(83, 13)
        Me.LblDescCodigo.TabIndex = 0
        Me.LblDescCodigo.Text = "Desc. Código"
        '
        'FrmDetalle
        '
        Me.FrmDetalle.Controls.Add(Me.SplitContainer1)
        Me.FrmDetalle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDetalle.Location = New System.Drawing.Point(0, 36)
        Me.FrmDetalle.Name = "FrmDetalle"
        Me.FrmDetalle.Size = New System.Drawing.Size(708, 415)
        Me.FrmDetalle.TabIndex = 1
        Me.FrmDetalle.TabStop = False
        Me.FrmDetalle.Text = "Detalle"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 17)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.FrmDetalleCodigos)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.FrmDetalleDescripciones)
        Me.SplitContainer1.Size = New System.Drawing.Size(702, 395)
        Me.SplitContainer1.SplitterDistance = 198
        Me.SplitContainer1.TabIndex = 1
        '
        'FrmDetalleCodigos
        '
        Me.FrmDetalleCodigos.Controls.Add(Me.GrdDetalleCodigo)
        Me.FrmDetalleCodigos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDetalleCodigos.Location = New System.Drawing.Point(0, 0)
        Me.FrmDetalleCodigos.Name = "FrmDetalleCodigos"
        Me.FrmDetalleCodigos.Size = New System.Drawing.Size(702, 198)
        Me.FrmDetalleCodigos.TabIndex = 1
        Me.FrmDetalleCodigos.TabStop = False
        Me.FrmDetalleCodigos.Text = "Códigos"
        '
        'GrdDetalleCodigo
        '
        Me.GrdDetalleCodigo.AdvSearchColumns = New Engine.UI.AdvSearchColumns(New Engine.UI.AdvSearchColumn() {New Engine.UI.AdvSearchColumn("IDCaracteristica", "Caracteristica", "IDCaracteristica", New Engine.UI.ASSelectedColumns(New Engine.UI.ASSelectedColumn() {New Engine.UI.ASSelectedColumn("DescCaracteristica", "DescCaracteristica")}))})
        GrdDetalleCodigo_Layout_0.LayoutString = resources.GetString("GrdDetalleCodigo_DesignTimeLayout.LayoutString")
        Me.GrdDetalleCodigo.DesignTimeLayout = GrdDetalleCodigo_Layout_0
        Me.GrdDetalleCodigo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdDetalleCodigo.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdDetalleCodigo.EntityName = "CodificacionDetalle"
        Me.GrdDetalleCodigo.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdDetalleCodigo.KeyField = "IDCodigoDetalle"
        Me.GrdDetalleCodigo.Location = New System.Drawing.Point(3, 17)
        Me.GrdDetalleCodigo.Name = "GrdDetalleCodigo"
        Me.GrdDetalleCodigo.PrimaryDataFields = "IDCodigo"
        Me.GrdDetalleCodigo.RequeryManually = True
        Me.GrdDetalleCodigo.SecondaryDataFields = "IDCodigo"
        Me.GrdDetalleCodigo.Size = New System.Drawing.Size(696, 178)
        Me.GrdDetalleCodigo.TabIndex = 0
        Me.GrdDetalleCodigo.ViewName = "vArticuloCodificacionDetalle"
        '
        'FrmDetalleDescripciones
        '
        Me.FrmDetalleDescripciones.Controls.Add(Me.GrdDetalleDescripcion)
        Me.FrmDetalleDescripciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDetalleDescripciones.Location = New System.Drawing.Point(0, 0)
        Me.FrmDetalleDescripciones.Name = "FrmDetalleDescripciones"
        Me.FrmDetalleDescripciones.Size = New System.Drawing.Size(702, 193)
        Me.FrmDetalleDescripciones.TabIndex = 2
        Me.FrmDetalleDescripciones.TabStop = False
        Me.FrmDetalleDescripciones.Text = "Descripciones"
        '
        'GrdDetalleDescripcion
        '
        Me.GrdDetalleDescripcion.AdvSearchColumns = New Engine.UI.AdvSearchColumns(New Engine.UI.AdvSearchColumn() {New Engine.UI.AdvSearchColumn("IDCaracteristica", "Caracteristica", "IDCaracteristica", New Engine.UI.ASSelectedColumns(New Engine.UI.ASSelectedColumn() {New Engine.UI.ASSelectedColumn("DescCaracteristica", "DescCaracteristica")}))})
        GrdDetalleDescripcion_Layout_0.LayoutString = resources.GetString("GrdDetalleDescripcion_DesignTimeLayout.LayoutString")
        Me.GrdDetalleDescripcion.DesignTimeLayout = GrdDetalleDescripcion_Layout_0
        Me.GrdDetalleDescripcion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdDetalleDescripcion.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdDetalleDescripcion.EntityName = "CodificacionDetalle"
        Me.GrdDetalleDescripcion.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdDetalleDescripcion.KeyField = "IDCodigoDetalle"
        Me.GrdDetalleDescripcion.Location = New System.Drawing.Point(3, 17)
        Me.GrdDetalleDescripcion.Name = "GrdDetalleDescripcion"
        Me.GrdDetalleDescripcion.PrimaryDataFields = "IDCodigo"
        Me.GrdDetalleDescripcion.RequeryManually = True
        Me.GrdDetalleDescripcion.SecondaryDataFields = "IDCodigo"
        Me.GrdDetalleDescripcion.Size = New System.Drawing.Size(696, 173)
        Me.GrdDetalleDescripcion.TabIndex = 1
        Me.GrdDetalleDescripcion.ViewName = "vArticuloCodificacionDetalle"
        '
        'MntoArticuloCodificacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(716, 524)
        Me.EntityName = "CodificacionCabecera"
        Me.FindTextField = "DescCodigo"
        Me.LastUsedDescFields = "DescCodigo"
        Me.Name = "MntoArticuloCodificacion"
        Me.NavigationFields = "IDCodigo"
        Me.Text = "MntoArticuloCodificacion"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.PnlCabecera.ResumeLayout(False)
        Me.PnlCabecera.PerformLayout()
        Me.FrmDetalle.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.FrmDetalleCodigos.ResumeLayout(False)
        CType(Me.GrdDetalleCodigo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmDetalleDescripciones.ResumeLayout(False)
        CType(Me.GrdDetalleDescripcion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FrmDetalle As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GrdDetalleCodigo As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TxtDescCodigo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblDescCodigo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblContador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents FrmDetalleCodigos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmDetalleDescripciones As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GrdDetalleDescripcion As Cyrinex.Expertis.Engine.UI.Grid
End Class
