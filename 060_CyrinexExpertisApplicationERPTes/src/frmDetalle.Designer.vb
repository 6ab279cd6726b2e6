Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.DatabaseHelper
Partial Public Class frmDetalle
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Friend WithEvents jngDetalle As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents fwiTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiAbrevMoneda As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cmdAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmdCancelar As Cyrinex.Expertis.Engine.UI.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim layout_table0 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.jngDetalle = New Cyrinex.Expertis.Engine.UI.Grid
        Me.fwiTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAbrevMoneda = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.cmdAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdCancelar = New Cyrinex.Expertis.Engine.UI.Button
        CType(Me.jngDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'jngDetalle
        '
        Me.jngDetalle.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jngDetalle.AllowCardSizing = False
        Me.jngDetalle.AllowColumnDrag = False
        Me.jngDetalle.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        layout_table0.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDBancoP" & _
            "ropio""><Caption>ID. Banco Propio</Caption><DataMember>IDBancoPropio</DataMember>" & _
            "<DefaultGroupInterval>Text</DefaultGroupInterval><EditType>MultiColumnCombo</Ed" & _
            "itType><Key>IDBancoPropio</Key><Position>0</Position><CompareTarget>Text</Compa" & _
            "reTarget><TextAlignment>Near</TextAlignment><Width>80</Width><DropDownIndex>0</" & _
            "DropDownIndex></Column0><Column1 ID=""DescProveedor""><Caption>DescProveedor</C" & _
            "aption><DataMember>DescProveedor</DataMember><EditType>NoEdit</EditType><Key>De" & _
            "scProveedor</Key><Position>1</Position><TextAlignment>Near</TextAlignment><Widt" & _
            "h>200</Width></Column1><Column2 ID=""FechaVencimiento""><Caption>Fecha Vencimie" & _
            "nto</Caption><DataMember>FechaVencimiento</DataMember><EditType>CalendarDropDow" & _
            "n</EditType><Key>FechaVencimiento</Key><Position>2</Position><TextAlignment>Nea" & _
            "r</TextAlignment><Width>80</Width></Column2><Column3 ID=""ImpVencimientoA""><Ca" & _
            "ption>Imp. VencimientoA</Caption><DataMember>ImpVencimientoA</DataMember><EditT" & _
            "ype>NoEdit</EditType><Key>ImpVencimientoA</Key><Position>3</Position><TextAlign" & _
            "ment>Far</TextAlignment><Width>80</Width></Column3><Column4 ID=""ImpVencimiento" & _
            """><Caption>Imp. Vencimiento</Caption><DataMember>ImpVencimiento</DataMember><Ed" & _
            "itType>NoEdit</EditType><Key>ImpVencimiento</Key><Position>4</Position><TextAli" & _
            "gnment>Far</TextAlignment><Width>80</Width></Column4><Column5 ID=""Abreviatura"">" & _
            "<Caption>Abreviatura</Caption><DataMember>Abreviatura</DataMember><EditType>NoE" & _
            "dit</EditType><Key>Abreviatura</Key><Position>5</Position><TextAlignment>Near</T" & _
            "extAlignment><Width>27</Width></Column5><Column6 ID=""IdPago""><Caption>IdPago</" & _
            "Caption><DataMember>IdPago</DataMember><EditType>NoEdit</EditType><Key>IdPago</K" & _
            "ey><Position>6</Position><TextAlignment>Near</TextAlignment><Visible>False</Visi" & _
            "ble></Column6></Columns><GroupCondition ID="""" /><SortKeys Collection=""true""><S" & _
            "ortKey0 ID=""SortKey0""><ColIndex>1</ColIndex><SortOrder>Descending</SortOrder></" & _
            "SortKey0></SortKeys></RootTable><DropDowns Collection=""true""><DropDown0><RootT" & _
            "able><Columns Collection=""true""><Column0 ID=""IDBancoPropio""><Caption>IDBancoP" & _
            "ropio</Caption><DataMember>IDBancoPropio</DataMember><Key>IDBancoPropio</Key><Po" & _
            "sition>0</Position></Column0><Column1 ID=""DescBancoPropio""><Caption>DescBancoP" & _
            "ropio</Caption><DataMember>DescBancoPropio</DataMember><Key>DescBancoPropio</Key" & _
            "><Position>1</Position></Column1></Columns><GroupCondition ID="""" /></RootTable" & _
            "><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</Predefine" & _
            "dStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatS" & _
            "tyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyl" & _
            "e>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxI" & _
            "nfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></Gr" & _
            "oupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatSty" & _
            "le</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>H" & _
            "eaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><P" & _
            "redefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><" & _
            "RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyl" & _
            "e><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></" & _
            "SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInact" & _
            "iveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /" & _
            "><Font>Microsoft Sans Serif, 8.25pt</Font><ControlStyle /><VisualStyle>Standard<" & _
            "/VisualStyle><AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGrou" & _
            "ps><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSel" & _
            "ection><Key>cboBancoPropio</Key><DisplayMember>IDBancoPropio</DisplayMember><Va" & _
            "lueMember>IDBancoPropio</ValueMember></DropDown0></DropDowns></GridEXLayoutData" & _
            ">"
        Me.jngDetalle.DesignTimeLayout = layout_table0
        Me.jngDetalle.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jngDetalle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jngDetalle.Location = New System.Drawing.Point(2, 5)
        Me.jngDetalle.Name = "jngDetalle"
        Me.jngDetalle.Size = New System.Drawing.Size(584, 192)
        Me.jngDetalle.TabIndex = 1
        Me.jngDetalle.Tag = "IdRec=6212:5373:5088:4715:5461:4753:5029:;"
        Me.jngDetalle.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        '
        'fwiTotal
        '
        Me.fwiTotal.Enabled = False
        Me.fwiTotal.Location = New System.Drawing.Point(432, 208)
        Me.fwiTotal.Name = "fwiTotal"
        Me.fwiTotal.ReadOnly = True
        Me.fwiTotal.Size = New System.Drawing.Size(112, 21)
        Me.fwiTotal.TabIndex = 3
        '
        'lblfwiTotal
        '
        Me.lblfwiTotal.Location = New System.Drawing.Point(384, 208)
        Me.lblfwiTotal.Name = "lblfwiTotal"
        Me.lblfwiTotal.Size = New System.Drawing.Size(32, 17)
        Me.lblfwiTotal.TabIndex = 2
        Me.lblfwiTotal.Tag = "IdRec=4664;"
        Me.lblfwiTotal.Text = "Total"
        '
        'fwiAbrevMoneda
        '
        Me.fwiAbrevMoneda.Enabled = False
        Me.fwiAbrevMoneda.Location = New System.Drawing.Point(544, 208)
        Me.fwiAbrevMoneda.Name = "fwiAbrevMoneda"
        Me.fwiAbrevMoneda.ReadOnly = True
        Me.fwiAbrevMoneda.Size = New System.Drawing.Size(39, 21)
        Me.fwiAbrevMoneda.TabIndex = 2
        '
        'cmdAceptar
        '
        Me.cmdAceptar.Location = New System.Drawing.Point(384, 240)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(96, 24)
        Me.cmdAceptar.TabIndex = 4
        Me.cmdAceptar.Text = "Aceptar"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.Location = New System.Drawing.Point(488, 240)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(96, 24)
        Me.cmdCancelar.TabIndex = 5
        Me.cmdCancelar.Text = "Cancelar"
        '
        'frmDetalle
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(592, 271)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdAceptar)
        Me.Controls.Add(Me.jngDetalle)
        Me.Controls.Add(Me.lblfwiTotal)
        Me.Controls.Add(Me.fwiTotal)
        Me.Controls.Add(Me.fwiAbrevMoneda)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDetalle"
        Me.Text = "Detalle de Tesorería"
        CType(Me.jngDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region
    
End Class
