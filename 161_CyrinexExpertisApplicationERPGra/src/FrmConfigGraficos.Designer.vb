<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmConfigGraficos
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim CmbUdMedidas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmConfigGraficos))
        Dim CmbEstiloGrafico_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbTipoGrafico_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbSentencia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbArea_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbEntidad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnBorrar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmOpcionesGraficos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.CmbUdMedidas = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblUDMedidas = New Cyrinex.Expertis.Engine.UI.Label
        Me.ChkVerResultados = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkLeyenda = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkVer3D = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.CmbEstiloGrafico = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblEstiloGrafico = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbTipoGrafico = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblTipoGrafico = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbSentencia = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LbLSentencia = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbArea = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblArea = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbEntidad = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblEntidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlButtons.SuspendLayout()
        Me.FrmOpcionesGraficos.SuspendLayout()
        CType(Me.CmbUdMedidas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbEstiloGrafico, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbTipoGrafico, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbSentencia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbArea, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbEntidad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnBorrar)
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 271)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(433, 49)
        Me.PnlButtons.TabIndex = 9
        '
        'BtnBorrar
        '
        Me.BtnBorrar.Enabled = False
        Me.BtnBorrar.Location = New System.Drawing.Point(326, 3)
        Me.BtnBorrar.Name = "BtnBorrar"
        Me.BtnBorrar.Size = New System.Drawing.Size(98, 37)
        Me.BtnBorrar.TabIndex = 12
        Me.BtnBorrar.Text = "&Borrar"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(116, 3)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(98, 37)
        Me.BtnCancelar.TabIndex = 11
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(12, 3)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(98, 37)
        Me.BtnAceptar.TabIndex = 10
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'FrmOpcionesGraficos
        '
        Me.FrmOpcionesGraficos.Controls.Add(Me.CmbUdMedidas)
        Me.FrmOpcionesGraficos.Controls.Add(Me.LblUDMedidas)
        Me.FrmOpcionesGraficos.Controls.Add(Me.ChkVerResultados)
        Me.FrmOpcionesGraficos.Controls.Add(Me.ChkLeyenda)
        Me.FrmOpcionesGraficos.Controls.Add(Me.ChkVer3D)
        Me.FrmOpcionesGraficos.Controls.Add(Me.CmbEstiloGrafico)
        Me.FrmOpcionesGraficos.Controls.Add(Me.LblEstiloGrafico)
        Me.FrmOpcionesGraficos.Controls.Add(Me.CmbTipoGrafico)
        Me.FrmOpcionesGraficos.Controls.Add(Me.LblTipoGrafico)
        Me.FrmOpcionesGraficos.Controls.Add(Me.CmbSentencia)
        Me.FrmOpcionesGraficos.Controls.Add(Me.LbLSentencia)
        Me.FrmOpcionesGraficos.Controls.Add(Me.CmbArea)
        Me.FrmOpcionesGraficos.Controls.Add(Me.LblArea)
        Me.FrmOpcionesGraficos.Controls.Add(Me.CmbEntidad)
        Me.FrmOpcionesGraficos.Controls.Add(Me.LblEntidad)
        Me.FrmOpcionesGraficos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmOpcionesGraficos.Location = New System.Drawing.Point(0, 0)
        Me.FrmOpcionesGraficos.Name = "FrmOpcionesGraficos"
        Me.FrmOpcionesGraficos.Size = New System.Drawing.Size(433, 271)
        Me.FrmOpcionesGraficos.TabIndex = 12
        Me.FrmOpcionesGraficos.TabStop = False
        Me.FrmOpcionesGraficos.Text = "Opciones Gráficos"
        '
        'CmbUdMedidas
        '
        Me.CmbUdMedidas.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbUdMedidas_DesignTimeLayout.LayoutString = resources.GetString("CmbUdMedidas_DesignTimeLayout.LayoutString")
        Me.CmbUdMedidas.DesignTimeLayout = CmbUdMedidas_DesignTimeLayout
        Me.CmbUdMedidas.DisabledBackColor = System.Drawing.Color.White
        Me.CmbUdMedidas.DisplayMember = "Text"
        Me.CmbUdMedidas.Location = New System.Drawing.Point(15, 156)
        Me.CmbUdMedidas.Name = "CmbUdMedidas"
        Me.CmbUdMedidas.SelectedIndex = -1
        Me.CmbUdMedidas.SelectedItem = Nothing
        Me.CmbUdMedidas.Size = New System.Drawing.Size(199, 21)
        Me.CmbUdMedidas.TabIndex = 18
        Me.CmbUdMedidas.ValueMember = "Value"
        '
        'LblUDMedidas
        '
        Me.LblUDMedidas.Location = New System.Drawing.Point(12, 140)
        Me.LblUDMedidas.Name = "LblUDMedidas"
        Me.LblUDMedidas.Size = New System.Drawing.Size(76, 13)
        Me.LblUDMedidas.TabIndex = 25
        Me.LblUDMedidas.Text = "Ud. Medidas"
        '
        'ChkVerResultados
        '
        Me.ChkVerResultados.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkVerResultados.Location = New System.Drawing.Point(15, 181)
        Me.ChkVerResultados.Name = "ChkVerResultados"
        Me.ChkVerResultados.Size = New System.Drawing.Size(152, 23)
        Me.ChkVerResultados.TabIndex = 20
        Me.ChkVerResultados.Text = "Ver Resultados"
        '
        'ChkLeyenda
        '
        Me.ChkLeyenda.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkLeyenda.Location = New System.Drawing.Point(15, 239)
        Me.ChkLeyenda.Name = "ChkLeyenda"
        Me.ChkLeyenda.Size = New System.Drawing.Size(152, 23)
        Me.ChkLeyenda.TabIndex = 23
        Me.ChkLeyenda.Text = "Ver Leyenda"
        '
        'ChkVer3D
        '
        Me.ChkVer3D.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkVer3D.Location = New System.Drawing.Point(15, 210)
        Me.ChkVer3D.Name = "ChkVer3D"
        Me.ChkVer3D.Size = New System.Drawing.Size(152, 23)
        Me.ChkVer3D.TabIndex = 22
        Me.ChkVer3D.Text = "Ver Gráfico en 3D"
        '
        'CmbEstiloGrafico
        '
        Me.CmbEstiloGrafico.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbEstiloGrafico_DesignTimeLayout.LayoutString = resources.GetString("CmbEstiloGrafico_DesignTimeLayout.LayoutString")
        Me.CmbEstiloGrafico.DesignTimeLayout = CmbEstiloGrafico_DesignTimeLayout
        Me.CmbEstiloGrafico.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEstiloGrafico.DisplayMember = "Text"
        Me.CmbEstiloGrafico.Location = New System.Drawing.Point(230, 116)
        Me.CmbEstiloGrafico.Name = "CmbEstiloGrafico"
        Me.CmbEstiloGrafico.SelectedIndex = -1
        Me.CmbEstiloGrafico.SelectedItem = Nothing
        Me.CmbEstiloGrafico.Size = New System.Drawing.Size(199, 21)
        Me.CmbEstiloGrafico.TabIndex = 17
        Me.CmbEstiloGrafico.ValueMember = "Text"
        '
        'LblEstiloGrafico
        '
        Me.LblEstiloGrafico.Location = New System.Drawing.Point(227, 100)
        Me.LblEstiloGrafico.Name = "LblEstiloGrafico"
        Me.LblEstiloGrafico.Size = New System.Drawing.Size(82, 13)
        Me.LblEstiloGrafico.TabIndex = 24
        Me.LblEstiloGrafico.Text = "Estilo Gráfico"
        '
        'CmbTipoGrafico
        '
        Me.CmbTipoGrafico.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbTipoGrafico_DesignTimeLayout.LayoutString = resources.GetString("CmbTipoGrafico_DesignTimeLayout.LayoutString")
        Me.CmbTipoGrafico.DesignTimeLayout = CmbTipoGrafico_DesignTimeLayout
        Me.CmbTipoGrafico.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoGrafico.DisplayMember = "Text"
        Me.CmbTipoGrafico.Location = New System.Drawing.Point(15, 116)
        Me.CmbTipoGrafico.Name = "CmbTipoGrafico"
        Me.CmbTipoGrafico.SelectedIndex = -1
        Me.CmbTipoGrafico.SelectedItem = Nothing
        Me.CmbTipoGrafico.Size = New System.Drawing.Size(199, 21)
        Me.CmbTipoGrafico.TabIndex = 15
        Me.CmbTipoGrafico.ValueMember = "Value"
        '
        'LblTipoGrafico
        '
        Me.LblTipoGrafico.Location = New System.Drawing.Point(12, 100)
        Me.LblTipoGrafico.Name = "LblTipoGrafico"
        Me.LblTipoGrafico.Size = New System.Drawing.Size(76, 13)
        Me.LblTipoGrafico.TabIndex = 21
        Me.LblTipoGrafico.Text = "Tipo Gráfico"
        '
        'CmbSentencia
        '
        Me.CmbSentencia.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbSentencia_DesignTimeLayout.LayoutString = resources.GetString("CmbSentencia_DesignTimeLayout.LayoutString")
        Me.CmbSentencia.DesignTimeLayout = CmbSentencia_DesignTimeLayout
        Me.CmbSentencia.DisabledBackColor = System.Drawing.Color.White
        Me.CmbSentencia.DisplayMember = "Descripcion"
        Me.CmbSentencia.Location = New System.Drawing.Point(15, 76)
        Me.CmbSentencia.Name = "CmbSentencia"
        Me.CmbSentencia.SelectedIndex = -1
        Me.CmbSentencia.SelectedItem = Nothing
        Me.CmbSentencia.Size = New System.Drawing.Size(414, 21)
        Me.CmbSentencia.TabIndex = 14
        Me.CmbSentencia.ValueMember = "IDGrafico"
        '
        'LbLSentencia
        '
        Me.LbLSentencia.Location = New System.Drawing.Point(12, 60)
        Me.LbLSentencia.Name = "LbLSentencia"
        Me.LbLSentencia.Size = New System.Drawing.Size(63, 13)
        Me.LbLSentencia.TabIndex = 19
        Me.LbLSentencia.Text = "Sentencia"
        '
        'CmbArea
        '
        Me.CmbArea.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbArea_DesignTimeLayout.LayoutString = resources.GetString("CmbArea_DesignTimeLayout.LayoutString")
        Me.CmbArea.DesignTimeLayout = CmbArea_DesignTimeLayout
        Me.CmbArea.DisabledBackColor = System.Drawing.Color.White
        Me.CmbArea.DisplayMember = "Text"
        Me.CmbArea.Location = New System.Drawing.Point(230, 36)
        Me.CmbArea.Name = "CmbArea"
        Me.CmbArea.SelectedIndex = -1
        Me.CmbArea.SelectedItem = Nothing
        Me.CmbArea.Size = New System.Drawing.Size(199, 21)
        Me.CmbArea.TabIndex = 12
        Me.CmbArea.ValueMember = "Value"
        '
        'LblArea
        '
        Me.LblArea.Location = New System.Drawing.Point(227, 20)
        Me.LblArea.Name = "LblArea"
        Me.LblArea.Size = New System.Drawing.Size(34, 13)
        Me.LblArea.TabIndex = 16
        Me.LblArea.Text = "Área"
        '
        'CmbEntidad
        '
        Me.CmbEntidad.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbEntidad_DesignTimeLayout.LayoutString = resources.GetString("CmbEntidad_DesignTimeLayout.LayoutString")
        Me.CmbEntidad.DesignTimeLayout = CmbEntidad_DesignTimeLayout
        Me.CmbEntidad.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEntidad.DisplayMember = "Entidad"
        Me.CmbEntidad.Location = New System.Drawing.Point(15, 36)
        Me.CmbEntidad.Name = "CmbEntidad"
        Me.CmbEntidad.SelectedIndex = -1
        Me.CmbEntidad.SelectedItem = Nothing
        Me.CmbEntidad.Size = New System.Drawing.Size(199, 21)
        Me.CmbEntidad.TabIndex = 11
        Me.CmbEntidad.ValueMember = "Entidad"
        '
        'LblEntidad
        '
        Me.LblEntidad.Location = New System.Drawing.Point(12, 20)
        Me.LblEntidad.Name = "LblEntidad"
        Me.LblEntidad.Size = New System.Drawing.Size(49, 13)
        Me.LblEntidad.TabIndex = 13
        Me.LblEntidad.Text = "Entidad"
        '
        'FrmConfigGraficos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(433, 320)
        Me.Controls.Add(Me.FrmOpcionesGraficos)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmConfigGraficos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuración Gráfico"
        Me.PnlButtons.ResumeLayout(False)
        Me.FrmOpcionesGraficos.ResumeLayout(False)
        Me.FrmOpcionesGraficos.PerformLayout()
        CType(Me.CmbUdMedidas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbEstiloGrafico, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbTipoGrafico, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbSentencia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbArea, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbEntidad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnBorrar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FrmOpcionesGraficos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents CmbUdMedidas As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblUDMedidas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ChkVerResultados As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkLeyenda As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkVer3D As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents CmbEstiloGrafico As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblEstiloGrafico As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbTipoGrafico As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblTipoGrafico As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbSentencia As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LbLSentencia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbArea As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblArea As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbEntidad As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblEntidad As Cyrinex.Expertis.Engine.UI.Label
End Class
