<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCopiaCalendarioCentro
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmAñoCalendario As Engine.UI.Frame
    Friend WithEvents TxtAñoCalendario As Engine.UI.TextBox
    Friend WithEvents LblCalendarioEmpresa As Engine.UI.Label
    Friend WithEvents LblCentroOrigen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCentroOrigen As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FrmCentroOrigen As Engine.UI.Frame
    Friend WithEvents FrmCentrosDestino As Engine.UI.Frame
    Friend WithEvents LblCentroHasta As Engine.UI.Label
    Friend WithEvents LblCentroDesde As Engine.UI.Label
    Friend WithEvents AdvCentroHasta As Engine.UI.AdvSearch
    Friend WithEvents AdvCentroDesde As Engine.UI.AdvSearch
    Friend WithEvents FrmSeccion As Engine.UI.Frame
    Friend WithEvents CmbSeccion As Engine.UI.ComboBox
    Friend WithEvents LblSeccion As Engine.UI.Label

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmCentroOrigen = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblCentroOrigen = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCentroOrigen = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FrmAñoCalendario = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtAñoCalendario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblCalendarioEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmCentrosDestino = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FrmSeccion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.CmbSeccion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblSeccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblCentroHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblCentroDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCentroHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvCentroDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FrmCentroOrigen.SuspendLayout()
        Me.FrmAñoCalendario.SuspendLayout()
        Me.FrmCentrosDestino.SuspendLayout()
        Me.FrmSeccion.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(224, 280)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(80, 32)
        Me.BtnCancelar.TabIndex = 8
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(128, 280)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(80, 32)
        Me.BtnAceptar.TabIndex = 7
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'FrmCentroOrigen
        '
        Me.FrmCentroOrigen.Controls.Add(Me.LblCentroOrigen)
        Me.FrmCentroOrigen.Controls.Add(Me.AdvCentroOrigen)
        Me.FrmCentroOrigen.Location = New System.Drawing.Point(8, 64)
        Me.FrmCentroOrigen.Name = "FrmCentroOrigen"
        Me.FrmCentroOrigen.Size = New System.Drawing.Size(304, 56)
        Me.FrmCentroOrigen.TabIndex = 0
        Me.FrmCentroOrigen.TabStop = False
        Me.FrmCentroOrigen.Text = "Centro Origen"
        '
        'LblCentroOrigen
        '
        Me.LblCentroOrigen.Location = New System.Drawing.Point(8, 24)
        Me.LblCentroOrigen.Name = "LblCentroOrigen"
        Me.LblCentroOrigen.Size = New System.Drawing.Size(84, 17)
        Me.LblCentroOrigen.TabIndex = 2
        Me.LblCentroOrigen.Text = "Centro Origen"
        '
        'AdvCentroOrigen
        '
        Me.AdvCentroOrigen.DisplayField = "IDCentro"
        Me.AdvCentroOrigen.EntityName = "Centro"
        Me.AdvCentroOrigen.Location = New System.Drawing.Point(144, 24)
        Me.AdvCentroOrigen.Name = "AdvCentroOrigen"
        Me.AdvCentroOrigen.SecondaryDataFields = "IDCentro"
        Me.AdvCentroOrigen.Size = New System.Drawing.Size(120, 21)
        Me.AdvCentroOrigen.TabIndex = 1
        Me.AdvCentroOrigen.ViewName = "tbMaestroCentro"
        '
        'FrmAñoCalendario
        '
        Me.FrmAñoCalendario.Controls.Add(Me.TxtAñoCalendario)
        Me.FrmAñoCalendario.Controls.Add(Me.LblCalendarioEmpresa)
        Me.FrmAñoCalendario.Location = New System.Drawing.Point(8, 8)
        Me.FrmAñoCalendario.Name = "FrmAñoCalendario"
        Me.FrmAñoCalendario.Size = New System.Drawing.Size(304, 56)
        Me.FrmAñoCalendario.TabIndex = 5
        Me.FrmAñoCalendario.TabStop = False
        Me.FrmAñoCalendario.Text = "Año Calendario"
        '
        'TxtAñoCalendario
        '
        Me.TxtAñoCalendario.Enabled = False
        Me.TxtAñoCalendario.Location = New System.Drawing.Point(191, 24)
        Me.TxtAñoCalendario.Name = "TxtAñoCalendario"
        Me.TxtAñoCalendario.Size = New System.Drawing.Size(75, 21)
        Me.TxtAñoCalendario.TabIndex = 1
        '
        'LblCalendarioEmpresa
        '
        Me.LblCalendarioEmpresa.Location = New System.Drawing.Point(39, 24)
        Me.LblCalendarioEmpresa.Name = "LblCalendarioEmpresa"
        Me.LblCalendarioEmpresa.Size = New System.Drawing.Size(136, 17)
        Me.LblCalendarioEmpresa.TabIndex = 0
        Me.LblCalendarioEmpresa.Text = "Calendario de Empresa"
        '
        'FrmCentrosDestino
        '
        Me.FrmCentrosDestino.Controls.Add(Me.FrmSeccion)
        Me.FrmCentrosDestino.Controls.Add(Me.LblCentroHasta)
        Me.FrmCentrosDestino.Controls.Add(Me.LblCentroDesde)
        Me.FrmCentrosDestino.Controls.Add(Me.AdvCentroHasta)
        Me.FrmCentrosDestino.Controls.Add(Me.AdvCentroDesde)
        Me.FrmCentrosDestino.Location = New System.Drawing.Point(8, 120)
        Me.FrmCentrosDestino.Name = "FrmCentrosDestino"
        Me.FrmCentrosDestino.Size = New System.Drawing.Size(304, 152)
        Me.FrmCentrosDestino.TabIndex = 2
        Me.FrmCentrosDestino.TabStop = False
        Me.FrmCentrosDestino.Text = "Centros Destino"
        '
        'FrmSeccion
        '
        Me.FrmSeccion.Controls.Add(Me.CmbSeccion)
        Me.FrmSeccion.Controls.Add(Me.LblSeccion)
        Me.FrmSeccion.Location = New System.Drawing.Point(8, 88)
        Me.FrmSeccion.Name = "FrmSeccion"
        Me.FrmSeccion.Size = New System.Drawing.Size(288, 56)
        Me.FrmSeccion.TabIndex = 5
        Me.FrmSeccion.TabStop = False
        Me.FrmSeccion.Text = "Sección"
        '
        'CmbSeccion
        '
        Me.CmbSeccion.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDSeccio" & _
            "n""><Caption>ID Sección</Caption><DataMember>IDSeccion</DataMember><Key>IDSecc" & _
            "ion</Key><Position>0</Position></Column0><Column1 ID=""DescSeccion""><Caption>D" & _
            "escripción</Caption><DataMember>DescSeccion</DataMember><Key>DescSeccion</Key><" & _
            "Position>1</Position><Width>150</Width></Column1></Columns><GroupCondition ID="""" " & _
            "/></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatSty" & _
            "le</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyl" & _
            "e>LinkFormatStyle</PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><P" & _
            "redefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle" & _
            "><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</Predefi" & _
            "nedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><PredefinedStyle>Grou" & _
            "pRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderFormatStyle><Pred" & _
            "efinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><PreviewRowF" & _
            "ormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRow" & _
            "FormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></" & _
            "RowFormatStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</Prede" & _
            "finedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><PredefinedStyle>" & _
            "SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle><Wat" & _
            "ermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</Fl" & _
            "atBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlS" & _
            "tyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><ExpandableG" & _
            "roups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideS" & _
            "election>Highlight</HideSelection><DisplayMember>IDSeccion</DisplayMember><Value" & _
            "Member>IDSeccion</ValueMember></GridEXLayoutData>"
        Me.CmbSeccion.DesignTimeLayout = GridEXLayout1
        Me.CmbSeccion.DisplayMember = "IDSeccion"
        Me.CmbSeccion.Location = New System.Drawing.Point(144, 24)
        Me.CmbSeccion.Name = "CmbSeccion"
        Me.CmbSeccion.SelectedIndex = -1
        Me.CmbSeccion.SelectedItem = Nothing
        Me.CmbSeccion.Size = New System.Drawing.Size(120, 21)
        Me.CmbSeccion.TabIndex = 6
        Me.CmbSeccion.Value = Nothing
        Me.CmbSeccion.ValueMember = "IDSeccion"
        '
        'LblSeccion
        '
        Me.LblSeccion.Location = New System.Drawing.Point(8, 24)
        Me.LblSeccion.Name = "LblSeccion"
        Me.LblSeccion.Size = New System.Drawing.Size(48, 17)
        Me.LblSeccion.TabIndex = 0
        Me.LblSeccion.Text = "Sección"
        '
        'LblCentroHasta
        '
        Me.LblCentroHasta.Location = New System.Drawing.Point(8, 56)
        Me.LblCentroHasta.Name = "LblCentroHasta"
        Me.LblCentroHasta.Size = New System.Drawing.Size(79, 17)
        Me.LblCentroHasta.TabIndex = 3
        Me.LblCentroHasta.Text = "Centro Hasta"
        '
        'LblCentroDesde
        '
        Me.LblCentroDesde.Location = New System.Drawing.Point(8, 24)
        Me.LblCentroDesde.Name = "LblCentroDesde"
        Me.LblCentroDesde.Size = New System.Drawing.Size(81, 17)
        Me.LblCentroDesde.TabIndex = 2
        Me.LblCentroDesde.Text = "Centro Desde"
        '
        'AdvCentroHasta
        '
        Me.AdvCentroHasta.DisplayField = "IDCentro"
        Me.AdvCentroHasta.EntityName = "Centro"
        Me.AdvCentroHasta.Location = New System.Drawing.Point(144, 56)
        Me.AdvCentroHasta.Name = "AdvCentroHasta"
        Me.AdvCentroHasta.SecondaryDataFields = "IDCentro"
        Me.AdvCentroHasta.Size = New System.Drawing.Size(120, 21)
        Me.AdvCentroHasta.TabIndex = 4
        Me.AdvCentroHasta.ViewName = "tbMaestroCentro"
        '
        'AdvCentroDesde
        '
        Me.AdvCentroDesde.DisplayField = "IDCentro"
        Me.AdvCentroDesde.EntityName = "Centro"
        Me.AdvCentroDesde.Location = New System.Drawing.Point(144, 24)
        Me.AdvCentroDesde.Name = "AdvCentroDesde"
        Me.AdvCentroDesde.SecondaryDataFields = "IDCentro"
        Me.AdvCentroDesde.Size = New System.Drawing.Size(120, 21)
        Me.AdvCentroDesde.TabIndex = 3
        Me.AdvCentroDesde.ViewName = "tbMaestroCentro"
        '
        'FrmCopiaCalendarioCentro
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(322, 319)
        Me.Controls.Add(Me.FrmCentrosDestino)
        Me.Controls.Add(Me.BtnCancelar)
        Me.Controls.Add(Me.BtnAceptar)
        Me.Controls.Add(Me.FrmCentroOrigen)
        Me.Controls.Add(Me.FrmAñoCalendario)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCopiaCalendarioCentro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Copiar  Calendarios Centros"
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.FrmCentroOrigen.ResumeLayout(False)
        Me.FrmAñoCalendario.ResumeLayout(False)
        Me.FrmCentrosDestino.ResumeLayout(False)
        Me.FrmSeccion.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


End Class
