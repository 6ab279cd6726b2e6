<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIVentasContratante
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblEdificio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtEdificio As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblPiso As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPiso As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblLetra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtLetra As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblIDCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblDescComprador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDescComprador As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDniContacto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDniContacto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblTelefono As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTelefono As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblIDObra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents advIDObra As Cyrinex.Expertis.Engine.UI.AdvSearch

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim Grid_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIVentasContratante))
        Me.lblEdificio = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtEdificio = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPiso = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPiso = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblLetra = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtLetra = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblIDCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblDescComprador = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDescComprador = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDniContacto = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDniContacto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTelefono = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTelefono = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblIDObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDObra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblEdificio)
        Me.FilterPanel.Controls.Add(Me.txtEdificio)
        Me.FilterPanel.Controls.Add(Me.lblPiso)
        Me.FilterPanel.Controls.Add(Me.txtPiso)
        Me.FilterPanel.Controls.Add(Me.lblLetra)
        Me.FilterPanel.Controls.Add(Me.txtLetra)
        Me.FilterPanel.Controls.Add(Me.lblIDCliente)
        Me.FilterPanel.Controls.Add(Me.advIDCliente)
        Me.FilterPanel.Controls.Add(Me.lblDescComprador)
        Me.FilterPanel.Controls.Add(Me.txtDescComprador)
        Me.FilterPanel.Controls.Add(Me.lblDniContacto)
        Me.FilterPanel.Controls.Add(Me.txtDniContacto)
        Me.FilterPanel.Controls.Add(Me.lblTelefono)
        Me.FilterPanel.Controls.Add(Me.txtTelefono)
        Me.FilterPanel.Controls.Add(Me.lblIDObra)
        Me.FilterPanel.Controls.Add(Me.advIDObra)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 205)
        Me.FilterPanel.Size = New System.Drawing.Size(638, 104)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(638, 205)
        '
        'Grid
        '
        Grid_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
        Grid_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {Grid_DesignTimeLayout_Reference_0})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "ObraPromoLocalClienteComprador"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.KeyField = "IDLocalClienteComprador"
        Me.Grid.PrimaryDataFields = ""
        Me.Grid.SecondaryDataFields = ""
        Me.Grid.Size = New System.Drawing.Size(638, 205)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vObraPromoCIVentasContratante"
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(638, 309)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(638, 309)
        '
        'lblEdificio
        '
        Me.lblEdificio.Location = New System.Drawing.Point(207, 28)
        Me.lblEdificio.Name = "lblEdificio"
        Me.lblEdificio.Size = New System.Drawing.Size(47, 13)
        Me.lblEdificio.TabIndex = 2
        Me.lblEdificio.Text = "Edificio"
        '
        'txtEdificio
        '
        Me.TryDataBinding(Me.txtEdificio, New System.Windows.Forms.Binding("Text", Me, "Edificio", True))
        Me.txtEdificio.DisabledBackColor = System.Drawing.Color.White
        Me.txtEdificio.Location = New System.Drawing.Point(279, 24)
        Me.txtEdificio.Name = "txtEdificio"
        Me.txtEdificio.Size = New System.Drawing.Size(128, 21)
        Me.txtEdificio.TabIndex = 3
        '
        'lblPiso
        '
        Me.lblPiso.Location = New System.Drawing.Point(431, 28)
        Me.lblPiso.Name = "lblPiso"
        Me.lblPiso.Size = New System.Drawing.Size(30, 13)
        Me.lblPiso.TabIndex = 4
        Me.lblPiso.Text = "Piso"
        '
        'txtPiso
        '
        Me.TryDataBinding(Me.txtPiso, New System.Windows.Forms.Binding("Text", Me, "Piso", True))
        Me.txtPiso.DisabledBackColor = System.Drawing.Color.White
        Me.txtPiso.Location = New System.Drawing.Point(463, 24)
        Me.txtPiso.Name = "txtPiso"
        Me.txtPiso.Size = New System.Drawing.Size(40, 21)
        Me.txtPiso.TabIndex = 5
        '
        'lblLetra
        '
        Me.lblLetra.Location = New System.Drawing.Point(527, 29)
        Me.lblLetra.Name = "lblLetra"
        Me.lblLetra.Size = New System.Drawing.Size(36, 13)
        Me.lblLetra.TabIndex = 6
        Me.lblLetra.Text = "Letra"
        '
        'txtLetra
        '
        Me.TryDataBinding(Me.txtLetra, New System.Windows.Forms.Binding("Text", Me, "Letra", True))
        Me.txtLetra.DisabledBackColor = System.Drawing.Color.White
        Me.txtLetra.Location = New System.Drawing.Point(567, 24)
        Me.txtLetra.Name = "txtLetra"
        Me.txtLetra.Size = New System.Drawing.Size(64, 21)
        Me.txtLetra.TabIndex = 7
        '
        'lblIDCliente
        '
        Me.lblIDCliente.Location = New System.Drawing.Point(5, 55)
        Me.lblIDCliente.Name = "lblIDCliente"
        Me.lblIDCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblIDCliente.TabIndex = 8
        Me.lblIDCliente.Text = "Cliente"
        '
        'advIDCliente
        '
        Me.TryDataBinding(Me.advIDCliente, New System.Windows.Forms.Binding("Text", Me, "IDCliente", True))
        Me.advIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advIDCliente.EntityName = "Cliente"
        Me.advIDCliente.Location = New System.Drawing.Point(103, 50)
        Me.advIDCliente.Name = "advIDCliente"
        Me.advIDCliente.SecondaryDataFields = "IDCliente"
        Me.advIDCliente.Size = New System.Drawing.Size(96, 23)
        Me.advIDCliente.TabIndex = 9
        Me.advIDCliente.ViewName = "tbMaestroCliente"
        '
        'lblDescComprador
        '
        Me.lblDescComprador.Location = New System.Drawing.Point(207, 80)
        Me.lblDescComprador.Name = "lblDescComprador"
        Me.lblDescComprador.Size = New System.Drawing.Size(72, 13)
        Me.lblDescComprador.TabIndex = 10
        Me.lblDescComprador.Text = "Comprador"
        '
        'txtDescComprador
        '
        Me.TryDataBinding(Me.txtDescComprador, New System.Windows.Forms.Binding("Text", Me, "DescComprador", True))
        Me.txtDescComprador.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescComprador.Location = New System.Drawing.Point(279, 76)
        Me.txtDescComprador.Name = "txtDescComprador"
        Me.txtDescComprador.Size = New System.Drawing.Size(192, 21)
        Me.txtDescComprador.TabIndex = 11
        '
        'lblDniContacto
        '
        Me.lblDniContacto.Location = New System.Drawing.Point(5, 80)
        Me.lblDniContacto.Name = "lblDniContacto"
        Me.lblDniContacto.Size = New System.Drawing.Size(95, 13)
        Me.lblDniContacto.TabIndex = 12
        Me.lblDniContacto.Text = "Dni Comprador"
        '
        'txtDniContacto
        '
        Me.TryDataBinding(Me.txtDniContacto, New System.Windows.Forms.Binding("Text", Me, "DniContacto", True))
        Me.txtDniContacto.DisabledBackColor = System.Drawing.Color.White
        Me.txtDniContacto.Location = New System.Drawing.Point(103, 76)
        Me.txtDniContacto.Name = "txtDniContacto"
        Me.txtDniContacto.Size = New System.Drawing.Size(96, 21)
        Me.txtDniContacto.TabIndex = 13
        '
        'lblTelefono
        '
        Me.lblTelefono.Location = New System.Drawing.Point(479, 80)
        Me.lblTelefono.Name = "lblTelefono"
        Me.lblTelefono.Size = New System.Drawing.Size(56, 13)
        Me.lblTelefono.TabIndex = 14
        Me.lblTelefono.Text = "Teléfono"
        '
        'txtTelefono
        '
        Me.TryDataBinding(Me.txtTelefono, New System.Windows.Forms.Binding("Text", Me, "Telefono", True))
        Me.txtTelefono.DisabledBackColor = System.Drawing.Color.White
        Me.txtTelefono.Location = New System.Drawing.Point(535, 76)
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Size = New System.Drawing.Size(96, 21)
        Me.txtTelefono.TabIndex = 15
        '
        'lblIDObra
        '
        Me.lblIDObra.Location = New System.Drawing.Point(5, 29)
        Me.lblIDObra.Name = "lblIDObra"
        Me.lblIDObra.Size = New System.Drawing.Size(35, 13)
        Me.lblIDObra.TabIndex = 16
        Me.lblIDObra.Text = "Obra"
        '
        'advIDObra
        '
        Me.TryDataBinding(Me.advIDObra, New System.Windows.Forms.Binding("Text", Me, "IDObra", True))
        Me.advIDObra.DisabledBackColor = System.Drawing.Color.White
        Me.advIDObra.DisplayField = "NObra"
        Me.advIDObra.EntityName = "ObraCabecera"
        Me.advIDObra.Location = New System.Drawing.Point(103, 24)
        Me.advIDObra.Name = "advIDObra"
        Me.advIDObra.SecondaryDataFields = "IDObra"
        Me.advIDObra.Size = New System.Drawing.Size(96, 23)
        Me.advIDObra.TabIndex = 17
        Me.advIDObra.ViewName = "tbObraCabecera"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "note_find.ico")
        '
        'CIVentasContratante
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(646, 397)
        Me.EntityName = "ObraPromoLocalClienteComprador"
        Me.KeyField = "IDLocalClienteComprador"
        Me.Name = "CIVentasContratante"
        Me.Text = "CIVentasContratante"
        Me.ViewName = "vObraPromoCIVentasContratante"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
