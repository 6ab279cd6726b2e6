Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportarPlanContable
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

    Friend WithEvents cmbCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cmbAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents WLFrame2 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents cboEjercicio As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents chkSobreescribir As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents chkActualizar As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents lblcboEjercicio As Cyrinex.Expertis.Engine.UI.Label
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.cmbCancelar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.cmbAceptar = New Cyrinex.Expertis.Engine.UI.Button()
        Me.chkSobreescribir = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.chkActualizar = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.cboEjercicio = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblcboEjercicio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.WLFrame2 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.WLFrame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbCancelar
        '
        DirectCast(Me.cmbCancelar, Janus.Windows.EditControls.UIButton).DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbCancelar.Location = New System.Drawing.Point(201, 96)
        Me.cmbCancelar.Name = "cmbCancelar"
        Me.cmbCancelar.Size = New System.Drawing.Size(89, 25)
        Me.cmbCancelar.TabIndex = 7
        Me.cmbCancelar.Text = "Cancelar"
        '
        'cmbAceptar
        '
        DirectCast(Me.cmbAceptar, Janus.Windows.EditControls.UIButton).DialogResult = System.Windows.Forms.DialogResult.None
        Me.cmbAceptar.Location = New System.Drawing.Point(100, 96)
        Me.cmbAceptar.Name = "cmbAceptar"
        Me.cmbAceptar.Size = New System.Drawing.Size(89, 25)
        Me.cmbAceptar.TabIndex = 6
        Me.cmbAceptar.Text = "Aceptar"
        '
        'chkSobreescribir
        '
        Me.chkSobreescribir.Location = New System.Drawing.Point(162, 59)
        Me.chkSobreescribir.Name = "chkSobreescribir"
        Me.chkSobreescribir.Size = New System.Drawing.Size(107, 21)
        Me.chkSobreescribir.TabIndex = 2
        Me.chkSobreescribir.Text = " Sobreescribir"
        '
        'chkActualizar
        '
        Me.chkActualizar.Checked = True
        Me.chkActualizar.Location = New System.Drawing.Point(41, 59)
        Me.chkActualizar.Name = "chkActualizar"
        Me.chkActualizar.Size = New System.Drawing.Size(107, 20)
        Me.chkActualizar.TabIndex = 1
        Me.chkActualizar.TabStop = True
        Me.chkActualizar.Text = " Actualizar"
        '
        'cboEjercicio
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDEjercic" & _
            "io""><Caption>Ejercicio</Caption><DataMember>IDEjercicio</DataMember><Key>IDEjerc" & _
            "icio</Key><Position>0</Position><Width>60</Width></Column0><Column1 ID=""DescEje" & _
            "rcicio""><Caption>Descripción</Caption><DataMember>DescEjercicio</DataMember><Key" & _
            ">DescEjercicio</Key><Position>1</Position><Width>140</Width></Column1></Columns>" & _
            "<GroupCondition ID="""" /></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>" & _
            "RowWithErrorsFormatStyle</PredefinedStyle></RowWithErrorsFormatStyle><LinkFormat" & _
            "Style><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle><CardC" & _
            "aptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></Car" & _
            "dCaptionFormatStyle><GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFo" & _
            "rmatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><GroupRowFormatStyle><Pre" & _
            "definedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><HeaderF" & _
            "ormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatSty" & _
            "le><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyl" & _
            "e></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>RowFormatStyle</Prede" & _
            "finedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedStyle>SelectedFormat" & _
            "Style</PredefinedStyle></SelectedFormatStyle><SelectedInactiveFormatStyle><Prede" & _
            "finedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormat" & _
            "Style><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159" & _
            ", 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</ButtonAppearance></" & _
            "ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</AllowEdit><Exp" & _
            "andableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisibl" & _
            "e><HideSelection>Highlight</HideSelection></GridEXLayoutData>"
        Me.cboEjercicio.DesignTimeLayout = GridEXLayout1
        Me.cboEjercicio.EntityName = "EjercicioContable"
        Me.cboEjercicio.Location = New System.Drawing.Point(200, 24)
        Me.cboEjercicio.Name = "cboEjercicio"
        Me.cboEjercicio.SecondaryDataFields = "IDEjercicio"
        Me.cboEjercicio.SelectedIndex = -1
        Me.cboEjercicio.SelectedItem = Nothing
        Me.cboEjercicio.Size = New System.Drawing.Size(83, 21)
        Me.cboEjercicio.TabIndex = 0
        Me.cboEjercicio.Value = Nothing
        Me.cboEjercicio.ViewName = "tbMaestroEjercicio"
        '
        'lblcboEjercicio
        '
        Me.lblcboEjercicio.Location = New System.Drawing.Point(16, 24)
        Me.lblcboEjercicio.Name = "lblcboEjercicio"
        Me.lblcboEjercicio.Size = New System.Drawing.Size(176, 17)
        Me.lblcboEjercicio.TabIndex = 8
        Me.lblcboEjercicio.Text = "Importar Plan Contable Desde"
        '
        'WLFrame2
        '
        Me.WLFrame2.Location = New System.Drawing.Point(18, 48)
        Me.WLFrame2.Name = "WLFrame2"
        Me.WLFrame2.Size = New System.Drawing.Size(272, 38)
        Me.WLFrame2.TabIndex = 4
        Me.WLFrame2.TabStop = False
        '
        'WLFrame1
        '
        Me.WLFrame1.Controls.Add(Me.cboEjercicio)
        Me.WLFrame1.Location = New System.Drawing.Point(3, 0)
        Me.WLFrame1.Name = "WLFrame1"
        Me.WLFrame1.Size = New System.Drawing.Size(301, 131)
        Me.WLFrame1.TabIndex = 3
        Me.WLFrame1.TabStop = False
        '
        'frmImportarPlanContable
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(307, 133)
        Me.Controls.Add(Me.cmbCancelar)
        Me.Controls.Add(Me.cmbAceptar)
        Me.Controls.Add(Me.chkSobreescribir)
        Me.Controls.Add(Me.chkActualizar)
        Me.Controls.Add(Me.lblcboEjercicio)
        Me.Controls.Add(Me.WLFrame2)
        Me.Controls.Add(Me.WLFrame1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImportarPlanContable"
        Me.Text = "Importación de Plan Contable"
        Me.WLFrame1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
