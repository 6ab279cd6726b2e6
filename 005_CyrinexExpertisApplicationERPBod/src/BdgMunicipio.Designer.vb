Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class BdgMunicipio
#Region "Código generado por el Diseñador de Windows Forms "
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(696, 459)
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(410, 26)
        '
        'Grid
        '
        Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDMunicipio""><Caption>Municipio</Caption><DataMember>IDMunicipio</DataMember><Key>IDMunicipio</Key><Position>0</Position><TextAlignment>Near</TextAlignment><Width>67</Width></Column0><Column1 ID=""DescMunicipio""><Caption>Nombre</Caption><DataMember>DescMunicipio</DataMember><Key>DescMunicipio</Key><Position>1</Position><TextAlignment>Near</TextAlignment><Width>200</Width></Column1><Column2 ID=""CodPostal""><Caption>Cod. Postal</Caption><DataMember>CodPostal</DataMember><Key>CodPostal</Key><Position>2</Position><TextAlignment>Near</TextAlignment><Width>60</Width></Column2><Column3 ID=""Provincia""><Caption>Provincia</Caption><DataMember>Provincia</DataMember><Key>Provincia</Key><Position>3</Position><TextAlignment>Near</TextAlignment></Column3><Column4 ID=""RdtoT""><Caption>% Rdto.T</Caption><DataMember>RdtoT</DataMember><Key>RdtoT</Key><Position>4</Position><TextAlignment>Far</TextAlignment><Width>60</Width></Column4><Column5 ID=""RdtoB""><Caption>% Rdto.B</Caption><DataMember>RdtoB</DataMember><Key>RdtoB</Key><Position>5</Position><TextAlignment>Far</TextAlignment><Width>60</Width></Column5></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(696, 459)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 26)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(696, 24)
        '
        'BdgMunicipio
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "BdgMunicipio"
        Me.Name = "FwBdgMunicipio"
        Me.NavigationFields = "IDMunicipio"
        Me.ViewName = "tbBdgMunicipio"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region


End Class
