Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDiarioCierrePeriodo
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
    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FwiNoCierrePeriodo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblcFwiNoCierrePeriodo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiCierrePeriodo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblcfwiCierrePeriodo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents WLFrame3 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblfwiUltimoMesCerrado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiUltimoMesCerrado As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblFwiNoCierrePeriodo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiCierrePeriodo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents optCerrar As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents optNoCerrar As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiUltimoMesCerrado As Cyrinex.Expertis.Engine.UI.TextBox

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Layout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.FwiNoCierrePeriodo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblcFwiNoCierrePeriodo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.fwiCierrePeriodo = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblcfwiCierrePeriodo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.WLFrame3 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.optNoCerrar = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.optCerrar = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.lblFwiNoCierrePeriodo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblfwiCierrePeriodo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblfwiUltimoMesCerrado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblcfwiUltimoMesCerrado = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.fwiUltimoMesCerrado = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.WLFrame3.SuspendLayout()
        Me.WLFrame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbCancelar
        '
        Me.cmbCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(238, 147)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(74, 27)
        Me.cmbCancelar.TabIndex = 5
        Me.cmbCancelar.Text = "Cancelar"
        '
        'cmbAceptar
        '
        Me.cmbAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmbAceptar.Location = New System.Drawing.Point(153, 147)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(74, 27)
        Me.cmbAceptar.TabIndex = 4
        Me.cmbAceptar.Text = "Aceptar"
        '
        'FwiNoCierrePeriodo
        '
        Me.FwiNoCierrePeriodo.Enabled = False
        Me.FwiNoCierrePeriodo.Location = New System.Drawing.Point(172, 42)
        Me.FwiNoCierrePeriodo.Name = "FwiNoCierrePeriodo"
        Me.FwiNoCierrePeriodo.ReadOnly = True
        Me.FwiNoCierrePeriodo.Size = New System.Drawing.Size(34, 21)
        Me.FwiNoCierrePeriodo.TabIndex = 1
        '
        'lblcFwiNoCierrePeriodo
        '
        Me.lblcFwiNoCierrePeriodo.Location = New System.Drawing.Point(207, 42)
        Me.lblcFwiNoCierrePeriodo.Name = "lblcFwiNoCierrePeriodo"
        Me.lblcFwiNoCierrePeriodo.Size = New System.Drawing.Size(88, 21)
        Me.lblcFwiNoCierrePeriodo.TabIndex = 7
        '
        'fwiCierrePeriodo
        '
        Layout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDMesCier" & _
            "re""><Caption>IDMesCierre</Caption><DataMember>IDMesCierre</DataMember><Key>IDMes" & _
            "Cierre</Key><Position>0</Position></Column0><Column1 ID=""DescMesCierre""><Captio" & _
            "n>DescMesCierre</Caption><DataMember>DescMesCierre</DataMember><Key>DescMesCierre" & _
            "</Key><Position>1</Position></Column1><Column2 ID=""IDEjercicio""><Caption>IDEjer" & _
            "cicio</Caption><DataMember>IDEjercicio</DataMember><Key>IDEjercicio</Key><Positio" & _
            "n>2</Position></Column2></Columns><GroupCondition ID="""" /></RootTable><RowWithE" & _
            "rrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></Row" & _
            "WithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</Predefine" & _
            "dStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionForm" & _
            "atStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><Pre" & _
            "definedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatSty" & _
            "le><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></G" & _
            "roupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</Predefin" & _
            "edStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFor" & _
            "matStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle" & _
            ">RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedS" & _
            "tyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveF" & _
            "ormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></Selecte" & _
            "dInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderC" & _
            "olor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonA" & _
            "ppearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</All" & _
            "owEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupBy" & _
            "BoxVisible><HideSelection>Highlight</HideSelection><DisplayMember>IDMesCierre</Dis" & _
            "playMember><ValueMember>IDMesCierre</ValueMember></GridEXLayoutData>"
        Me.fwiCierrePeriodo.DesignTimeLayout = Layout1
        Me.fwiCierrePeriodo.DisplayMember = "IDMesCierre"
        Me.fwiCierrePeriodo.EntityName = "Cierre"
        Me.fwiCierrePeriodo.Location = New System.Drawing.Point(172, 17)
        Me.fwiCierrePeriodo.Name = "fwiCierrePeriodo"
        Me.fwiCierrePeriodo.PrimaryDataFields = "IDMesCierre"
        Me.fwiCierrePeriodo.SecondaryDataFields = "IDMesCierre"
        Me.fwiCierrePeriodo.SelectedIndex = -1
        Me.fwiCierrePeriodo.SelectedItem = Nothing
        Me.fwiCierrePeriodo.Size = New System.Drawing.Size(33, 21)
        Me.fwiCierrePeriodo.TabIndex = 0
        Me.fwiCierrePeriodo.Value = Nothing
        Me.fwiCierrePeriodo.ValueMember = "IDMesCierre"
        Me.fwiCierrePeriodo.ViewName = "tbMaestroCierre"
        Me.TryDataBinding(Me.lblcfwiCierrePeriodo, New System.Windows.Forms.Binding("Text", Me.fwiCierrePeriodo, "DescMesCierre"))
        '
        'lblcfwiCierrePeriodo
        '
        Me.lblcfwiCierrePeriodo.Location = New System.Drawing.Point(207, 17)
        Me.lblcfwiCierrePeriodo.Name = "lblcfwiCierrePeriodo"
        Me.lblcfwiCierrePeriodo.Size = New System.Drawing.Size(88, 21)
        Me.lblcfwiCierrePeriodo.TabIndex = 9
        '
        'WLFrame3
        '
        Me.WLFrame3.Controls.Add(Me.optNoCerrar)
        Me.WLFrame3.Controls.Add(Me.optCerrar)
        Me.WLFrame3.Controls.Add(Me.lblFwiNoCierrePeriodo)
        Me.WLFrame3.Controls.Add(Me.lblfwiCierrePeriodo)
        Me.WLFrame3.Controls.Add(Me.fwiCierrePeriodo)
        Me.WLFrame3.Controls.Add(Me.lblcfwiCierrePeriodo)
        Me.WLFrame3.Controls.Add(Me.FwiNoCierrePeriodo)
        Me.WLFrame3.Controls.Add(Me.lblcFwiNoCierrePeriodo)
        Me.WLFrame3.Location = New System.Drawing.Point(6, 67)
        Me.WLFrame3.Name = "WLFrame3"
        Me.WLFrame3.Size = New System.Drawing.Size(306, 73)
        Me.WLFrame3.TabIndex = 8
        Me.WLFrame3.TabStop = False
        '
        'optNoCerrar
        '
        Me.optNoCerrar.Location = New System.Drawing.Point(8, 43)
        Me.optNoCerrar.Name = "optNoCerrar"
        Me.optNoCerrar.Size = New System.Drawing.Size(16, 17)
        Me.optNoCerrar.TabIndex = 12
        Me.optNoCerrar.Text = "RadioButton1"
        '
        'optCerrar
        '
        Me.optCerrar.Checked = True
        Me.optCerrar.Location = New System.Drawing.Point(8, 17)
        Me.optCerrar.Name = "optCerrar"
        Me.optCerrar.Size = New System.Drawing.Size(16, 17)
        Me.optCerrar.TabIndex = 11
        Me.optCerrar.TabStop = True
        Me.optCerrar.Text = "RadioButton1"
        '
        'lblFwiNoCierrePeriodo
        '
        Me.lblFwiNoCierrePeriodo.Location = New System.Drawing.Point(26, 44)
        Me.lblFwiNoCierrePeriodo.Name = "lblFwiNoCierrePeriodo"
        Me.lblFwiNoCierrePeriodo.Size = New System.Drawing.Size(142, 17)
        Me.lblFwiNoCierrePeriodo.TabIndex = 9
        Me.lblFwiNoCierrePeriodo.Text = "Deshacer Cierre Periodo"
        '
        'lblfwiCierrePeriodo
        '
        Me.lblfwiCierrePeriodo.Location = New System.Drawing.Point(26, 18)
        Me.lblfwiCierrePeriodo.Name = "lblfwiCierrePeriodo"
        Me.lblfwiCierrePeriodo.Size = New System.Drawing.Size(86, 17)
        Me.lblfwiCierrePeriodo.TabIndex = 10
        Me.lblfwiCierrePeriodo.Text = "Cerrar Periodo"
        '
        'lblfwiUltimoMesCerrado
        '
        Me.lblfwiUltimoMesCerrado.Location = New System.Drawing.Point(16, 29)
        Me.lblfwiUltimoMesCerrado.Name = "lblfwiUltimoMesCerrado"
        Me.lblfwiUltimoMesCerrado.Size = New System.Drawing.Size(134, 17)
        Me.lblfwiUltimoMesCerrado.TabIndex = 10
        Me.lblfwiUltimoMesCerrado.Text = "Ultimo Periodo cerrado"
        '
        'lblcfwiUltimoMesCerrado
        '
        Me.lblcfwiUltimoMesCerrado.Location = New System.Drawing.Point(194, 27)
        Me.lblcfwiUltimoMesCerrado.Name = "lblcfwiUltimoMesCerrado"
        Me.lblcfwiUltimoMesCerrado.Size = New System.Drawing.Size(109, 21)
        Me.lblcfwiUltimoMesCerrado.TabIndex = 11
        '
        'WLFrame1
        '
        Me.WLFrame1.Controls.Add(Me.fwiUltimoMesCerrado)
        Me.WLFrame1.Location = New System.Drawing.Point(6, 6)
        Me.WLFrame1.Name = "WLFrame1"
        Me.WLFrame1.Size = New System.Drawing.Size(306, 58)
        Me.WLFrame1.TabIndex = 3
        Me.WLFrame1.TabStop = False
        '
        'fwiUltimoMesCerrado
        '
        Me.fwiUltimoMesCerrado.Enabled = False
        Me.fwiUltimoMesCerrado.Location = New System.Drawing.Point(153, 21)
        Me.fwiUltimoMesCerrado.Name = "fwiUltimoMesCerrado"
        Me.fwiUltimoMesCerrado.ReadOnly = True
        Me.fwiUltimoMesCerrado.Size = New System.Drawing.Size(34, 21)
        Me.fwiUltimoMesCerrado.TabIndex = 0
        '
        'frmDiarioCierrePeriodo
        '
        Me.AcceptButton = Me.cmbAceptar
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CancelButton = Me.cmbCancelar
        Me.ClientSize = New System.Drawing.Size(320, 181)
        Me.Controls.Add(Me.cmbCancelar)
        Me.Controls.Add(Me.cmbAceptar)
        Me.Controls.Add(Me.lblfwiUltimoMesCerrado)
        Me.Controls.Add(Me.WLFrame3)
        Me.Controls.Add(Me.lblcfwiUltimoMesCerrado)
        Me.Controls.Add(Me.WLFrame1)
        Me.EntityName = "Cierre"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDiarioCierrePeriodo"
        Me.NavigationFields = "IDEjercicio;IDMesCierre;DescMesCierre"
        Me.Text = "Cierre de Período"
        Me.ViewName = "tbMaestroCierre"
        Me.WLFrame3.ResumeLayout(False)
        Me.WLFrame1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
