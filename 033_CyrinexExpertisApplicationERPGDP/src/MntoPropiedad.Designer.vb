<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoPropiedad
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    Friend WithEvents PicCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents CntPropiedad As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Friend WithEvents LblIDPropiedad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbIDPropiedadMadre As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblIDPropiedadMadre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDescPropiedadMadre As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents TxtDescPropiedad As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents AdvIDTipoDocumento As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblIDTipoDocumento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDescIDTipoDocumento As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents TxtURL As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblURL As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents GridPropiedadValor As Cyrinex.Expertis.Engine.UI.Grid

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridPropiedadValor_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoPropiedad))
        Dim CmbIDPropiedadMadre_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.GridPropiedadValor = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PicCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.LblIDPropiedad = New Cyrinex.Expertis.Engine.UI.Label
        Me.CntPropiedad = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.LblIDPropiedadMadre = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblDescPropiedadMadre = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.CmbIDPropiedadMadre = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.TxtDescPropiedad = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblIDTipoDocumento = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblDescIDTipoDocumento = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDTipoDocumento = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblURL = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtURL = New Cyrinex.Expertis.Engine.UI.TextBox
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.GridPropiedadValor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PicCabecera.SuspendLayout()
        CType(Me.CmbIDPropiedadMadre, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(664, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.GridPropiedadValor)
        Me.MainPanel.Controls.Add(Me.PicCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(656, 348)
        '
        'GridPropiedadValor
        '
        Me.GridPropiedadValor.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("ValorMadre", "DcmPropiedadValor", "Valor", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDPropiedadValor", "IDValor")}), "vMntoPropiedadValor")})
        GridPropiedadValor_DesignTimeLayout.LayoutString = resources.GetString("GridPropiedadValor_DesignTimeLayout.LayoutString")
        Me.GridPropiedadValor.DesignTimeLayout = GridPropiedadValor_DesignTimeLayout
        Me.GridPropiedadValor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPropiedadValor.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridPropiedadValor.EntityName = "DcmPropiedadValor"
        Me.GridPropiedadValor.Location = New System.Drawing.Point(0, 80)
        Me.GridPropiedadValor.Name = "GridPropiedadValor"
        Me.GridPropiedadValor.PrimaryDataFields = "IDPropiedad"
        Me.GridPropiedadValor.SecondaryDataFields = "IDPropiedad"
        Me.GridPropiedadValor.Size = New System.Drawing.Size(656, 268)
        Me.GridPropiedadValor.TabIndex = 5
        Me.GridPropiedadValor.ViewName = "vMntoPropiedadValor"
        '
        'PicCabecera
        '
        Me.PicCabecera.Controls.Add(Me.LblIDPropiedad)
        Me.PicCabecera.Controls.Add(Me.CntPropiedad)
        Me.PicCabecera.Controls.Add(Me.LblIDPropiedadMadre)
        Me.PicCabecera.Controls.Add(Me.LblDescPropiedadMadre)
        Me.PicCabecera.Controls.Add(Me.CmbIDPropiedadMadre)
        Me.PicCabecera.Controls.Add(Me.TxtDescPropiedad)
        Me.PicCabecera.Controls.Add(Me.LblIDTipoDocumento)
        Me.PicCabecera.Controls.Add(Me.LblDescIDTipoDocumento)
        Me.PicCabecera.Controls.Add(Me.AdvIDTipoDocumento)
        Me.PicCabecera.Controls.Add(Me.LblURL)
        Me.PicCabecera.Controls.Add(Me.TxtURL)
        Me.PicCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PicCabecera.Name = "PicCabecera"
        Me.PicCabecera.Size = New System.Drawing.Size(656, 80)
        Me.PicCabecera.TabIndex = 7
        '
        'LblIDPropiedad
        '
        Me.LblIDPropiedad.Location = New System.Drawing.Point(6, 5)
        Me.LblIDPropiedad.Name = "LblIDPropiedad"
        Me.LblIDPropiedad.Size = New System.Drawing.Size(64, 13)
        Me.LblIDPropiedad.TabIndex = 0
        Me.LblIDPropiedad.Text = "Propiedad"
        '
        'CntPropiedad
        '
        Me.TryDataBinding(Me.CntPropiedad, New System.Windows.Forms.Binding("Text", Me, "IdPropiedad", True))
        Me.CntPropiedad.DisabledBackColor = System.Drawing.Color.White
        Me.CntPropiedad.Location = New System.Drawing.Point(107, 5)
        Me.CntPropiedad.Name = "CntPropiedad"
        Me.CntPropiedad.Size = New System.Drawing.Size(101, 23)
        Me.CntPropiedad.TabIndex = 0
        '
        'LblIDPropiedadMadre
        '
        Me.LblIDPropiedadMadre.Location = New System.Drawing.Point(6, 55)
        Me.LblIDPropiedadMadre.Name = "LblIDPropiedadMadre"
        Me.LblIDPropiedadMadre.Size = New System.Drawing.Size(76, 13)
        Me.LblIDPropiedadMadre.TabIndex = 1
        Me.LblIDPropiedadMadre.Text = "Prop. Madre"
        '
        'LblDescPropiedadMadre
        '
        Me.TryDataBinding(Me.LblDescPropiedadMadre, New System.Windows.Forms.Binding("Text", Me.CmbIDPropiedadMadre, "DescPropiedad", True))
        Me.LblDescPropiedadMadre.Location = New System.Drawing.Point(216, 55)
        Me.LblDescPropiedadMadre.Name = "LblDescPropiedadMadre"
        Me.LblDescPropiedadMadre.Size = New System.Drawing.Size(316, 21)
        Me.LblDescPropiedadMadre.TabIndex = 2
        '
        'CmbIDPropiedadMadre
        '
        Me.CmbIDPropiedadMadre.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.TryDataBinding(Me.CmbIDPropiedadMadre, New System.Windows.Forms.Binding("Value", Me, "IdPropiedadMadre", True))
        CmbIDPropiedadMadre_DesignTimeLayout.LayoutString = resources.GetString("CmbIDPropiedadMadre_DesignTimeLayout.LayoutString")
        Me.CmbIDPropiedadMadre.DesignTimeLayout = CmbIDPropiedadMadre_DesignTimeLayout
        Me.CmbIDPropiedadMadre.DisabledBackColor = System.Drawing.Color.White
        Me.CmbIDPropiedadMadre.DisplayMember = "IdPropiedad"
        Me.CmbIDPropiedadMadre.EntityName = "DcmPropiedad"
        Me.CmbIDPropiedadMadre.Location = New System.Drawing.Point(107, 55)
        Me.CmbIDPropiedadMadre.Name = "CmbIDPropiedadMadre"
        Me.CmbIDPropiedadMadre.PrimaryDataFields = "IdPropiedadMadre"
        Me.CmbIDPropiedadMadre.SecondaryDataFields = "IdPropiedad"
        Me.CmbIDPropiedadMadre.SelectedIndex = -1
        Me.CmbIDPropiedadMadre.SelectedItem = Nothing
        Me.CmbIDPropiedadMadre.Size = New System.Drawing.Size(101, 21)
        Me.CmbIDPropiedadMadre.TabIndex = 4
        '
        'TxtDescPropiedad
        '
        Me.TryDataBinding(Me.TxtDescPropiedad, New System.Windows.Forms.Binding("Text", Me, "DescPropiedad", True))
        Me.TxtDescPropiedad.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescPropiedad.Location = New System.Drawing.Point(212, 5)
        Me.TxtDescPropiedad.Name = "TxtDescPropiedad"
        Me.TxtDescPropiedad.Size = New System.Drawing.Size(436, 21)
        Me.TxtDescPropiedad.TabIndex = 1
        '
        'LblIDTipoDocumento
        '
        Me.LblIDTipoDocumento.Location = New System.Drawing.Point(6, 30)
        Me.LblIDTipoDocumento.Name = "LblIDTipoDocumento"
        Me.LblIDTipoDocumento.Size = New System.Drawing.Size(100, 13)
        Me.LblIDTipoDocumento.TabIndex = 6
        Me.LblIDTipoDocumento.Text = "Tipo Documento"
        '
        'LblDescIDTipoDocumento
        '
        Me.TryDataBinding(Me.LblDescIDTipoDocumento, New System.Windows.Forms.Binding("Text", Me.AdvIDTipoDocumento, "DescTipoDocuemnto", True))
        Me.LblDescIDTipoDocumento.Location = New System.Drawing.Point(212, 30)
        Me.LblDescIDTipoDocumento.Name = "LblDescIDTipoDocumento"
        Me.LblDescIDTipoDocumento.Size = New System.Drawing.Size(316, 21)
        Me.LblDescIDTipoDocumento.TabIndex = 7
        '
        'AdvIDTipoDocumento
        '
        Me.TryDataBinding(Me.AdvIDTipoDocumento, New System.Windows.Forms.Binding("Text", Me, "IdTipoDocumento", True))
        Me.AdvIDTipoDocumento.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTipoDocumento.EntityName = "DcmTipoDocumento"
        Me.AdvIDTipoDocumento.Location = New System.Drawing.Point(107, 30)
        Me.AdvIDTipoDocumento.Name = "AdvIDTipoDocumento"
        Me.AdvIDTipoDocumento.PrimaryDataFields = "IdTipoDocumento"
        Me.AdvIDTipoDocumento.SecondaryDataFields = "IdTipoDocumento"
        Me.AdvIDTipoDocumento.Size = New System.Drawing.Size(101, 23)
        Me.AdvIDTipoDocumento.TabIndex = 2
        '
        'LblURL
        '
        Me.LblURL.Location = New System.Drawing.Point(539, 30)
        Me.LblURL.Name = "LblURL"
        Me.LblURL.Size = New System.Drawing.Size(29, 13)
        Me.LblURL.TabIndex = 8
        Me.LblURL.Text = "URL"
        '
        'TxtURL
        '
        Me.TryDataBinding(Me.TxtURL, New System.Windows.Forms.Binding("Text", Me, "URL", True))
        Me.TxtURL.DisabledBackColor = System.Drawing.Color.White
        Me.TxtURL.Location = New System.Drawing.Point(574, 30)
        Me.TxtURL.Name = "TxtURL"
        Me.TxtURL.Size = New System.Drawing.Size(74, 21)
        Me.TxtURL.TabIndex = 3
        '
        'MntoPropiedad
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(664, 421)
        Me.EntityName = "DcmPropiedad"
        Me.Name = "MntoPropiedad"
        Me.NavigationFields = "IDPropiedad"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.CntPropiedad})
        Me.ViewName = "tbDcmPropiedad"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.GridPropiedadValor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PicCabecera.ResumeLayout(False)
        Me.PicCabecera.PerformLayout()
        CType(Me.CmbIDPropiedadMadre, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
