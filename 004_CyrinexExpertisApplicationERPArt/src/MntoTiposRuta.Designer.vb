Imports Cyrinex.Expertis.Engine.UI

Partial Public Class MntoTiposRuta
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Código generado por el Diseñador de Windows Forms "

    'Form invalida a Dispose para limpiar la lista de componentes.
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

#Region "DataBindings"
#End Region


    Friend WithEvents PicCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblIDTipoRuta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDTipoRuta As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtDescTipoRuta As Cyrinex.Expertis.Engine.UI.TextBox
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim gridRutas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayoutData_ImageList__Stream As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoTiposRuta))
        Me.PicCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblIDTipoRuta = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDTipoRuta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDescTipoRuta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.gridRutas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.PicCabecera.suspendlayout()
        CType(Me.gridRutas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(702, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.gridRutas)
        Me.MainPanel.Controls.Add(Me.PicCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(694, 316)
        '
        'PicCabecera
        '
        Me.PicCabecera.Controls.Add(Me.lblIDTipoRuta)
        Me.PicCabecera.Controls.Add(Me.txtIDTipoRuta)
        Me.PicCabecera.Controls.Add(Me.txtDescTipoRuta)
        Me.PicCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PicCabecera.Name = "PicCabecera"
        Me.PicCabecera.Size = New System.Drawing.Size(694, 31)
        Me.PicCabecera.TabIndex = 3
        '
        'lblIDTipoRuta
        '
        Me.lblIDTipoRuta.Location = New System.Drawing.Point(5, 4)
        Me.lblIDTipoRuta.Name = "lblIDTipoRuta"
        Me.lblIDTipoRuta.Size = New System.Drawing.Size(61, 13)
        Me.lblIDTipoRuta.TabIndex = 0
        Me.lblIDTipoRuta.Text = "Tipo Ruta"
        '
        'txtIDTipoRuta
        '
        Me.TryDataBinding(Me.txtIDTipoRuta, New System.Windows.Forms.Binding("Text", Me, "IDTipoRuta", True))
        CType(Me.txtIDTipoRuta, Janus.Windows.GridEX.EditControls.EditBase).DisabledBackColor = System.Drawing.Color.White
        Me.txtIDTipoRuta.Location = New System.Drawing.Point(72, 4)
        Me.txtIDTipoRuta.Name = "txtIDTipoRuta"
        Me.txtIDTipoRuta.Size = New System.Drawing.Size(66, 21)
        Me.txtIDTipoRuta.TabIndex = 3
        '
        'txtDescTipoRuta
        '
        Me.TryDataBinding(Me.txtDescTipoRuta, New System.Windows.Forms.Binding("Text", Me, "DescTipoRuta", True))
        CType(Me.txtDescTipoRuta, Janus.Windows.GridEX.EditControls.EditBase).DisabledBackColor = System.Drawing.Color.White
        Me.txtDescTipoRuta.Location = New System.Drawing.Point(143, 4)
        Me.txtDescTipoRuta.Name = "txtDescTipoRuta"
        Me.txtDescTipoRuta.Size = New System.Drawing.Size(545, 21)
        Me.txtDescTipoRuta.TabIndex = 2
        '
        'gridRutas
        '
        Me.gridRutas.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDUdProduccion", "UdMedida", "IdUdMedida", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDUdMedida", "IDUdProduccion")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOperacion", "Operacion", "IDOperacion", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOperacion", "DescOperacion")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCentro", "Centro", "IDCentro", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("TipoCentro", "TipoOperacion")}))})
        GridEXLayoutData_ImageList__Stream.Instance = CType(resources.GetObject("gridRutas_DesignTimeLayout_Reference_0.Instance"), Object)
        gridRutas_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridEXLayoutData_ImageList__Stream})
        gridRutas_DesignTimeLayout.LayoutString = resources.GetString("gridRutas_DesignTimeLayout.LayoutString")
        Me.gridRutas.DesignTimeLayout = gridRutas_DesignTimeLayout
        Me.gridRutas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridRutas.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.gridRutas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextControl
        Me.gridRutas.EntityName = "Ruta"
        Me.gridRutas.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.gridRutas.ImageList = Me.ImageList1
        Me.gridRutas.Location = New System.Drawing.Point(0, 31)
        Me.gridRutas.Name = "gridRutas"
        Me.gridRutas.PrimaryDataFields = "IDTipoRuta"
        Me.gridRutas.SecondaryDataFields = "IDTipoRuta"
        Me.gridRutas.Size = New System.Drawing.Size(694, 285)
        Me.gridRutas.TabIndex = 4
        Me.gridRutas.ViewName = "vFrmArticuloRuta"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "clock.ico")
        Me.ImageList1.Images.SetKeyName(1, "gear_preferences.ico")
        Me.ImageList1.Images.SetKeyName(2, "businessman_find.ico")
        Me.ImageList1.Images.SetKeyName(3, "row_add_before.ico")
        '
        'MntoTiposRuta
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(702, 389)
        Me.EntityName = "TipoRuta"
        Me.Name = "MntoTiposRuta"
        Me.NavigationFields = "IDTipoRuta"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.txtIDTipoRuta})
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.PicCabecera.ResumeLayout(False)
        Me.PicCabecera.PerformLayout()
        CType(Me.gridRutas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


#End Region

    Friend WithEvents gridRutas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

End Class
