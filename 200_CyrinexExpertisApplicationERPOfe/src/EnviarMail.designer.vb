<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EnviarMail
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents cmdCancel As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents cmdOk As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents WLFrame2 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents rbEmailCliente As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents rbEmailEmpresa As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents rbEmail As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents txtEmail As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents cboFormato As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents txtEmailEmpresa As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtEmailCliente As Cyrinex.Expertis.Engine.UI.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.cmdCancel = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmdOk = New Cyrinex.Expertis.Engine.UI.Button
        Me.WLFrame2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cboFormato = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtEmailCliente = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtEmailEmpresa = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtEmail = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.rbEmail = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbEmailEmpresa = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.rbEmailCliente = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.WLFrame2.SuspendLayout()
        Me.WLFrame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(222, 256)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(101, 28)
        Me.cmdCancel.TabIndex = 8
        Me.cmdCancel.Text = "Cancelar"
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(110, 256)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(103, 28)
        Me.cmdOk.TabIndex = 7
        Me.cmdOk.Text = "Aceptar"
        '
        'WLFrame2
        '
        Me.WLFrame2.Controls.Add(Me.cboFormato)
        Me.WLFrame2.Location = New System.Drawing.Point(7, 200)
        Me.WLFrame2.Name = "WLFrame2"
        Me.WLFrame2.Size = New System.Drawing.Size(417, 48)
        Me.WLFrame2.TabIndex = 4
        Me.WLFrame2.TabStop = False
        Me.WLFrame2.Text = "Formato"
        '
        'cboFormato
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithErrors" & _
            "FormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWith" & _
            "ErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedS" & _
            "tyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionForma" & _
            "tStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxFormatStyle><Predefi" & _
            "nedStyle>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle><GroupBy" & _
            "BoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle><" & _
            "/GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatS" & _
            "tyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>" & _
            "HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><P" & _
            "redefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><R" & _
            "owFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle>" & _
            "<SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></Sel" & _
            "ectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveF" & _
            "ormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><WatermarkImage /><Bor" & _
            "derStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor><Cont" & _
            "rolStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>St" & _
            "andard</VisualStyle><AllowEdit>False</AllowEdit><ExpandableGroups>False</Expanda" & _
            "bleGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</H" & _
            "ideSelection></GridEXLayoutData>"
        Me.cboFormato.DesignTimeLayout = GridEXLayout1
        Me.cboFormato.Location = New System.Drawing.Point(8, 17)
        Me.cboFormato.Name = "cboFormato"
        Me.cboFormato.SelectedIndex = -1
        Me.cboFormato.SelectedItem = Nothing
        Me.cboFormato.Size = New System.Drawing.Size(224, 21)
        Me.cboFormato.TabIndex = 0
        Me.cboFormato.Value = Nothing
        '
        'WLFrame1
        '
        Me.WLFrame1.Controls.Add(Me.txtEmailCliente)
        Me.WLFrame1.Controls.Add(Me.txtEmailEmpresa)
        Me.WLFrame1.Controls.Add(Me.txtEmail)
        Me.WLFrame1.Controls.Add(Me.rbEmail)
        Me.WLFrame1.Controls.Add(Me.rbEmailEmpresa)
        Me.WLFrame1.Controls.Add(Me.rbEmailCliente)
        Me.WLFrame1.Location = New System.Drawing.Point(7, 6)
        Me.WLFrame1.Name = "WLFrame1"
        Me.WLFrame1.Size = New System.Drawing.Size(418, 194)
        Me.WLFrame1.TabIndex = 3
        Me.WLFrame1.TabStop = False
        Me.WLFrame1.Text = "Destinatario"
        '
        'txtEmailCliente
        '
        Me.txtEmailCliente.Enabled = False
        Me.txtEmailCliente.Location = New System.Drawing.Point(8, 40)
        Me.txtEmailCliente.Name = "txtEmailCliente"
        Me.txtEmailCliente.Size = New System.Drawing.Size(400, 21)
        Me.txtEmailCliente.TabIndex = 7
        '
        'txtEmailEmpresa
        '
        Me.txtEmailEmpresa.Enabled = False
        Me.txtEmailEmpresa.Location = New System.Drawing.Point(8, 99)
        Me.txtEmailEmpresa.Name = "txtEmailEmpresa"
        Me.txtEmailEmpresa.Size = New System.Drawing.Size(400, 21)
        Me.txtEmailEmpresa.TabIndex = 6
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(8, 155)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(400, 21)
        Me.txtEmail.TabIndex = 5
        '
        'rbEmail
        '
        Me.rbEmail.Location = New System.Drawing.Point(8, 135)
        Me.rbEmail.Name = "rbEmail"
        Me.rbEmail.ShowFocusRectangle = False
        Me.rbEmail.Size = New System.Drawing.Size(232, 23)
        Me.rbEmail.TabIndex = 2
        Me.rbEmail.Text = "Otra dirección de correo electrónico"
        '
        'rbEmailEmpresa
        '
        Me.rbEmailEmpresa.Location = New System.Drawing.Point(8, 79)
        Me.rbEmailEmpresa.Name = "rbEmailEmpresa"
        Me.rbEmailEmpresa.ShowFocusRectangle = False
        Me.rbEmailEmpresa.Size = New System.Drawing.Size(120, 23)
        Me.rbEmailEmpresa.TabIndex = 1
        Me.rbEmailEmpresa.Text = "e-mail Empresa"
        '
        'rbEmailCliente
        '
        Me.rbEmailCliente.Location = New System.Drawing.Point(8, 24)
        Me.rbEmailCliente.Name = "rbEmailCliente"
        Me.rbEmailCliente.ShowFocusRectangle = False
        Me.rbEmailCliente.Size = New System.Drawing.Size(112, 16)
        Me.rbEmailCliente.TabIndex = 0
        Me.rbEmailCliente.Text = "e-mail Cliente"
        '
        'EnviarMail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(432, 294)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.WLFrame2)
        Me.Controls.Add(Me.WLFrame1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EnviarMail"
        Me.Text = "Enviar Oferta"
        Me.WLFrame2.ResumeLayout(False)
        Me.WLFrame1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
