<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LanzarPedidoVenta
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente método
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim _layoutCboContador As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.pnlLabel = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblInfo = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmdOk = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.ulDescContador = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.cbxFechaEntrega = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.txtPedidoCliente = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.cboContador = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.txtCliente = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlLabel.suspendlayout()
        Me.Panel1.suspendlayout()
        Me.SuspendLayout()
        '
        'pnlLabel
        '
        Me.pnlLabel.Controls.Add(Me.lblInfo)
        Me.pnlLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLabel.Location = New System.Drawing.Point(0, 0)
        Me.pnlLabel.Name = "pnlLabel"
        Me.pnlLabel.Size = New System.Drawing.Size(426, 32)
        Me.pnlLabel.TabIndex = 23
        Me.pnlLabel.Visible = False
        '
        'lblInfo
        '
        Me.lblInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblInfo.Location = New System.Drawing.Point(0, 0)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(426, 32)
        Me.lblInfo.TabIndex = 22
        Me.lblInfo.Tag = "IdRec=0;"
        Me.lblInfo.Text = "<texto de ejemplo>"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdOk)
        Me.Panel1.Controls.Add(Me.cmdCancel)
        Me.Panel1.Controls.Add(Me.ulDescContador)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblfwiContador)
        Me.Panel1.Controls.Add(Me.lblfwiCliente)
        Me.Panel1.Controls.Add(Me.ulDescCliente)
        Me.Panel1.Controls.Add(Me.cbxFechaEntrega)
        Me.Panel1.Controls.Add(Me.txtPedidoCliente)
        Me.Panel1.Controls.Add(Me.cboContador)
        Me.Panel1.Controls.Add(Me.txtCliente)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 32)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(426, 143)
        Me.Panel1.TabIndex = 24
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(121, 107)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(88, 30)
        Me.cmdOk.TabIndex = 32
        Me.cmdOk.Text = "Aceptar"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(217, 107)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(88, 30)
        Me.cmdCancel.TabIndex = 33
        Me.cmdCancel.Text = "Cancelar"
        '
        'ulDescContador
        '
        Me.TryDataBinding(Me.ulDescContador, New System.Windows.Forms.Binding("Text", Me.cboContador, "DescContador"))
        Me.ulDescContador.Location = New System.Drawing.Point(200, 32)
        Me.ulDescContador.Name = "ulDescContador"
        Me.ulDescContador.Size = New System.Drawing.Size(216, 21)
        Me.ulDescContador.TabIndex = 31
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(9, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 17)
        Me.Label2.TabIndex = 30
        Me.Label2.Tag = "IdRec=4809;"
        Me.Label2.Text = "Ped. Cliente"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(9, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 17)
        Me.Label1.TabIndex = 29
        Me.Label1.Tag = "IdRec=4809;"
        Me.Label1.Text = "Fecha Entrega"
        '
        'lblfwiContador
        '
        Me.lblfwiContador.Location = New System.Drawing.Point(10, 32)
        Me.lblfwiContador.Name = "lblfwiContador"
        Me.lblfwiContador.Size = New System.Drawing.Size(56, 17)
        Me.lblfwiContador.TabIndex = 24
        Me.lblfwiContador.Tag = "IdRec=4809;"
        Me.lblfwiContador.Text = "Contador"
        '
        'lblfwiCliente
        '
        Me.lblfwiCliente.Location = New System.Drawing.Point(10, 8)
        Me.lblfwiCliente.Name = "lblfwiCliente"
        Me.lblfwiCliente.Size = New System.Drawing.Size(43, 17)
        Me.lblfwiCliente.TabIndex = 25
        Me.lblfwiCliente.Tag = "IdRec=4365;"
        Me.lblfwiCliente.Text = "Cliente"
        '
        'ulDescCliente
        '
        Me.ulDescCliente.Location = New System.Drawing.Point(200, 8)
        Me.ulDescCliente.Name = "ulDescCliente"
        Me.ulDescCliente.Size = New System.Drawing.Size(216, 21)
        Me.ulDescCliente.TabIndex = 28
        '
        'cbxFechaEntrega
        '
        Me.cbxFechaEntrega.Location = New System.Drawing.Point(97, 80)
        Me.cbxFechaEntrega.Name = "cbxFechaEntrega"
        Me.cbxFechaEntrega.Size = New System.Drawing.Size(112, 21)
        Me.cbxFechaEntrega.TabIndex = 27
        '
        'txtPedidoCliente
        '
        Me.txtPedidoCliente.Location = New System.Drawing.Point(97, 56)
        Me.txtPedidoCliente.Name = "txtPedidoCliente"
        Me.txtPedidoCliente.Size = New System.Drawing.Size(319, 21)
        Me.txtPedidoCliente.TabIndex = 26
        '
        'cboContador
        '
        _layoutCboContador.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDContador" +
            """><Caption>Contador</Caption><DataMember>IDContador</DataMember><Key>IDContador<" +
            "/Key><Position>0</Position></Column0></Columns><GroupCondition ID="""" /></RootTab" +
            "le><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</Predefin" +
            "edStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatS" +
            "tyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle" +
            ">CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfo" +
            "FormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupBy" +
            "BoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</Pr" +
            "edefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFo" +
            "rmatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><Predefined" +
            "Style>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatSt" +
            "yle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFo" +
            "rmatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatS" +
            "tyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</" +
            "PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Fla" +
            "t</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><Bu" +
            "ttonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</Visu" +
            "alStyle><AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><G" +
            "roupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection" +
            "></GridEXLayoutData>"
        Me.cboContador.DesignTimeLayout = _layoutCboContador
        Me.cboContador.EntityName = "Contador"
        Me.cboContador.Location = New System.Drawing.Point(97, 32)
        Me.cboContador.Name = "cboContador"
        Me.cboContador.PrimaryDataFields = "IDContador"
        Me.cboContador.SecondaryDataFields = "IDContador"
        Me.cboContador.SelectedIndex = -1
        Me.cboContador.SelectedItem = Nothing
        Me.cboContador.Size = New System.Drawing.Size(100, 21)
        Me.cboContador.TabIndex = 20
        Me.cboContador.Value = Nothing
        '
        'txtCliente
        '
        Me.txtCliente.Enabled = False
        Me.txtCliente.Location = New System.Drawing.Point(97, 8)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Size = New System.Drawing.Size(100, 21)
        Me.txtCliente.TabIndex = 23
        '
        'LanzarPedidoVenta
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(426, 175)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LanzarPedidoVenta"
        Me.Text = "Lanzar Pedido Venta"
        Me.pnlLabel.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents pnlLabel As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents lblInfo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents ulDescContador As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiContador As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ulDescCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents cbxFechaEntrega As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents txtPedidoCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents cboContador As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents txtCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents cmdOk As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents cmdCancel As Cyrinex.Expertis.Engine.UI.Button
End Class
