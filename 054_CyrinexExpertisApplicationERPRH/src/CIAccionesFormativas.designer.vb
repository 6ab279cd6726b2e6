<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CIAccionesFormativas
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim layout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.advIdGrupoFormacion = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ulDescGrupoFormacion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.lblIdGrupoFormacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaInicioDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFInicioDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFFinDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaInicioHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblPrevistoReal = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxPrevistoReal = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.cboAño = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblFInicioHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaFinDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFFinHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaFinHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.FilterPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cbxFechaFinHasta)
        Me.FilterPanel.Controls.Add(Me.lblFFinHasta)
        Me.FilterPanel.Controls.Add(Me.cbxFechaFinDesde)
        Me.FilterPanel.Controls.Add(Me.lblFInicioHasta)
        Me.FilterPanel.Controls.Add(Me.cboAño)
        Me.FilterPanel.Controls.Add(Me.cbxPrevistoReal)
        Me.FilterPanel.Controls.Add(Me.lblPrevistoReal)
        Me.FilterPanel.Controls.Add(Me.lblFFinDesde)
        Me.FilterPanel.Controls.Add(Me.lblFInicioDesde)
        Me.FilterPanel.Controls.Add(Me.lblAño)
        Me.FilterPanel.Controls.Add(Me.lblIdGrupoFormacion)
        Me.FilterPanel.Controls.Add(Me.cbxFechaInicioHasta)
        Me.FilterPanel.Controls.Add(Me.cbxFechaInicioDesde)
        Me.FilterPanel.Controls.Add(Me.ulDescGrupoFormacion)
        Me.FilterPanel.Controls.Add(Me.advIdGrupoFormacion)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 338)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(736, 80)
        '
        'Grid
        '
        layout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDAccion"">" & _
            "<Caption>IDAccion</Caption><DataMember>IDAccion</DataMember><Key>IDAccion</Key><P" & _
            "osition>0</Position><Visible>False</Visible></Column0><Column1 ID=""IdGrupoFormac" & _
            "ion""><Caption>Grupo Formación</Caption><DataMember>IdGrupoFormacion</DataMember><" & _
            "Key>IdGrupoFormacion</Key><Position>1</Position></Column1><Column2 ID=""DescGrupo" & _
            "Formacion""><Caption>Desc. Grupo Formación</Caption><DataMember>DescGrupoFormacio" & _
            "n</DataMember><Key>DescGrupoFormacion</Key><Position>2</Position><Width>166</Widt" & _
            "h></Column2><Column3 ID=""Año""><Caption>Año</Caption><DataMember>Año</DataMember" & _
            "><Key>Año</Key><Position>3</Position><Width>60</Width></Column3><Column4 ID=""Cod" & _
            "Accion""><Caption>Cod. Acción</Caption><DataMember>CodAccion</DataMember><Key>CodA" & _
            "ccion</Key><Position>4</Position><Width>90</Width></Column4><Column5 ID=""DescAcci" & _
            "on""><Caption>Desc. Acción</Caption><DataMember>DescAccion</DataMember><Key>DescAc" & _
            "cion</Key><Position>5</Position><Width>133</Width></Column5><Column6 ID=""Objetiv" & _
            "o""><Caption>Objetivo</Caption><DataMember>Objetivo</DataMember><Key>Objetivo</Ke" & _
            "y><Position>6</Position><Width>194</Width></Column6><Column7 ID=""TipoOrigen""><Ca" & _
            "ption>Tipo</Caption><DataMember>TipoOrigen</DataMember><Key>TipoOrigen</Key><Posi" & _
            "tion>7</Position><Width>84</Width></Column7><Column8 ID=""IDModalidad""><Caption>M" & _
            "odalidad</Caption><DataMember>IDModalidad</DataMember><Key>IDModalidad</Key><Posit" & _
            "ion>8</Position><Width>70</Width></Column8><Column9 ID=""DescModalidad""><Caption>D" & _
            "esc. Modalidad</Caption><DataMember>DescModalidad</DataMember><Key>DescModalidad</" & _
            "Key><Position>9</Position><Width>133</Width></Column9><Column10 ID=""IDNivel""><Ca" & _
            "ption>Nivel</Caption><DataMember>IDNivel</DataMember><Key>IDNivel</Key><Position>1" & _
            "0</Position><Width>62</Width></Column10><Column11 ID=""DescNivel""><Caption>Desc. N" & _
            "ivel</Caption><DataMember>DescNivel</DataMember><Key>DescNivel</Key><Position>11</" & _
            "Position><Width>133</Width></Column11><Column12 ID=""IdEmpresa""><Caption>Empresa</" & _
            "Caption><DataMember>IdEmpresa</DataMember><Key>IdEmpresa</Key><Position>12</Positi" & _
            "on><Width>80</Width></Column12><Column13 ID=""Previsto"">" & _
            "<Caption>Previsto</Caption>" & _
            "<ColumnType>CheckBox</ColumnType><DataMember>Previsto</DataMember>" & _
            "<EditType>CheckBox</EditType><Key>Previsto</Key><Position>13</Position><Visible>F" & _
            "alse</Visible></Column13><Column14 ID=""Realizado"">" & _
            "<Caption>Realizado</Caption>" & _
            "<ColumnType>CheckBox</ColumnType><DataMember>Realizado</DataMember>" & _
            "<EditType>CheckBox</EditType><Key>Realizado</Key><Position>14</Position><Visible>" & _
            "False</Visible></Column14><Column15 ID=""NumParticipantesPrev""><Caption>Particip" & _
            "antes Prev.</Caption><DataMember>NumParticipantesPrev</DataMember><HeaderAlignment" & _
            ">Far</HeaderAlignment><Key>NumParticipantesPrev</Key><Position>15</Position><Text" & _
            "Alignment>Far</TextAlignment><Width>124</Width></Column15><Column16 ID=""NumParti" & _
            "cipantesReal""><Caption>Participantes Real</Caption><DataMember>NumParticipantesRe" & _
            "al</DataMember><HeaderAlignment>Far</HeaderAlignment><Key>NumParticipantesReal</K" & _
            "ey><Position>16</Position><TextAlignment>Far</TextAlignment><Width>131</Width></Co" & _
            "lumn16><Column17 ID=""HorasDuracionPrev""><Caption>Horas Prev.</Caption><DataMembe" & _
            "r>HorasDuracionPrev</DataMember><HeaderAlignment>Far</HeaderAlignment><Key>HorasDu" & _
            "racionPrev</Key><Position>17</Position><TextAlignment>Far</TextAlignment><Width>80" & _
            "</Width></Column17><Column18 ID=""HorasDuracionReal""><Caption>Horas Real</Caption>" & _
            "<DataMember>HorasDuracionReal</DataMember><HeaderAlignment>Far</HeaderAlignment><K" & _
            "ey>HorasDuracionReal</Key><Position>18</Position><TextAlignment>Far</TextAlignment" & _
            "><Width>83</Width></Column18><Column19 ID=""CostePrev""><Caption>Coste Prev.</Capt" & _
            "ion><DataMember>CostePrev</DataMember><HeaderAlignment>Far</HeaderAlignment><Key>C" & _
            "ostePrev</Key><Position>19</Position><TextAlignment>Far</TextAlignment><Width>80</" & _
            "Width></Column19><Column20 ID=""CosteTotal""><Caption>Costes Real</Caption><DataMem" & _
            "ber>CosteTotal</DataMember><HeaderAlignment>Far</HeaderAlignment><Key>CosteTotal</" & _
            "Key><Position>20</Position><TextAlignment>Far</TextAlignment><Width>92</Width></Co" & _
            "lumn20><Column21 ID=""IDContador""><Caption>IDContador</Caption><DataMember>IDConta" & _
            "dor</DataMember><Key>IDContador</Key><Position>21</Position><Visible>False</Visibl" & _
            "e></Column21></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = layout1
        Me.Grid.EntityName = "RHAccionFormacion"
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(736, 338)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCIRHAccionesFormativas"
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(736, 338)
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(224, 26)
        '
        'Menubar
        '
        Me.Menubar.Name = "Menubar"
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(736, 418)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(736, 418)
        '
        'advIdGrupoFormacion
        '
        Me.advIdGrupoFormacion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescGrupoFormacion", Me.ulDescGrupoFormacion)})
        Me.advIdGrupoFormacion.EntityName = "RHGrupoFormacion"
        Me.advIdGrupoFormacion.Location = New System.Drawing.Point(118, 25)
        Me.advIdGrupoFormacion.Name = "advIdGrupoFormacion"
        Me.advIdGrupoFormacion.PrimaryDataFields = "IdGrupoFormacion"
        Me.advIdGrupoFormacion.SecondaryDataFields = "IdGrupoFormacion"
        Me.advIdGrupoFormacion.Size = New System.Drawing.Size(72, 23)
        Me.advIdGrupoFormacion.TabIndex = 0
        '
        'ulDescGrupoFormacion
        '
        Me.TryDataBinding(Me.ulDescGrupoFormacion, New System.Windows.Forms.Binding("Text", Me.advIdGrupoFormacion, "DescGrupoFormacion"))
        Me.ulDescGrupoFormacion.Location = New System.Drawing.Point(190, 24)
        Me.ulDescGrupoFormacion.Name = "ulDescGrupoFormacion"
        Me.ulDescGrupoFormacion.Size = New System.Drawing.Size(164, 24)
        Me.ulDescGrupoFormacion.TabIndex = 2
        '
        'lblIdGrupoFormacion
        '
        Me.lblIdGrupoFormacion.Location = New System.Drawing.Point(9, 27)
        Me.lblIdGrupoFormacion.Name = "lblIdGrupoFormacion"
        Me.lblIdGrupoFormacion.Size = New System.Drawing.Size(102, 17)
        Me.lblIdGrupoFormacion.TabIndex = 1
        Me.lblIdGrupoFormacion.Text = "Grupo Formación"
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(9, 54)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(26, 17)
        Me.lblAño.TabIndex = 4
        Me.lblAño.Text = "Año"
        '
        'cbxFechaInicioDesde
        '
        Me.cbxFechaInicioDesde.Location = New System.Drawing.Point(496, 27)
        Me.cbxFechaInicioDesde.Name = "cbxFechaInicioDesde"
        Me.cbxFechaInicioDesde.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaInicioDesde.TabIndex = 4
        '
        'lblFInicioDesde
        '
        Me.lblFInicioDesde.Location = New System.Drawing.Point(392, 27)
        Me.lblFInicioDesde.Name = "lblFInicioDesde"
        Me.lblFInicioDesde.Size = New System.Drawing.Size(95, 17)
        Me.lblFInicioDesde.TabIndex = 6
        Me.lblFInicioDesde.Text = "Fecha Inicio <="
        '
        'lblFFinDesde
        '
        Me.lblFFinDesde.Location = New System.Drawing.Point(392, 54)
        Me.lblFFinDesde.Name = "lblFFinDesde"
        Me.lblFFinDesde.Size = New System.Drawing.Size(81, 17)
        Me.lblFFinDesde.TabIndex = 7
        Me.lblFFinDesde.Text = "Fecha Fin <="
        '
        'cbxFechaInicioHasta
        '
        Me.cbxFechaInicioHasta.Location = New System.Drawing.Point(632, 27)
        Me.cbxFechaInicioHasta.Name = "cbxFechaInicioHasta"
        Me.cbxFechaInicioHasta.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaInicioHasta.TabIndex = 5
        '
        'lblPrevistoReal
        '
        Me.lblPrevistoReal.Location = New System.Drawing.Point(198, 54)
        Me.lblPrevistoReal.Name = "lblPrevistoReal"
        Me.lblPrevistoReal.Size = New System.Drawing.Size(79, 17)
        Me.lblPrevistoReal.TabIndex = 9
        Me.lblPrevistoReal.Text = "Previsto/Real"
        '
        'cbxPrevistoReal
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithErrorsF" & _
            "ormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithEr" & _
            "rorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyl" & _
            "e></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatSty" & _
            "le</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxFormatStyle><PredefinedSt" & _
            "yle>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle><GroupByBoxInf" & _
            "oFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupBy" & _
            "BoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</Pred" & _
            "efinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderForma" & _
            "tStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyl" & _
            "e>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><" & _
            "PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatSt" & _
            "yle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><S" & _
            "electedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</Predefine" & _
            "dStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderSt" & _
            "yle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearanc" & _
            "e>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowE" & _
            "dit>False</AllowEdit><ColumnAutoResize>True</ColumnAutoResize><ExpandableGroups>Fa" & _
            "lse</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>H" & _
            "ighlight</HideSelection></GridEXLayoutData>"
        Me.cbxPrevistoReal.DesignTimeLayout = GridEXLayout1
        Me.cbxPrevistoReal.Location = New System.Drawing.Point(286, 52)
        Me.cbxPrevistoReal.Name = "cbxPrevistoReal"
        Me.cbxPrevistoReal.SelectedIndex = -1
        Me.cbxPrevistoReal.SelectedItem = Nothing
        Me.cbxPrevistoReal.Size = New System.Drawing.Size(69, 21)
        Me.cbxPrevistoReal.TabIndex = 6
        Me.cbxPrevistoReal.Value = Nothing
        '
        'cboAño
        '
        Me.cboAño.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Año""><Cap" & _
            "tion>Año</Caption><DataMember>Año</DataMember><Key>Año</Key><Position>0</Position" & _
            "></Column0></Columns><GroupCondition ID="""" /></RootTable><RowWithErrorsFormatSt" & _
            "yle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFor" & _
            "matStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></Lin" & _
            "kFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</Pre" & _
            "definedStyle></CardCaptionFormatStyle><GroupByBoxFormatStyle><PredefinedStyle>Gro" & _
            "upByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle><GroupByBoxInfoFormatS" & _
            "tyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoF" & _
            "ormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedSt" & _
            "yle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</P" & _
            "redefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>Preview" & _
            "RowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><Predefine" & _
            "dStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><Pred" & _
            "efinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedIn" & _
            "activeFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></" & _
            "SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><Flat" & _
            "BorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</B" & _
            "uttonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>Fals" & _
            "e</AllowEdit><ColumnAutoResize>True</ColumnAutoResize><ExpandableGroups>False</Exp" & _
            "andableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight" & _
            "</HideSelection><DisplayMember>Año</DisplayMember><ValueMember>Año</ValueMember></" & _
            "GridEXLayoutData>"
        Me.cboAño.DesignTimeLayout = GridEXLayout2
        Me.cboAño.DisplayMember = "Año"
        Me.cboAño.Location = New System.Drawing.Point(118, 52)
        Me.cboAño.MaxLength = 4
        Me.cboAño.Name = "cboAño"
        Me.cboAño.SelectedIndex = -1
        Me.cboAño.SelectedItem = Nothing
        Me.cboAño.Size = New System.Drawing.Size(72, 21)
        Me.cboAño.TabIndex = 3
        Me.cboAño.Value = Nothing
        Me.cboAño.ValueMember = "Año"
        '
        'lblFInicioHasta
        '
        Me.lblFInicioHasta.Location = New System.Drawing.Point(600, 27)
        Me.lblFInicioHasta.Name = "lblFInicioHasta"
        Me.lblFInicioHasta.Size = New System.Drawing.Size(23, 17)
        Me.lblFInicioHasta.TabIndex = 10
        Me.lblFInicioHasta.Text = ">="
        '
        'cbxFechaFinDesde
        '
        Me.cbxFechaFinDesde.Location = New System.Drawing.Point(496, 52)
        Me.cbxFechaFinDesde.Name = "cbxFechaFinDesde"
        Me.cbxFechaFinDesde.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaFinDesde.TabIndex = 11
        '
        'lblFFinHasta
        '
        Me.lblFFinHasta.Location = New System.Drawing.Point(600, 54)
        Me.lblFFinHasta.Name = "lblFFinHasta"
        Me.lblFFinHasta.Size = New System.Drawing.Size(23, 17)
        Me.lblFFinHasta.TabIndex = 12
        Me.lblFFinHasta.Text = ">="
        '
        'cbxFechaFinHasta
        '
        Me.cbxFechaFinHasta.Location = New System.Drawing.Point(632, 52)
        Me.cbxFechaFinHasta.Name = "cbxFechaFinHasta"
        Me.cbxFechaFinHasta.Size = New System.Drawing.Size(96, 21)
        Me.cbxFechaFinHasta.TabIndex = 13
        '
        'CIAccionesFormativas
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(744, 502)
        Me.EntityName = "RHAccionFormacion"
        Me.Name = "CIAccionesFormativas"
        Me.Text = "CIAccionesFormativas"
        Me.ViewName = "vCIRHAccionesFormativas"
        Me.FilterPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)

    End Sub
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblPrevistoReal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxPrevistoReal As Cyrinex.Expertis.Engine.UI.ComboBox
    Protected WithEvents cboAño As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents advIdGrupoFormacion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIdGrupoFormacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescGrupoFormacion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents cbxFechaInicioDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFInicioDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFFinDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaInicioHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFInicioHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaFinDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFFinHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaFinHasta As Cyrinex.Expertis.Engine.UI.CalendarBox

#End Region
End Class
