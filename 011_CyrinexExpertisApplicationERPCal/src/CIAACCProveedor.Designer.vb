Partial Class CIAACCProveedor
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto
#Region "Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ClbFechaAcHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaCierDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaCierHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaAcDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents AdvIncidencia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvResponsableCierre As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvResponsable As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvTipoAccion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblAccionHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCierreDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCierreHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblAccionDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIncidencia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblResponsableCierre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblResponsable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTipoAccion As Cyrinex.Expertis.Engine.UI.Label

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.ClbFechaAcHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblAccionHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaCierDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblCierreDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaCierHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblCierreHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaAcDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblAccionDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIncidencia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblIncidencia = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvResponsableCierre = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblResponsableCierre = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvResponsable = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblResponsable = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvTipoAccion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblTipoAccion = New Cyrinex.Expertis.Engine.UI.Label
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CIMntoGridPanel.suspendlayout()
        Me.FilterPanel.SuspendLayout()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.MainPanel.SuspendLayout()
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDResponsableCierre", "Responsable", "IDResponsable", "tbMaestroResponsable")})
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDIncide" & _
        "ncia""><Caption>Incidencia</Caption><DataMember>IDIncidencia</DataMember><EditType" & _
        ">NoEdit</EditType><Key>IDIncidencia</Key><Position>0</Position><TextAlignment>Ne" & _
        "ar</TextAlignment><Width>67</Width></Column0><Column1 ID=""FechaAccion""><Caption" & _
        ">Fecha</Caption><DataMember>FechaAccion</DataMember><EditType>NoEdit</EditType><K" & _
        "ey>FechaAccion</Key><Position>1</Position><TextAlignment>Near</TextAlignment><Wi" & _
        "dth>67</Width></Column1><Column2 ID=""IDResponsable""><Caption>Resp.</Caption><Da" & _
        "taMember>IDResponsable</DataMember><EditType>NoEdit</EditType><Key>IDResponsable<" & _
        "/Key><Position>2</Position><TextAlignment>Near</TextAlignment><Width>47</Width></" & _
        "Column2><Column3 ID=""DescAccion""><Caption>Acción</Caption><DataMember>DescAccion" & _
        "</DataMember><EditType>NoEdit</EditType><Key>DescAccion</Key><Position>3</Positio" & _
        "n><TextAlignment>Near</TextAlignment><Width>120</Width></Column3><Column4 ID=""Fe" & _
        "chaAccionCierre""><Caption>Cierre</Caption><DataMember>FechaAccionCierre</DataMem" & _
        "ber><EditType>CalendarCombo</EditType><Key>FechaAccionCierre</Key><Position>4</P" & _
        "osition><TextAlignment>Near</TextAlignment><Width>67</Width></Column4><Column5 ID" & _
        "=""IDResponsableCierre""><Caption>Resp.Cierre</Caption><DataMember>IDResponsableCi" & _
        "erre</DataMember><Key>IDResponsableCierre</Key><Position>5</Position><TextAlignme" & _
        "nt>Near</TextAlignment><Width>67</Width></Column5><Column6 ID=""DescAccionCierre"">" & _
        "<Caption>Acción Cierre</Caption><DataMember>DescAccionCierre</DataMember><EditTyp" & _
        "e>NoEdit</EditType><Key>DescAccionCierre</Key><Position>6</Position><TextAlignme" & _
        "nt>Near</TextAlignment><Width>120</Width></Column6><Column7 ID=""DescIncidencia""" & _
        "><Caption>Causa</Caption><DataMember>DescIncidencia</DataMember><EditType>NoEdit<" & _
        "/EditType><Key>DescIncidencia</Key><Position>7</Position><TextAlignment>Near</Tex" & _
        "tAlignment><Width>111</Width></Column7><Column8 ID=""IDIncidenciaAccion""><Caption" & _
        ">IDIncidenciaAccion</Caption><DataMember>IDIncidenciaAccion</DataMember><EditType" & _
        ">NoEdit</EditType><Key>IDIncidenciaAccion</Key><Position>8</Position><TextAlignme" & _
        "nt>Near</TextAlignment><Visible>False</Visible></Column8><Column9 ID=""IDAccionCo" & _
        "rrectora""><Caption>IDAccionCorrectora</Caption><DataMember>IDAccionCorrectora</Da" & _
        "taMember><EditType>NoEdit</EditType><Key>IDAccionCorrectora</Key><Position>9</Pos" & _
        "ition><TextAlignment>Near</TextAlignment><Visible>False</Visible></Column9></Col" & _
        "umns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "IncidenciaProveedorAccion"
        Me.Grid.KeyField = "IDIncidenciaAccion"
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(744, 327)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCTLCIACProveedor"
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(744, 327)
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.LblAccionHasta)
        Me.FilterPanel.Controls.Add(Me.LblCierreDesde)
        Me.FilterPanel.Controls.Add(Me.LblCierreHasta)
        Me.FilterPanel.Controls.Add(Me.LblAccionDesde)
        Me.FilterPanel.Controls.Add(Me.LblIncidencia)
        Me.FilterPanel.Controls.Add(Me.LblResponsableCierre)
        Me.FilterPanel.Controls.Add(Me.LblResponsable)
        Me.FilterPanel.Controls.Add(Me.LblTipoAccion)
        Me.FilterPanel.Controls.Add(Me.ClbFechaAcHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaCierDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaCierHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaAcDesde)
        Me.FilterPanel.Controls.Add(Me.AdvIncidencia)
        Me.FilterPanel.Controls.Add(Me.AdvResponsableCierre)
        Me.FilterPanel.Controls.Add(Me.AdvResponsable)
        Me.FilterPanel.Controls.Add(Me.AdvTipoAccion)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 327)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(744, 96)
        '
        'Toolbar
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.Default
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(246, 26)
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.Default
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.Default
        '
        'Menubar
        '
        Me.Menubar.Name = "Menubar"
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(744, 423)
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.Default
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(744, 423)
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.Default
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.Default
        '
        'ClbFechaAcHasta
        '
        Me.ClbFechaAcHasta.Location = New System.Drawing.Point(576, 16)
        Me.ClbFechaAcHasta.Name = "ClbFechaAcHasta"
        Me.ClbFechaAcHasta.Size = New System.Drawing.Size(112, 21)
        Me.ClbFechaAcHasta.TabIndex = 4
        '
        'LblAccionHasta
        '
        Me.LblAccionHasta.Location = New System.Drawing.Point(560, 16)
        Me.LblAccionHasta.Name = "LblAccionHasta"
        Me.LblAccionHasta.Size = New System.Drawing.Size(9, 17)
        Me.LblAccionHasta.TabIndex = 0
        Me.LblAccionHasta.Text = "-"
        Me.LblAccionHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaCierDesde
        '
        Me.ClbFechaCierDesde.Location = New System.Drawing.Point(440, 40)
        Me.ClbFechaCierDesde.Name = "ClbFechaCierDesde"
        Me.ClbFechaCierDesde.Size = New System.Drawing.Size(112, 21)
        Me.ClbFechaCierDesde.TabIndex = 5
        '
        'LblCierreDesde
        '
        Me.LblCierreDesde.Location = New System.Drawing.Point(352, 40)
        Me.LblCierreDesde.Name = "LblCierreDesde"
        Me.LblCierreDesde.Size = New System.Drawing.Size(75, 17)
        Me.LblCierreDesde.TabIndex = 6
        Me.LblCierreDesde.Text = "Fecha Cierre"
        Me.LblCierreDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaCierHasta
        '
        Me.ClbFechaCierHasta.Location = New System.Drawing.Point(576, 40)
        Me.ClbFechaCierHasta.Name = "ClbFechaCierHasta"
        Me.ClbFechaCierHasta.Size = New System.Drawing.Size(112, 21)
        Me.ClbFechaCierHasta.TabIndex = 6
        '
        'LblCierreHasta
        '
        Me.LblCierreHasta.Location = New System.Drawing.Point(560, 40)
        Me.LblCierreHasta.Name = "LblCierreHasta"
        Me.LblCierreHasta.Size = New System.Drawing.Size(9, 17)
        Me.LblCierreHasta.TabIndex = 7
        Me.LblCierreHasta.Text = "-"
        Me.LblCierreHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaAcDesde
        '
        Me.ClbFechaAcDesde.Location = New System.Drawing.Point(440, 16)
        Me.ClbFechaAcDesde.Name = "ClbFechaAcDesde"
        Me.ClbFechaAcDesde.Size = New System.Drawing.Size(112, 21)
        Me.ClbFechaAcDesde.TabIndex = 3
        '
        'LblAccionDesde
        '
        Me.LblAccionDesde.Location = New System.Drawing.Point(352, 16)
        Me.LblAccionDesde.Name = "LblAccionDesde"
        Me.LblAccionDesde.Size = New System.Drawing.Size(82, 17)
        Me.LblAccionDesde.TabIndex = 8
        Me.LblAccionDesde.Text = "Fecha Acción "
        Me.LblAccionDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvIncidencia
        '
        Me.AdvIncidencia.DisplayField = "IDIncidencia"
        Me.AdvIncidencia.EntityName = "IncidenciaProveedor"
        Me.AdvIncidencia.Location = New System.Drawing.Point(144, 16)
        Me.AdvIncidencia.Name = "AdvIncidencia"
        Me.AdvIncidencia.PrimaryDataFields = "IDIncidencia"
        Me.AdvIncidencia.SecondaryDataFields = "IDIncidencia"
        Me.AdvIncidencia.Size = New System.Drawing.Size(112, 21)
        Me.AdvIncidencia.TabIndex = 0
        Me.AdvIncidencia.ViewName = "tbIncidenciaProveedor"
        '
        'LblIncidencia
        '
        Me.LblIncidencia.Location = New System.Drawing.Point(8, 20)
        Me.LblIncidencia.Name = "LblIncidencia"
        Me.LblIncidencia.Size = New System.Drawing.Size(62, 17)
        Me.LblIncidencia.TabIndex = 9
        Me.LblIncidencia.Text = "Incidencia"
        Me.LblIncidencia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvResponsableCierre
        '
        Me.AdvResponsableCierre.DisplayField = "IDResponsable"
        Me.AdvResponsableCierre.EntityName = "Responsable"
        Me.AdvResponsableCierre.Location = New System.Drawing.Point(144, 64)
        Me.AdvResponsableCierre.Name = "AdvResponsableCierre"
        Me.AdvResponsableCierre.PrimaryDataFields = "IDResponsable"
        Me.AdvResponsableCierre.SecondaryDataFields = "IDResponsable"
        Me.AdvResponsableCierre.Size = New System.Drawing.Size(112, 21)
        Me.AdvResponsableCierre.TabIndex = 2
        Me.AdvResponsableCierre.ViewName = "tbMaestroResponsable"
        '
        'LblResponsableCierre
        '
        Me.LblResponsableCierre.Location = New System.Drawing.Point(8, 67)
        Me.LblResponsableCierre.Name = "LblResponsableCierre"
        Me.LblResponsableCierre.Size = New System.Drawing.Size(118, 17)
        Me.LblResponsableCierre.TabIndex = 11
        Me.LblResponsableCierre.Text = "Responsable  Cierre"
        Me.LblResponsableCierre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvResponsable
        '
        Me.AdvResponsable.DisplayField = "IDResponsable"
        Me.AdvResponsable.EntityName = "Responsable"
        Me.AdvResponsable.Location = New System.Drawing.Point(144, 40)
        Me.AdvResponsable.Name = "AdvResponsable"
        Me.AdvResponsable.PrimaryDataFields = "IDResponsable"
        Me.AdvResponsable.SecondaryDataFields = "IDResponsable"
        Me.AdvResponsable.Size = New System.Drawing.Size(112, 21)
        Me.AdvResponsable.TabIndex = 1
        Me.AdvResponsable.ViewName = "tbMaestroResponsable"
        '
        'LblResponsable
        '
        Me.LblResponsable.Location = New System.Drawing.Point(8, 44)
        Me.LblResponsable.Name = "LblResponsable"
        Me.LblResponsable.Size = New System.Drawing.Size(75, 17)
        Me.LblResponsable.TabIndex = 13
        Me.LblResponsable.Text = "Responsable"
        Me.LblResponsable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvTipoAccion
        '
        Me.AdvTipoAccion.DisplayField = "IDTipoAccion"
        Me.AdvTipoAccion.EntityName = "TipoAccion"
        Me.AdvTipoAccion.Location = New System.Drawing.Point(440, 64)
        Me.AdvTipoAccion.Name = "AdvTipoAccion"
        Me.AdvTipoAccion.PrimaryDataFields = "IDTipoAccion"
        Me.AdvTipoAccion.SecondaryDataFields = "IDTipoAccion"
        Me.AdvTipoAccion.Size = New System.Drawing.Size(112, 21)
        Me.AdvTipoAccion.TabIndex = 7
        Me.AdvTipoAccion.ViewName = "tbMaestroTipoAccion"
        '
        'LblTipoAccion
        '
        Me.LblTipoAccion.Location = New System.Drawing.Point(352, 64)
        Me.LblTipoAccion.Name = "LblTipoAccion"
        Me.LblTipoAccion.Size = New System.Drawing.Size(69, 17)
        Me.LblTipoAccion.TabIndex = 15
        Me.LblTipoAccion.Text = "Tipo Acción"
        Me.LblTipoAccion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CIAACCProveedor
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(752, 509)
        Me.EntityName = "IncidenciaProveedorAccion"
        Me.KeyField = "IDIncidenciaAccion"
        Me.Name = "CIAACCProveedor"
        Me.ViewName = "vCTLCIACProveedor"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CIMntoGridPanel.ResumeLayout(False)
        Me.FilterPanel.ResumeLayout(False)
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.MainPanel.ResumeLayout(False)

    End Sub

#End Region

End Class
