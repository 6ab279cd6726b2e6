<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CtrlGrafico
    Inherits System.Windows.Forms.UserControl

    'Control reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim CmbUDMedidas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbEstiloGrafico_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbArea_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbSentencia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbTipoGrafico_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbEntidad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GrdResultados_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CtrlGrafico))
        Me.FrmOpciones = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.CmbUDMedidas = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblUdMedida = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbEstiloGrafico = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblEstiloGrafico = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblSeparator = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbArea = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblArea = New Cyrinex.Expertis.Engine.UI.Label()
        Me.BtnSentencia = New Cyrinex.Expertis.Engine.UI.Button()
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.CmbSentencia = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblSentencia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ChkVer3D = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.ChkVerLeyenda = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.ChkVerResultados = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.CmbTipoGrafico = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblTipoGrafico = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbEntidad = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblEntidad = New Cyrinex.Expertis.Engine.UI.Label()
        Me.GrdResultados = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.FrmGraphic = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.ElemHost = New System.Windows.Forms.Integration.ElementHost()
        Me.CtrlGraphic = New Cyrinex.Expertis.Application.ERP.Graphics.CtrlGraphic()
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.UIPnlResult = New Janus.Windows.UI.Dock.UIPanel()
        Me.UIPnlResultContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.LblFiltro = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFiltro = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.AdvFiltro = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.TxtFiltro = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.NtbFiltro = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.ChkFiltro = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.FrmOpciones.SuspendLayout()
        CType(Me.CmbUDMedidas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbEstiloGrafico, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbArea, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbSentencia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbTipoGrafico, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbEntidad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrdResultados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmGraphic.SuspendLayout()
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UIPnlResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UIPnlResult.SuspendLayout()
        Me.UIPnlResultContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrmOpciones
        '
        Me.FrmOpciones.Controls.Add(Me.ChkFiltro)
        Me.FrmOpciones.Controls.Add(Me.NtbFiltro)
        Me.FrmOpciones.Controls.Add(Me.TxtFiltro)
        Me.FrmOpciones.Controls.Add(Me.AdvFiltro)
        Me.FrmOpciones.Controls.Add(Me.ClbFiltro)
        Me.FrmOpciones.Controls.Add(Me.LblFiltro)
        Me.FrmOpciones.Controls.Add(Me.CmbUDMedidas)
        Me.FrmOpciones.Controls.Add(Me.LblUdMedida)
        Me.FrmOpciones.Controls.Add(Me.CmbEstiloGrafico)
        Me.FrmOpciones.Controls.Add(Me.LblEstiloGrafico)
        Me.FrmOpciones.Controls.Add(Me.LblSeparator)
        Me.FrmOpciones.Controls.Add(Me.CmbArea)
        Me.FrmOpciones.Controls.Add(Me.LblArea)
        Me.FrmOpciones.Controls.Add(Me.BtnSentencia)
        Me.FrmOpciones.Controls.Add(Me.CmbSentencia)
        Me.FrmOpciones.Controls.Add(Me.LblSentencia)
        Me.FrmOpciones.Controls.Add(Me.ChkVer3D)
        Me.FrmOpciones.Controls.Add(Me.ChkVerLeyenda)
        Me.FrmOpciones.Controls.Add(Me.ChkVerResultados)
        Me.FrmOpciones.Controls.Add(Me.CmbTipoGrafico)
        Me.FrmOpciones.Controls.Add(Me.LblTipoGrafico)
        Me.FrmOpciones.Controls.Add(Me.CmbEntidad)
        Me.FrmOpciones.Controls.Add(Me.LblEntidad)
        Me.FrmOpciones.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmOpciones.Location = New System.Drawing.Point(0, 0)
        Me.FrmOpciones.Name = "FrmOpciones"
        Me.FrmOpciones.Size = New System.Drawing.Size(977, 131)
        Me.FrmOpciones.TabIndex = 0
        Me.FrmOpciones.TabStop = False
        Me.FrmOpciones.Text = "Opciones"
        '
        'CmbUDMedidas
        '
        Me.CmbUDMedidas.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbUDMedidas_DesignTimeLayout.LayoutString = resources.GetString("CmbUDMedidas_DesignTimeLayout.LayoutString")
        Me.CmbUDMedidas.DesignTimeLayout = CmbUDMedidas_DesignTimeLayout
        Me.CmbUDMedidas.DisabledBackColor = System.Drawing.Color.White
        Me.CmbUDMedidas.DisplayMember = "Text"
        Me.CmbUDMedidas.Location = New System.Drawing.Point(114, 102)
        Me.CmbUDMedidas.Name = "CmbUDMedidas"
        Me.CmbUDMedidas.SelectedIndex = -1
        Me.CmbUDMedidas.SelectedItem = Nothing
        Me.CmbUDMedidas.Size = New System.Drawing.Size(242, 21)
        Me.CmbUDMedidas.TabIndex = 10
        Me.CmbUDMedidas.ValueMember = "Value"
        '
        'LblUdMedida
        '
        Me.LblUdMedida.Location = New System.Drawing.Point(6, 106)
        Me.LblUdMedida.Name = "LblUdMedida"
        Me.LblUdMedida.Size = New System.Drawing.Size(72, 13)
        Me.LblUdMedida.TabIndex = 14
        Me.LblUdMedida.Text = "UD. Medida"
        '
        'CmbEstiloGrafico
        '
        Me.CmbEstiloGrafico.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbEstiloGrafico_DesignTimeLayout.LayoutString = resources.GetString("CmbEstiloGrafico_DesignTimeLayout.LayoutString")
        Me.CmbEstiloGrafico.DesignTimeLayout = CmbEstiloGrafico_DesignTimeLayout
        Me.CmbEstiloGrafico.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEstiloGrafico.DisplayMember = "Text"
        Me.CmbEstiloGrafico.Location = New System.Drawing.Point(447, 75)
        Me.CmbEstiloGrafico.Name = "CmbEstiloGrafico"
        Me.CmbEstiloGrafico.SelectedIndex = -1
        Me.CmbEstiloGrafico.SelectedItem = Nothing
        Me.CmbEstiloGrafico.Size = New System.Drawing.Size(242, 21)
        Me.CmbEstiloGrafico.TabIndex = 6
        Me.CmbEstiloGrafico.ValueMember = "Text"
        '
        'LblEstiloGrafico
        '
        Me.LblEstiloGrafico.Location = New System.Drawing.Point(365, 79)
        Me.LblEstiloGrafico.Name = "LblEstiloGrafico"
        Me.LblEstiloGrafico.Size = New System.Drawing.Size(82, 13)
        Me.LblEstiloGrafico.TabIndex = 13
        Me.LblEstiloGrafico.Text = "Estilo Gráfico"
        '
        'LblSeparator
        '
        Me.LblSeparator.Location = New System.Drawing.Point(377, 22)
        Me.LblSeparator.Name = "LblSeparator"
        Me.LblSeparator.Size = New System.Drawing.Size(12, 13)
        Me.LblSeparator.TabIndex = 12
        Me.LblSeparator.Text = "/"
        '
        'CmbArea
        '
        Me.CmbArea.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbArea_DesignTimeLayout.LayoutString = resources.GetString("CmbArea_DesignTimeLayout.LayoutString")
        Me.CmbArea.DesignTimeLayout = CmbArea_DesignTimeLayout
        Me.CmbArea.DisabledBackColor = System.Drawing.Color.White
        Me.CmbArea.DisplayMember = "Text"
        Me.CmbArea.Location = New System.Drawing.Point(447, 18)
        Me.CmbArea.Name = "CmbArea"
        Me.CmbArea.SelectedIndex = -1
        Me.CmbArea.SelectedItem = Nothing
        Me.CmbArea.Size = New System.Drawing.Size(242, 21)
        Me.CmbArea.TabIndex = 2
        Me.CmbArea.ValueMember = "Value"
        '
        'LblArea
        '
        Me.LblArea.Location = New System.Drawing.Point(395, 22)
        Me.LblArea.Name = "LblArea"
        Me.LblArea.Size = New System.Drawing.Size(34, 13)
        Me.LblArea.TabIndex = 10
        Me.LblArea.Text = "Área"
        '
        'BtnSentencia
        '
        Me.BtnSentencia.Enabled = False
        Me.BtnSentencia.ImageIndex = 0
        Me.BtnSentencia.ImageList = Me.ImgList
        Me.BtnSentencia.Location = New System.Drawing.Point(658, 46)
        Me.BtnSentencia.Name = "BtnSentencia"
        Me.BtnSentencia.Size = New System.Drawing.Size(31, 23)
        Me.BtnSentencia.TabIndex = 4
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "cpu_run.ico")
        '
        'CmbSentencia
        '
        Me.CmbSentencia.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbSentencia_DesignTimeLayout.LayoutString = resources.GetString("CmbSentencia_DesignTimeLayout.LayoutString")
        Me.CmbSentencia.DesignTimeLayout = CmbSentencia_DesignTimeLayout
        Me.CmbSentencia.DisabledBackColor = System.Drawing.Color.White
        Me.CmbSentencia.DisplayMember = "Descripcion"
        Me.CmbSentencia.Location = New System.Drawing.Point(114, 45)
        Me.CmbSentencia.Name = "CmbSentencia"
        Me.CmbSentencia.SelectedIndex = -1
        Me.CmbSentencia.SelectedItem = Nothing
        Me.CmbSentencia.Size = New System.Drawing.Size(538, 21)
        Me.CmbSentencia.TabIndex = 3
        Me.CmbSentencia.ValueMember = "IDGrafico"
        '
        'LblSentencia
        '
        Me.LblSentencia.Location = New System.Drawing.Point(6, 49)
        Me.LblSentencia.Name = "LblSentencia"
        Me.LblSentencia.Size = New System.Drawing.Size(63, 13)
        Me.LblSentencia.TabIndex = 7
        Me.LblSentencia.Text = "Sentencia"
        '
        'ChkVer3D
        '
        Me.ChkVer3D.AutoSize = True
        Me.ChkVer3D.Enabled = False
        Me.ChkVer3D.Location = New System.Drawing.Point(715, 46)
        Me.ChkVer3D.Name = "ChkVer3D"
        Me.ChkVer3D.Size = New System.Drawing.Size(124, 18)
        Me.ChkVer3D.TabIndex = 8
        Me.ChkVer3D.Text = "Ver Gráfico en 3D"
        '
        'ChkVerLeyenda
        '
        Me.ChkVerLeyenda.AutoSize = True
        Me.ChkVerLeyenda.Enabled = False
        Me.ChkVerLeyenda.Location = New System.Drawing.Point(715, 74)
        Me.ChkVerLeyenda.Name = "ChkVerLeyenda"
        Me.ChkVerLeyenda.Size = New System.Drawing.Size(93, 18)
        Me.ChkVerLeyenda.TabIndex = 9
        Me.ChkVerLeyenda.Text = "Ver Leyenda"
        '
        'ChkVerResultados
        '
        Me.ChkVerResultados.AutoSize = True
        Me.ChkVerResultados.Enabled = False
        Me.ChkVerResultados.Location = New System.Drawing.Point(715, 17)
        Me.ChkVerResultados.Name = "ChkVerResultados"
        Me.ChkVerResultados.Size = New System.Drawing.Size(107, 18)
        Me.ChkVerResultados.TabIndex = 7
        Me.ChkVerResultados.Text = "Ver Resultados"
        '
        'CmbTipoGrafico
        '
        Me.CmbTipoGrafico.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbTipoGrafico_DesignTimeLayout.LayoutString = resources.GetString("CmbTipoGrafico_DesignTimeLayout.LayoutString")
        Me.CmbTipoGrafico.DesignTimeLayout = CmbTipoGrafico_DesignTimeLayout
        Me.CmbTipoGrafico.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoGrafico.DisplayMember = "Text"
        Me.CmbTipoGrafico.Location = New System.Drawing.Point(114, 75)
        Me.CmbTipoGrafico.Name = "CmbTipoGrafico"
        Me.CmbTipoGrafico.SelectedIndex = -1
        Me.CmbTipoGrafico.SelectedItem = Nothing
        Me.CmbTipoGrafico.Size = New System.Drawing.Size(242, 21)
        Me.CmbTipoGrafico.TabIndex = 5
        Me.CmbTipoGrafico.ValueMember = "Value"
        '
        'LblTipoGrafico
        '
        Me.LblTipoGrafico.Location = New System.Drawing.Point(6, 79)
        Me.LblTipoGrafico.Name = "LblTipoGrafico"
        Me.LblTipoGrafico.Size = New System.Drawing.Size(76, 13)
        Me.LblTipoGrafico.TabIndex = 2
        Me.LblTipoGrafico.Text = "Tipo Gráfico"
        '
        'CmbEntidad
        '
        CmbEntidad_DesignTimeLayout.LayoutString = resources.GetString("CmbEntidad_DesignTimeLayout.LayoutString")
        Me.CmbEntidad.DesignTimeLayout = CmbEntidad_DesignTimeLayout
        Me.CmbEntidad.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEntidad.DisplayMember = "Entidad"
        Me.CmbEntidad.Location = New System.Drawing.Point(114, 18)
        Me.CmbEntidad.Name = "CmbEntidad"
        Me.CmbEntidad.SelectedIndex = -1
        Me.CmbEntidad.SelectedItem = Nothing
        Me.CmbEntidad.Size = New System.Drawing.Size(242, 21)
        Me.CmbEntidad.TabIndex = 1
        Me.CmbEntidad.ValueMember = "Entidad"
        '
        'LblEntidad
        '
        Me.LblEntidad.Location = New System.Drawing.Point(6, 22)
        Me.LblEntidad.Name = "LblEntidad"
        Me.LblEntidad.Size = New System.Drawing.Size(49, 13)
        Me.LblEntidad.TabIndex = 0
        Me.LblEntidad.Text = "Entidad"
        '
        'GrdResultados
        '
        Me.GrdResultados.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdResultados.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GrdResultados.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GrdResultados_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition /></RootTable></GridEXLayoutData>"
        Me.GrdResultados.DesignTimeLayout = GrdResultados_DesignTimeLayout
        Me.GrdResultados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdResultados.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdResultados.EntityName = Nothing
        Me.GrdResultados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdResultados.Location = New System.Drawing.Point(0, 0)
        Me.GrdResultados.Name = "GrdResultados"
        Me.GrdResultados.PrimaryDataFields = Nothing
        Me.GrdResultados.SecondaryDataFields = Nothing
        Me.GrdResultados.Size = New System.Drawing.Size(971, 161)
        Me.GrdResultados.TabIndex = 0
        Me.GrdResultados.ViewName = Nothing
        '
        'FrmGraphic
        '
        Me.FrmGraphic.Controls.Add(Me.ElemHost)
        Me.FrmGraphic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmGraphic.Location = New System.Drawing.Point(3, 134)
        Me.FrmGraphic.Name = "FrmGraphic"
        Me.FrmGraphic.Size = New System.Drawing.Size(971, 415)
        Me.FrmGraphic.TabIndex = 8
        Me.FrmGraphic.TabStop = False
        Me.FrmGraphic.Text = "Gráfico: "
        '
        'ElemHost
        '
        Me.ElemHost.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ElemHost.Location = New System.Drawing.Point(3, 17)
        Me.ElemHost.Name = "ElemHost"
        Me.ElemHost.Size = New System.Drawing.Size(965, 395)
        Me.ElemHost.TabIndex = 0
        Me.ElemHost.Text = "ElementHost1"
        Me.ElemHost.Child = Me.CtrlGraphic
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me
        Me.UIPnlResult.Id = New System.Guid("aafc3c12-d7b0-4cae-946b-0a4bff95e64e")
        Me.UiPanelManager1.Panels.Add(Me.UIPnlResult)
        '
        'Design Time Panel Info:
        '
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("aafc3c12-d7b0-4cae-946b-0a4bff95e64e"), Janus.Windows.UI.Dock.PanelDockStyle.Bottom, New System.Drawing.Size(971, 161), True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("aafc3c12-d7b0-4cae-946b-0a4bff95e64e"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'UIPnlResult
        '
        Me.UIPnlResult.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.UIPnlResult.Closed = True
        Me.UIPnlResult.InnerContainer = Me.UIPnlResultContainer
        Me.UIPnlResult.Location = New System.Drawing.Point(3, 388)
        Me.UIPnlResult.Name = "UIPnlResult"
        Me.UIPnlResult.Size = New System.Drawing.Size(971, 161)
        Me.UIPnlResult.TabIndex = 4
        Me.UIPnlResult.Text = "Resultados"
        '
        'UIPnlResultContainer
        '
        Me.UIPnlResultContainer.Controls.Add(Me.GrdResultados)
        Me.UIPnlResultContainer.Location = New System.Drawing.Point(0, 0)
        Me.UIPnlResultContainer.Name = "UIPnlResultContainer"
        Me.UIPnlResultContainer.Size = New System.Drawing.Size(971, 161)
        Me.UIPnlResultContainer.TabIndex = 0
        '
        'LblFiltro
        '
        Me.LblFiltro.Location = New System.Drawing.Point(365, 106)
        Me.LblFiltro.Name = "LblFiltro"
        Me.LblFiltro.Size = New System.Drawing.Size(35, 13)
        Me.LblFiltro.TabIndex = 15
        Me.LblFiltro.Text = "Filtro"
        Me.LblFiltro.Visible = False
        '
        'ClbFiltro
        '
        Me.ClbFiltro.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFiltro.Location = New System.Drawing.Point(524, 102)
        Me.ClbFiltro.Name = "ClbFiltro"
        Me.ClbFiltro.Size = New System.Drawing.Size(165, 21)
        Me.ClbFiltro.TabIndex = 16
        Me.ClbFiltro.Visible = False
        '
        'AdvFiltro
        '
        Me.AdvFiltro.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFiltro.Location = New System.Drawing.Point(524, 100)
        Me.AdvFiltro.Name = "AdvFiltro"
        Me.AdvFiltro.Size = New System.Drawing.Size(165, 23)
        Me.AdvFiltro.TabIndex = 17
        Me.AdvFiltro.Visible = False
        '
        'TxtFiltro
        '
        Me.TxtFiltro.DisabledBackColor = System.Drawing.Color.White
        Me.TxtFiltro.Location = New System.Drawing.Point(524, 102)
        Me.TxtFiltro.Name = "TxtFiltro"
        Me.TxtFiltro.Size = New System.Drawing.Size(165, 21)
        Me.TxtFiltro.TabIndex = 18
        Me.TxtFiltro.Visible = False
        '
        'NtbFiltro
        '
        Me.NtbFiltro.DisabledBackColor = System.Drawing.Color.White
        Me.NtbFiltro.Location = New System.Drawing.Point(524, 102)
        Me.NtbFiltro.Name = "NtbFiltro"
        Me.NtbFiltro.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.NtbFiltro.Size = New System.Drawing.Size(165, 21)
        Me.NtbFiltro.TabIndex = 19
        Me.NtbFiltro.Visible = False
        '
        'ChkFiltro
        '
        Me.ChkFiltro.Location = New System.Drawing.Point(524, 100)
        Me.ChkFiltro.Name = "ChkFiltro"
        Me.ChkFiltro.Size = New System.Drawing.Size(20, 23)
        Me.ChkFiltro.TabIndex = 20
        Me.ChkFiltro.Visible = False
        '
        'CtrlGrafico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.FrmGraphic)
        Me.Controls.Add(Me.UIPnlResult)
        Me.Controls.Add(Me.FrmOpciones)
        Me.Name = "CtrlGrafico"
        Me.Size = New System.Drawing.Size(977, 552)
        Me.FrmOpciones.ResumeLayout(False)
        Me.FrmOpciones.PerformLayout()
        CType(Me.CmbUDMedidas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbEstiloGrafico, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbArea, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbSentencia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbTipoGrafico, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbEntidad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrdResultados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmGraphic.ResumeLayout(False)
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UIPnlResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UIPnlResult.ResumeLayout(False)
        Me.UIPnlResultContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrmOpciones As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmGraphic As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ChkVer3D As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkVerLeyenda As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkVerResultados As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents CmbTipoGrafico As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblTipoGrafico As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbEntidad As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblEntidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents GrdResultados As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents CmbSentencia As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblSentencia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents BtnSentencia As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents UIPnlResult As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents UIPnlResultContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents LblSeparator As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbArea As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblArea As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ElemHost As System.Windows.Forms.Integration.ElementHost
    Friend CtrlGraphic As Cyrinex.Expertis.Application.ERP.Graphics.CtrlGraphic
    Friend WithEvents CmbEstiloGrafico As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblEstiloGrafico As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbUDMedidas As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblUdMedida As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFiltro As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFiltro As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbFiltro As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents TxtFiltro As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents AdvFiltro As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ChkFiltro As Cyrinex.Expertis.Engine.UI.CheckBox
End Class
