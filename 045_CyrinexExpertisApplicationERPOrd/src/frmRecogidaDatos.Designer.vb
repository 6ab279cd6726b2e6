Partial Class frmRecogidaDatos
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ImgBotones As System.Windows.Forms.ImageList
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PnlGrid As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PnlTree As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents SplitDatos As System.Windows.Forms.Splitter
    Friend WithEvents CmdCancel As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents CmdOK As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents GridDatos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TvLog As System.Windows.Forms.TreeView

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRecogidaDatos))
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.CmdCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImgBotones = New System.Windows.Forms.ImageList(Me.components)
        Me.CmdOK = New Cyrinex.Expertis.Engine.UI.Button
        Me.GridDatos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PnlGrid = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PnlTree = New Cyrinex.Expertis.Engine.UI.Panel
        Me.TvLog = New System.Windows.Forms.TreeView
        Me.SplitDatos = New System.Windows.Forms.Splitter
        CType(Me.GridDatos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlButtons.suspendlayout()
        Me.PnlGrid.suspendlayout()
        Me.PnlTree.suspendlayout()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.CmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdCancel.ImageIndex = 1
        Me.CmdCancel.ImageList = Me.ImgBotones
        Me.CmdCancel.Location = New System.Drawing.Point(576, 8)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.Size = New System.Drawing.Size(134, 34)
        Me.CmdCancel.TabIndex = 1
        '
        'ImgBotones
        '
        Me.ImgBotones.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImgBotones.ImageStream = CType(resources.GetObject("ImgBotones.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgBotones.TransparentColor = System.Drawing.Color.Transparent
        '
        'cmdOK
        '
        Me.CmdOK.ImageIndex = 0
        Me.CmdOK.ImageList = Me.ImgBotones
        Me.CmdOK.Location = New System.Drawing.Point(432, 8)
        Me.CmdOK.Name = "CmdOK"
        Me.CmdOK.Size = New System.Drawing.Size(134, 34)
        Me.CmdOK.TabIndex = 0
        '
        'GridDatos
        '
        Me.GridDatos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridDatos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridDatos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDCaptura""" & _
            "><Caption>Tipo Captura</Caption><DataMember>IDCaptura</DataMember><Key>IDCaptura" & _
            "</Key><Position>0</Position><TextAlignment>Near</TextAlignment><Width>76</Width>" & _
            "</Column0><Column1 ID=""DescCaptura""><Caption>Descripción</Caption><DataMember>D" & _
            "escCaptura</DataMember><Key>DescCaptura</Key><Position>1</Position><TextAlignmen" & _
            "t>Near</TextAlignment><Width>91</Width></Column1><Column2 ID=""FicheroOFControlOr" & _
            "igen""><Caption>Fichero de Origen</Caption><DataMember>FicheroOFControlOrigen</D" & _
            "ataMember><Key>FicheroOFControlOrigen</Key><Position>2</Position><TextAlignment>" & _
            "Near</TextAlignment><Width>133</Width></Column2><Column3 ID=""FicheroOFControlDe" & _
            "stino""><Caption>Ubicación Destino</Caption><DataMember>FicheroOFControlDestino<" & _
            "/DataMember><Key>FicheroOFControlDestino</Key><Position>3</Position><TextAlignme" & _
            "nt>Near</TextAlignment><Width>133</Width></Column3><Column4 ID=""SemaforoOFContr" & _
            "ol""><Caption>Semáforo</Caption><DataMember>SemaforoOFControl</DataMember><Key>S" & _
            "emaforoOFControl</Key><Position>4</Position><TextAlignment>Near</TextAlignment>" & _
            "<Width>133</Width></Column4><Column5 ID=""FicheroOFControlLog""><Caption>Fichero" & _
            " Log</Caption><DataMember>FicheroOFControlLog</DataMember><Key>FicheroOFControlL" & _
            "og</Key><Position>5</Position><TextAlignment>Near</TextAlignment><Width>133</Wid" & _
            "th></Column5></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.GridDatos.DesignTimeLayout = GridEXLayout1
        Me.GridDatos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDatos.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridDatos.EntityName = "TipoCaptura"
        Me.GridDatos.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridDatos.Location = New System.Drawing.Point(0, 0)
        Me.GridDatos.Name = "GridDatos"
        Me.GridDatos.PrimaryDataFields = Nothing
        Me.GridDatos.RelationMode = Cyrinex.Expertis.Engine.RelationMode.None
        Me.GridDatos.SecondaryDataFields = Nothing
        Me.GridDatos.Size = New System.Drawing.Size(720, 144)
        Me.GridDatos.TabIndex = 3
        Me.GridDatos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridDatos.ViewName = "tbMaestroTipoCaptura"
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.CmdOK)
        Me.PnlButtons.Controls.Add(Me.CmdCancel)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 357)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(720, 48)
        Me.PnlButtons.TabIndex = 4
        '
        'PnlGrid
        '
        Me.PnlGrid.Controls.Add(Me.GridDatos)
        Me.PnlGrid.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlGrid.Location = New System.Drawing.Point(0, 0)
        Me.PnlGrid.Name = "PnlGrid"
        Me.PnlGrid.Size = New System.Drawing.Size(720, 144)
        Me.PnlGrid.TabIndex = 5
        '
        'PnlTree
        '
        Me.PnlTree.Controls.Add(Me.TvLog)
        Me.PnlTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlTree.Location = New System.Drawing.Point(0, 144)
        Me.PnlTree.Name = "PnlTree"
        Me.PnlTree.Size = New System.Drawing.Size(720, 213)
        Me.PnlTree.TabIndex = 6
        '
        'TvLog
        '
        Me.TvLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TvLog.ImageList = Me.ImgBotones
        Me.TvLog.Location = New System.Drawing.Point(0, 0)
        Me.TvLog.Name = "TvLog"
        Me.TvLog.Size = New System.Drawing.Size(720, 213)
        Me.TvLog.TabIndex = 0
        '
        'SplitDatos
        '
        Me.SplitDatos.Dock = System.Windows.Forms.DockStyle.Top
        Me.SplitDatos.Location = New System.Drawing.Point(0, 144)
        Me.SplitDatos.Name = "SplitDatos"
        Me.SplitDatos.Size = New System.Drawing.Size(720, 3)
        Me.SplitDatos.TabIndex = 7
        Me.SplitDatos.TabStop = False
        '
        'frmRecogidaDatos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(720, 405)
        Me.Controls.Add(Me.SplitDatos)
        Me.Controls.Add(Me.PnlTree)
        Me.Controls.Add(Me.PnlGrid)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRecogidaDatos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Recogida de Datos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        CType(Me.GridDatos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlButtons.ResumeLayout(False)
        Me.PnlGrid.ResumeLayout(False)
        Me.PnlTree.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
