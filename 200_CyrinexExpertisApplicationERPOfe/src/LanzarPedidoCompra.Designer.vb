Partial Public Class LanzarPedidoCompra
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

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
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Public WithEvents ulDescCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents cmdOK As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents cmdCancel As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents lblfwiContador As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ulDescContador As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents cboContador As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents txtCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim grdl_cboContador As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ulDescCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.cmdOK = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.lblfwiContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescContador = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.cboContador = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.txtCliente = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Panel1.suspendlayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ulDescCliente)
        Me.Panel1.Controls.Add(Me.cmdOK)
        Me.Panel1.Controls.Add(Me.cmdCancel)
        Me.Panel1.Controls.Add(Me.lblfwiContador)
        Me.Panel1.Controls.Add(Me.lblfwiCliente)
        Me.Panel1.Controls.Add(Me.ulDescContador)
        Me.Panel1.Controls.Add(Me.cboContador)
        Me.Panel1.Controls.Add(Me.txtCliente)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(392, 102)
        Me.Panel1.TabIndex = 23
        '
        'ulDescCliente
        '
        Me.ulDescCliente.Location = New System.Drawing.Point(180, 32)
        Me.ulDescCliente.Name = "ulDescCliente"
        Me.ulDescCliente.Size = New System.Drawing.Size(200, 21)
        Me.ulDescCliente.TabIndex = 29
        Me.ulDescCliente.Visible = False
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(104, 64)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(88, 30)
        Me.cmdOK.TabIndex = 23
        Me.cmdOK.Text = "Aceptar"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(200, 64)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(88, 30)
        Me.cmdCancel.TabIndex = 24
        Me.cmdCancel.Text = "Cancelar"
        '
        'lblfwiContador
        '
        Me.lblfwiContador.Location = New System.Drawing.Point(12, 8)
        Me.lblfwiContador.Name = "lblfwiContador"
        Me.lblfwiContador.Size = New System.Drawing.Size(56, 17)
        Me.lblfwiContador.TabIndex = 26
        Me.lblfwiContador.Tag = "IdRec=4809;"
        Me.lblfwiContador.Text = "Contador"
        '
        'lblfwiCliente
        '
        Me.lblfwiCliente.Location = New System.Drawing.Point(12, 32)
        Me.lblfwiCliente.Name = "lblfwiCliente"
        Me.lblfwiCliente.Size = New System.Drawing.Size(43, 17)
        Me.lblfwiCliente.TabIndex = 28
        Me.lblfwiCliente.Tag = "IdRec=4365;"
        Me.lblfwiCliente.Text = "Cliente"
        Me.lblfwiCliente.Visible = False
        '
        'ulDescContador
        '
        Me.TryDataBinding(Me.ulDescContador, New System.Windows.Forms.Binding("Text", Me.cboContador, "DescContador"))
        Me.ulDescContador.Location = New System.Drawing.Point(180, 8)
        Me.ulDescContador.Name = "ulDescContador"
        Me.ulDescContador.Size = New System.Drawing.Size(200, 21)
        Me.ulDescContador.TabIndex = 27
        '
        'cboContador
        '
        grdl_cboContador.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDContado" &
    "r""><Caption>Contador</Caption><DataMember>IDContador</DataMember><Key>IDContador" &
    "</Key><Position>0</Position></Column0></Columns><GroupCondition ID="""" /></RootT" &
    "able><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</Predef" &
    "inedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkForma" &
    "tStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedSty" &
    "le>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxF" &
    "ormatStyle><PredefinedStyle>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFo" &
    "rmatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle<" &
    "/PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedSty" &
    "le>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle>" &
    "<PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><Preview" &
    "RowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></Preview" &
    "RowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle>" &
    "</RowFormatStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</Pred" &
    "efinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>" &
    "SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><Water" &
    "markImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatB" &
    "orderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle" &
    "><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ColumnHeaders>F" &
    "alse</ColumnHeaders><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible" &
    ">False</GroupByBoxVisible><HideSelection>Highlight</HideSelection></GridEXLayoutD" &
    "ata>"
        Me.cboContador.DesignTimeLayout = grdl_cboContador
        Me.cboContador.EntityName = "Contador"
        Me.cboContador.Location = New System.Drawing.Point(76, 8)
        Me.cboContador.Name = "cboContador"
        Me.cboContador.PrimaryDataFields = "IDContador"
        Me.cboContador.SecondaryDataFields = "IDContador"
        Me.cboContador.SelectedIndex = -1
        Me.cboContador.SelectedItem = Nothing
        Me.cboContador.Size = New System.Drawing.Size(100, 21)
        Me.cboContador.TabIndex = 22
        Me.cboContador.Value = Nothing
        '
        'txtCliente
        '
        Me.txtCliente.Enabled = False
        Me.txtCliente.Location = New System.Drawing.Point(76, 32)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Size = New System.Drawing.Size(100, 21)
        Me.txtCliente.TabIndex = 25
        Me.txtCliente.Visible = False
        '
        'LanzarPedidoCompra
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(392, 102)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LanzarPedidoCompra"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lanzar Pedido Compra"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
