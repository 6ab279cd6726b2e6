Partial Class MntoCalibrFamilia
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

#Region " Código generado por el Diseñador de Windows Forms "

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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
    'Se puede modificar usando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As New Janus.Windows.GridEX.GridEXLayout
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 26)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(544, 24)
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(408, 26)
        '
        'Grid
        '
        Me.Grid.DataSource = Nothing
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDCalibra" & _
        "cionFamilia""><Caption>Código</Caption><DataMember>IDCalibracionFamilia</DataMem" & _
        "ber><Key>IDCalibracionFamilia</Key><Position>0</Position><Width>116</Width></Co" & _
        "lumn0><Column1 ID=""DescCalibracionFamilia""><Caption>Nombre Familia</Caption><D" & _
        "ataMember>DescCalibracionFamilia</DataMember><Key>DescCalibracionFamilia</Key><" & _
        "Position>1</Position><Width>173</Width></Column1><Column2 ID=""Procedimiento""><" & _
        "Caption>Procedimiento</Caption><DataMember>Procedimiento</DataMember><Key>Proced" & _
        "imiento</Key><Position>2</Position><Width>202</Width></Column2><Column3 ID=""Fec" & _
        "haCreacionAudi""><Caption>FechaCreacionAudi</Caption><DataMember>FechaCreacionAu" & _
        "di</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><EditType>C" & _
        "alendarCombo</EditType><FormatString>d</FormatString><Key>FechaCreacionAudi</Ke" & _
        "y><Position>3</Position><Visible>False</Visible></Column3><Column4 ID=""FechaMod" & _
        "ificacionAudi""><Caption>FechaModificacionAudi</Caption><DataMember>FechaModific" & _
        "acionAudi</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><Edi" & _
        "tType>CalendarCombo</EditType><FormatString>d</FormatString><Key>FechaModificac" & _
        "ionAudi</Key><Position>4</Position><Visible>False</Visible></Column4><Column5 I" & _
        "D=""UsuarioAudi""><Caption>UsuarioAudi</Caption><DataMember>UsuarioAudi</DataMemb" & _
        "er><Key>UsuarioAudi</Key><Position>5</Position><Visible>False</Visible></Column" & _
        "5></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "CalibracionFamilia"
        Me.Grid.Name = "Grid"
        Me.Grid.ViewName = "tbMaestroCalibracionFamilia"
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        '
        'MntoCalibrFamilia
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(544, 357)
        Me.EntityName = "CalibracionFamilia"
        Me.Name = "MntoCalibrFamilia"
        Me.NavigationFields = "IDCalibracionFamilia"
        Me.ViewName = "tbMaestroCalibracionFamilia"
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)

    End Sub

#End Region

End Class
