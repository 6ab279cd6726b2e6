Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Validaciones
Imports Cyrinex.Expertis.Business.GD
Imports Cyrinex.Expertis.Business.General
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Drawing
Imports System


Partial Public Class FrmPropiedadesFichero
    Inherits FormBase

    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents bAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Grid As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents bCancelar As Cyrinex.Expertis.Engine.UI.Button

    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.bAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.Grid = New Cyrinex.Expertis.Engine.UI.Grid
        Me.bCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.Panel1.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.bAceptar)
        Me.Panel1.Controls.Add(Me.Grid)
        Me.Panel1.Controls.Add(Me.bCancelar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(712, 422)
        Me.Panel1.TabIndex = 5
        '
        'bAceptar
        '
        Me.bAceptar.Location = New System.Drawing.Point(208, 392)
        Me.bAceptar.Name = "bAceptar"
        Me.bAceptar.Size = New System.Drawing.Size(75, 23)
        Me.bAceptar.TabIndex = 7
        Me.bAceptar.Text = "Aceptar"
        '
        'Grid
        '
        Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Grid_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IdDocumento""><Caption>IdDocumento</Caption><DataMember>IdDocumento</DataMember><EditType>NoEdit</EditType><Key>IdDocumento</Key><Position>0</Position><Selectable>False</Selectable></Column0><Column1 ID=""IdPropiedad""><Caption>IdPropiedad</Caption><DataMember>IdPropiedad</DataMember><EditType>NoEdit</EditType><Key>IdPropiedad</Key><Position>1</Position><Selectable>False</Selectable></Column1><Column2 ID=""DescPropiedad""><Caption>DescPropiedad</Caption><DataMember>DescPropiedad</DataMember><EditType>NoEdit</EditType><Key>DescPropiedad</Key><Position>2</Position><Selectable>False</Selectable><Width>237</Width></Column2><Column3 ID=""Valor""><Caption>Valor</Caption><DataMember>Valor</DataMember><Key>Valor</Key><Position>3</Position><Width>239</Width></Column3></Columns><GroupCondition ID="""" /><SortKeys Collection=""true""><SortKey0 ID=""SortKey0""><ColIndex>1</ColIndex></SortKey0></SortKeys></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = Nothing
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Location = New System.Drawing.Point(8, 8)
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = Nothing
        Me.Grid.SecondaryDataFields = Nothing
        Me.Grid.Size = New System.Drawing.Size(696, 376)
        Me.Grid.TabIndex = 5
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = Nothing
        '
        'bCancelar
        '
        Me.bCancelar.Location = New System.Drawing.Point(416, 392)
        Me.bCancelar.Name = "bCancelar"
        Me.bCancelar.Size = New System.Drawing.Size(75, 23)
        Me.bCancelar.TabIndex = 6
        Me.bCancelar.Text = "Cancelar"
        '
        'PropiedadesFichero
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(712, 422)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "PropiedadesFichero"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "eXpertis® - ... Propiedades del Fichero seleccionado"
        Me.Panel1.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
