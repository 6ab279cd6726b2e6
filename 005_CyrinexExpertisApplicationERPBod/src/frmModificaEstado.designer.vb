Partial Class frmModificaEstado
#Region " Código generado por el Diseñador de Windows Forms "

    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    'Descartar invalidaciones de formularios para limpiar la lista de componentes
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

    Friend WithEvents advIDDeposito As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents DescDeposito As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents btnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents IDArticuloAct As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents DescArticuloAct As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents Frame2 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents EstadoAct As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label6 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents EstadoNw As Cyrinex.Expertis.Engine.UI.ComboBox
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim IDArticuloAct_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim EstadoNw_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.advIDDeposito = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.DescDeposito = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.btnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.EstadoAct = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.DescArticuloAct = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.IDArticuloAct = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Frame2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Label6 = New Cyrinex.Expertis.Engine.UI.Label
        Me.EstadoNw = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'advIDDeposito
        '
        Me.advIDDeposito.DisplayField = "IDDeposito"
        Me.advIDDeposito.EntityName = "BdgDeposito"
        Me.advIDDeposito.Location = New System.Drawing.Point(8, 16)
        Me.advIDDeposito.Name = "advIDDeposito"
        Me.advIDDeposito.Size = New System.Drawing.Size(120, 21)
        Me.advIDDeposito.TabIndex = 0
        '
        'DescDeposito
        '
        Me.TryDataBinding(Me.DescDeposito, New System.Windows.Forms.Binding("Text", Me, "DescDeposito"))
        Me.DescDeposito.Location = New System.Drawing.Point(136, 16)
        Me.DescDeposito.Name = "DescDeposito"
        Me.DescDeposito.Size = New System.Drawing.Size(368, 21)
        Me.DescDeposito.TabIndex = 1
        '
        'btnCancelar
        '
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar.Location = New System.Drawing.Point(280, 240)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelar.TabIndex = 8
        Me.btnCancelar.Text = "Cancelar"
        '
        'btnAceptar
        '
        Me.btnAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnAceptar.Location = New System.Drawing.Point(168, 240)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(75, 23)
        Me.btnAceptar.TabIndex = 7
        Me.btnAceptar.Text = "Aceptar"
        '
        'Frame1
        '
        Me.Frame1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.EstadoAct)
        Me.Frame1.Controls.Add(Me.DescArticuloAct)
        Me.Frame1.Controls.Add(Me.IDArticuloAct)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Location = New System.Drawing.Point(8, 56)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(496, 104)
        Me.Frame1.TabIndex = 13
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Estado Actual"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 17)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Estado"
        '
        'EstadoAct
        '
        Me.TryDataBinding(Me.EstadoAct, New System.Windows.Forms.Binding("Text", Me.IDArticuloAct, "DescEstadoVino"))
        Me.EstadoAct.Location = New System.Drawing.Point(72, 64)
        Me.EstadoAct.Name = "EstadoAct"
        Me.EstadoAct.Size = New System.Drawing.Size(216, 17)
        Me.EstadoAct.TabIndex = 14
        '
        'DescArticuloAct
        '
        Me.TryDataBinding(Me.DescArticuloAct, New System.Windows.Forms.Binding("Text", Me.IDArticuloAct, "DescArticulo"))
        Me.DescArticuloAct.Location = New System.Drawing.Point(200, 24)
        Me.DescArticuloAct.Name = "DescArticuloAct"
        Me.DescArticuloAct.Size = New System.Drawing.Size(288, 17)
        Me.DescArticuloAct.TabIndex = 13
        '
        'IDArticuloAct
        '
        IDArticuloAct_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDArticulo""><Caption>Artículo</Caption><DataMember>IDArticulo</DataMember><Key>IDArticulo</Key><Position>0</Position></Column0><Column1 ID=""DescArticulo""><Caption>Desc.</Caption><DataMember>DescArticulo</DataMember><Key>DescArticulo</Key><Position>1</Position><Width>200</Width></Column1><Column2 ID=""Cantidad""><Caption>Cantidad</Caption><DataMember>Cantidad</DataMember><FormatString>#,0.#</FormatString><Key>Cantidad</Key><Position>2</Position><TextAlignment>Far</TextAlignment><Width>80</Width></Column2></Columns><GroupCondition ID="""" /></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><DisplayMember>IDArticulo</DisplayMember><ValueMember>IDVino</ValueMember></GridEXLayoutData>"
        Me.IDArticuloAct.DesignTimeLayout = IDArticuloAct_DesignTimeLayout
        Me.IDArticuloAct.DisplayMember = "IDArticulo"
        Me.IDArticuloAct.Location = New System.Drawing.Point(72, 20)
        Me.IDArticuloAct.Name = "IDArticuloAct"
        Me.IDArticuloAct.PrimaryDataFields = "IDDeposito"
        Me.IDArticuloAct.RelationMode = Cyrinex.Expertis.Engine.RelationMode.OneToOne
        Me.IDArticuloAct.SecondaryDataFields = "IDDeposito"
        Me.IDArticuloAct.SelectedIndex = -1
        Me.IDArticuloAct.SelectedItem = Nothing
        Me.IDArticuloAct.Size = New System.Drawing.Size(120, 21)
        Me.IDArticuloAct.TabIndex = 12
        Me.IDArticuloAct.Value = Nothing
        Me.IDArticuloAct.ValueMember = "IDVino"
        Me.IDArticuloAct.ViewName = "frmBdgModifDepArticulo"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 17)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Artículo"
        '
        'Frame2
        '
        Me.Frame2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me.EstadoNw)
        Me.Frame2.Location = New System.Drawing.Point(8, 160)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(496, 64)
        Me.Frame2.TabIndex = 14
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Nuevo Estado"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 17)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Estado"
        '
        'EstadoNw
        '
        EstadoNw_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDEstadoVino""><Caption>IDEstadoVino</Caption><DataMember>IDEstadoVino</DataMember><Key>IDEstadoVino</Key><Position>0</Position><Visible>False</Visible></Column0><Column1 ID=""DescEstadoVino""><Caption>DescEstadoVino</Caption><DataMember>DescEstadoVino</DataMember><Key>DescEstadoVino</Key><Position>1</Position><Width>200</Width></Column1></Columns><GroupCondition ID="""" /></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><DisplayMember>DescEstadoVino</DisplayMember><ValueMember>IDEstadoVino</ValueMember></GridEXLayoutData>"
        Me.EstadoNw.DesignTimeLayout = EstadoNw_DesignTimeLayout
        Me.EstadoNw.DisplayMember = "DescEstadoVino"
        Me.EstadoNw.Location = New System.Drawing.Point(72, 30)
        Me.EstadoNw.Name = "EstadoNw"
        Me.EstadoNw.SelectedIndex = -1
        Me.EstadoNw.SelectedItem = Nothing
        Me.EstadoNw.Size = New System.Drawing.Size(288, 21)
        Me.EstadoNw.TabIndex = 18
        Me.EstadoNw.Value = Nothing
        Me.EstadoNw.ValueMember = "IDEstadoVino"
        Me.EstadoNw.ViewName = "tbBdgEstadoVino"
        '
        'frmModificaEstado
        '
        Me.AcceptButton = Me.btnAceptar
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(512, 279)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.DescDeposito)
        Me.Controls.Add(Me.advIDDeposito)
        Me.EntityName = "BdgDeposito"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmModificaEstado"
        Me.Text = "eXpertis® - Modificación de Depósito"
        Me.ViewName = "tbBdgDeposito"
        Me.Frame1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
