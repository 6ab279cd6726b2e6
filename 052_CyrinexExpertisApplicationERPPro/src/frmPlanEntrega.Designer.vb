<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlanEntrega
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Windows Form Designer generated code "

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    Friend WithEvents jngGrid As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents fwiYear As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiYear As Cyrinex.Expertis.Engine.UI.Label

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.jngGrid = New Cyrinex.Expertis.Engine.UI.Grid
        Me.fwiYear = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiYear = New Cyrinex.Expertis.Engine.UI.Label
        CType(Me.jngGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'jngGrid
        '
        Me.jngGrid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jngGrid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jngGrid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jngGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><FormatStyles " & _
            "Collection=""true""><Style0 ID=""FormatTexto""><BackColor>Info</BackColor><ForeColo" & _
            "r>Navy</ForeColor><Font>Microsoft Sans Serif, 8.25pt, style=Bold</Font><Key>Form" & _
            "atTexto</Key><TextAlignment>Near</TextAlignment></Style0><Style1 ID=""FormatMes""" & _
            "><ForeColor>Navy</ForeColor><Key>FormatMes</Key><TextAlignment>Far</TextAlignment" & _
            "></Style1><Style2 ID=""FormatTotal""><BackColor>Lavender</BackColor><ForeColor>Na" & _
            "vy</ForeColor><Font>Microsoft Sans Serif, 8.25pt, style=Bold</Font><Key>FormatTot" & _
            "al</Key><TextAlignment>Far</TextAlignment></Style2></FormatStyles></GridEXLayoutD" & _
            "ata>"
        Me.jngGrid.DesignTimeLayout = GridEXLayout1
        Me.jngGrid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jngGrid.EntityName = Nothing
        Me.jngGrid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngGrid.GridLineColor = System.Drawing.Color.LightSteelBlue
        Me.jngGrid.GridLines = Janus.Windows.GridEX.GridLines.Both
        Me.jngGrid.Location = New System.Drawing.Point(1, 42)
        Me.jngGrid.Name = "jngGrid"
        Me.jngGrid.PrimaryDataFields = Nothing
        Me.jngGrid.SecondaryDataFields = Nothing
        Me.jngGrid.Size = New System.Drawing.Size(953, 326)
        Me.jngGrid.TabIndex = 1
        Me.jngGrid.UpdateMode = Janus.Windows.GridEX.UpdateMode.BoundControl
        Me.jngGrid.ViewName = Nothing
        '
        'fwiYear
        '
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithErrors" & _
            "FormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithE" & _
            "rrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedSty" & _
            "le></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatS" & _
            "tyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><Predef" & _
            "inedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle>" & _
            "<GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></Grou" & _
            "pRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</Predefined" & _
            "Style></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowForma" & _
            "tStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>" & _
            "RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedS" & _
            "tyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactive" & _
            "FormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></Selec" & _
            "tedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBord" & _
            "erColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</Butt" & _
            "onAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</" & _
            "AllowEdit><ColumnHeaders>False</ColumnHeaders><ExpandableGroups>False</ExpandableG" & _
            "roups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideS" & _
            "election></GridEXLayoutData>"
        Me.fwiYear.DesignTimeLayout = GridEXLayout2
        Me.fwiYear.Location = New System.Drawing.Point(104, 8)
        Me.fwiYear.Name = "fwiYear"
        Me.fwiYear.SelectedIndex = -1
        Me.fwiYear.SelectedItem = Nothing
        Me.fwiYear.Size = New System.Drawing.Size(96, 21)
        Me.fwiYear.TabIndex = 0
        Me.fwiYear.Value = Nothing
        '
        'lblfwiYear
        '
        Me.lblfwiYear.Location = New System.Drawing.Point(8, 8)
        Me.lblfwiYear.Name = "lblfwiYear"
        Me.lblfwiYear.Size = New System.Drawing.Size(82, 17)
        Me.lblfwiYear.TabIndex = 2
        Me.lblfwiYear.Text = "Filtro por Año"
        '
        'frmPlanEntrega
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(962, 373)
        Me.Controls.Add(Me.lblfwiYear)
        Me.Controls.Add(Me.jngGrid)
        Me.Controls.Add(Me.fwiYear)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmPlanEntrega"
        Me.Text = "Plan de Entrega"
        CType(Me.jngGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
