Partial Class CIFinalizacionPeriodoPrueba
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents AdvIDEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    'Variable requerida por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ulbDescEmpresa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTexto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cbxFin As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxInicio As Cyrinex.Expertis.Engine.UI.CalendarBox

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.AdvIDEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ulbDescEmpresa = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtTexto = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.cbxFin = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.cbxInicio = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.FilterPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cbxFin)
        Me.FilterPanel.Controls.Add(Me.cbxInicio)
        Me.FilterPanel.Controls.Add(Me.txtTexto)
        Me.FilterPanel.Controls.Add(Me.Label3)
        Me.FilterPanel.Controls.Add(Me.ulbDescEmpresa)
        Me.FilterPanel.Controls.Add(Me.AdvIDEmpresa)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 298)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(616, 80)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDOpContra" & _
        "to""><Caption>IDOpContrato</Caption><DataMember>IDOpContrato</DataMember><EditTyp" & _
        "e>NoEdit</EditType><Key>IDOpContrato</Key><Position>0</Position><Visible>False</" & _
        "Visible></Column0><Column1 ID=""IDEmpresa""><Caption>IDEmpresa</Caption><DataMem" & _
        "ber>IDEmpresa</DataMember><Key>IDEmpresa</Key><Position>1</Position><Visible>Fal" & _
        "se</Visible></Column1><Column2 ID=""DescEmpresa""><Caption>Empresa</Caption><Dat" & _
        "aMember>DescEmpresa</DataMember><Key>DescEmpresa</Key><Position>2</Position><Wid" & _
        "th>237</Width></Column2><Column3 ID=""DescOperario""><Caption>Apellido y nombre<" & _
        "/Caption><DataMember>DescOperario</DataMember><Key>DescOperario</Key><Position>3" & _
        "</Position><Width>233</Width></Column3><Column4 ID=""IDSeccion""><Caption>IDSecc" & _
        "ion</Caption><DataMember>IDSeccion</DataMember><Key>IDSeccion</Key><Position>4</P" & _
        "osition><Visible>False</Visible></Column4><Column5 ID=""DescSeccion""><Caption>Ce" & _
        "ntro</Caption><DataMember>DescSeccion</DataMember><Key>DescSeccion</Key><Position>" & _
        "5</Position><Width>200</Width></Column5><Column6 ID=""Poblacion""><Caption>Munic" & _
        "ipio</Caption><DataMember>Poblacion</DataMember><Key>Poblacion</Key><Position>6</" & _
        "Position><Visible>False</Visible><Width>95</Width></Column6><Column7 ID=""FechaI" & _
        "nicio""><Caption>F.Inicio</Caption><DataMember>FechaInicio</DataMember><DefaultGr" & _
        "oupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType><Fo" & _
        "rmatString>dd/MM/yyyy</FormatString><Key>FechaInicio</Key><Position>7</Position>" & _
        "<TextAlignment>Center</TextAlignment><Width>67</Width></Column7><Column8 ID=""Fec" & _
        "haFinPPrueba""><Caption>Fin P.Prueba</Caption><DataMember>FechaFinPPrueba</DataMem" & _
        "ber><DefaultGroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo" & _
        "</EditType><FormatString>dd/MM/yyyy</FormatString><Key>FechaFinPPrueba</Key><Posi" & _
        "tion>8</Position><TextAlignment>Center</TextAlignment><Width>83</Width></Column8>" & _
        "<Column9 ID=""DescDiscapacidad""><Caption>Tipo Discapacidad</Caption><DataMember>D" & _
        "escDiscapacidad</DataMember><Key>DescDiscapacidad</Key><Position>9</Position><Wid" & _
        "th>157</Width></Column9><Column10 ID=""IDoperario""><Caption>IDoperario</Caption>" & _
        "<DataMember>IDoperario</DataMember><Key>IDoperario</Key><Position>10</Position><" & _
        "Visible>False</Visible></Column10><Column11 ID=""Activo""><Caption>Activo</Captio" & _
        "n><ColumnType>CheckBox</ColumnType><DataMember>Activo</DataMember><EditType>Chec" & _
        "kBox</EditType><Key>Activo</Key><Position>11</Position><Visible>False</Visible><" & _
        "/Column11><Column12 ID=""FechaFin""><Caption>FechaFin</Caption><DataMember>FechaF" & _
        "in</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><EditType>Ca" & _
        "lendarCombo</EditType><FormatString>dd/MM/yyyy</FormatString><Key>FechaFin</Key><" & _
        "Position>12</Position><Visible>False</Visible></Column12><Column13 ID=""FechaBaj" & _
        "a""><Caption>FechaBaja</Caption><DataMember>FechaBaja</DataMember><DefaultGroupFo" & _
        "rmatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType><FormatS" & _
        "tring>dd/MM/yyyy</FormatString><Key>FechaBaja</Key><Position>13</Position><Visibl" & _
        "e>False</Visible></Column13><Column14 ID=""IDCategoria""><Caption>IDCategoria</Ca" & _
        "ption><DataMember>IDCategoria</DataMember><Key>IDCategoria</Key><Position>14</Pos" & _
        "ition><Visible>False</Visible></Column14><Column15 ID=""IDDiscapacidad""><Caption>" & _
        "IDDiscapacidad</Caption><DataMember>IDDiscapacidad</DataMember><Key>IDDiscapacida" & _
        "d</Key><Position>15</Position><Visible>False</Visible></Column15></Columns><Grou" & _
        "pCondition ID="""" /><SortKeys Collection=""true""><SortKey0 ID=""SortKey0""><ColInd" & _
        "ex>2</ColIndex></SortKey0><SortKey1 ID=""SortKey1""><ColIndex>3</ColIndex></SortK" & _
        "ey1><SortKey2 ID=""SortKey2""><ColIndex>7</ColIndex></SortKey2></SortKeys></RootTa" & _
        "ble><FormatStyles Collection=""true""><Style0 ID=""Formato1""><BackColor>Yellow</B" & _
        "ackColor><Key>Formato1</Key></Style0></FormatStyles></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "RHOperarioContrato"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(616, 298)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCIRHFinalizacionPeriodoPrueba"
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(616, 298)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(202, 26)
        '
        'Menubar
        '
        Me.Menubar.Name = "Menubar"
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(616, 378)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(616, 378)
        '
        'AdvIDEmpresa
        '
        Me.AdvIDEmpresa.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescEmpresa", Me.ulbDescEmpresa)})
        Me.AdvIDEmpresa.DisplayField = "IDEmpresa"
        Me.AdvIDEmpresa.EntityName = "RHEmpresa"
        Me.AdvIDEmpresa.Location = New System.Drawing.Point(72, 24)
        Me.AdvIDEmpresa.Name = "AdvIDEmpresa"
        Me.AdvIDEmpresa.Size = New System.Drawing.Size(75, 23)
        Me.AdvIDEmpresa.TabIndex = 0
        '
        'ulbDescEmpresa
        '
        Me.ulbDescEmpresa.Location = New System.Drawing.Point(152, 24)
        Me.ulbDescEmpresa.Name = "ulbDescEmpresa"
        Me.ulbDescEmpresa.Size = New System.Drawing.Size(456, 23)
        Me.ulbDescEmpresa.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 17)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Empresa"
        '
        'txtTexto
        '
        Me.txtTexto.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        Me.txtTexto.ForeColor = System.Drawing.Color.Green
        Me.txtTexto.Location = New System.Drawing.Point(8, 56)
        Me.txtTexto.Name = "txtTexto"
        Me.txtTexto.ReadOnly = True
        Me.txtTexto.Size = New System.Drawing.Size(600, 19)
        Me.txtTexto.TabIndex = 7
        Me.txtTexto.TabStop = False
        Me.txtTexto.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        '
        'cbxFin
        '
        Me.cbxFin.ForeColor = System.Drawing.Color.Green
        Me.cbxFin.Location = New System.Drawing.Point(472, 48)
        Me.cbxFin.Name = "cbxFin"
        Me.cbxFin.ReadOnly = True
        Me.cbxFin.Size = New System.Drawing.Size(88, 21)
        Me.cbxFin.TabIndex = 9
        Me.cbxFin.Visible = False
        '
        'cbxInicio
        '
        Me.cbxInicio.ForeColor = System.Drawing.Color.Green
        Me.cbxInicio.Location = New System.Drawing.Point(472, 24)
        Me.cbxInicio.Name = "cbxInicio"
        Me.cbxInicio.ReadOnly = True
        Me.cbxInicio.Size = New System.Drawing.Size(88, 21)
        Me.cbxInicio.TabIndex = 8
        Me.cbxInicio.Visible = False
        '
        'CIFinalizacionPeriodoPrueba
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 14)
        Me.ClientSize = New System.Drawing.Size(624, 462)
        Me.EntityName = "RHOperarioContrato"
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "CIFinalizacionPeriodoPrueba"
        Me.Text = "Listado de Finalizacion del Periodo de Prueba"
        Me.ViewName = "vCIRHFinalizacionPeriodoPrueba"
        Me.FilterPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)

    End Sub

End Class
