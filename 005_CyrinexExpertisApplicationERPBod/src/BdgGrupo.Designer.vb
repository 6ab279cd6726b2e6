Option Compare Text

Partial Class BdgGrupo
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    'Reemplazar a Dispose en el formulario base para limpiar la lista de componentes.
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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grid
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDGrupo""><" & _
        "Caption>Grupo</Caption><DataMember>IDGrupo</DataMember><Key>IDGrupo</Key><Positio" & _
        "n>0</Position><TextAlignment>Near</TextAlignment><Width>67</Width></Column0><Col" & _
        "umn1 ID=""DescGrupo""><Caption>Nombre</Caption><DataMember>DescGrupo</DataMember>" & _
        "<Key>DescGrupo</Key><Position>1</Position><TextAlignment>Near</TextAlignment><Wi" & _
        "dth>200</Width></Column1><Column2 ID=""IDTarifaT""><Caption>Tarifa T.</Caption><" & _
        "DataMember>IDTarifaT</DataMember><Key>IDTarifaT</Key><Position>2</Position><Text" & _
        "Alignment>Near</TextAlignment><Width>67</Width></Column2><Column3 ID=""IDTarifaB" & _
        """><Caption>Tarifa B.</Caption><DataMember>IDTarifaB</DataMember><Key>IDTarifaB<" & _
        "/Key><Position>3</Position><TextAlignment>Near</TextAlignment><Width>67</Width><" & _
        "/Column3><Column4 ID=""PrecioOrigenT""><Caption>P. Origen T.</Caption><DataMembe" & _
        "r>PrecioOrigenT</DataMember><Key>PrecioOrigenT</Key><Position>4</Position><TextA" & _
        "lignment>Far</TextAlignment><Width>53</Width></Column4><Column5 ID=""PrecioOrige" & _
        "nB""><Caption>P. Origen B.</Caption><DataMember>PrecioOrigenB</DataMember><Key>P" & _
        "recioOrigenB</Key><Position>5</Position><TextAlignment>Far</TextAlignment><Width>" & _
        "53</Width></Column5></Columns><GroupCondition ID="""" /></RootTable></GridEXLayou" & _
        "tData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(672, 459)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 26)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(672, 24)
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(672, 459)
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(412, 26)
        '
        'BdgGrupo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(672, 509)
        Me.EntityName = "BdgGrupo"
        Me.Name = "FwBdgGrupo"
        Me.NavigationFields = "IDGrupo"
        Me.ViewName = "tbBdgGrupo"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
