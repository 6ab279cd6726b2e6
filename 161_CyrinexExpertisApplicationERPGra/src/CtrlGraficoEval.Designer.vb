<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CtrlGraficoEval
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
    Me.components = New System.ComponentModel.Container
    Dim CmbOficios_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CtrlGraficoEval))
    Dim CmbEstiloGrafico_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim GrdMaxFactor_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim GrdEvalOper_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim GrdEvalFactor_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim GrdEvalOficio_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Me.FrmOpciones = New Cyrinex.Expertis.Engine.UI.Frame
    Me.ULblOficioOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Me.LblOficioOperario = New Cyrinex.Expertis.Engine.UI.Label
    Me.CmbOficios = New Cyrinex.Expertis.Engine.UI.ComboBox
    Me.ULblOficio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Me.LblOficio = New Cyrinex.Expertis.Engine.UI.Label
    Me.ULblFechaEvaluacion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Me.ULblDescOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Me.LblFecha = New Cyrinex.Expertis.Engine.UI.Label
    Me.LblOperario = New Cyrinex.Expertis.Engine.UI.Label
    Me.ChkVerValoresPuntos = New Cyrinex.Expertis.Engine.UI.CheckBox
    Me.FrmTipoGráfico = New Cyrinex.Expertis.Engine.UI.Frame
    Me.RdEvalPropuesta = New Cyrinex.Expertis.Engine.UI.RadioButton
    Me.RdSoloPerfilEval = New Cyrinex.Expertis.Engine.UI.RadioButton
    Me.LblEstilo = New Cyrinex.Expertis.Engine.UI.Label
    Me.CmbEstiloGrafico = New Cyrinex.Expertis.Engine.UI.ComboBox
    Me.ChkVer3D = New Cyrinex.Expertis.Engine.UI.CheckBox
    Me.ChkVerLeyenda = New Cyrinex.Expertis.Engine.UI.CheckBox
    Me.ChkVerResultados = New Cyrinex.Expertis.Engine.UI.CheckBox
    Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
    Me.GrdMaxFactor = New Cyrinex.Expertis.Engine.UI.Grid
    Me.FrmGraphic = New Cyrinex.Expertis.Engine.UI.Frame
    Me.ElemHost = New System.Windows.Forms.Integration.ElementHost
    Me.CtrlGraphic1 = New CtrlGraphicRH
    Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
    Me.UIPnlResult = New Janus.Windows.UI.Dock.UIPanel
    Me.UIPnlResultContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
    Me.SplResultados = New System.Windows.Forms.SplitContainer
    Me.SplPerfilEval = New System.Windows.Forms.SplitContainer
    Me.GrdEvalOper = New Cyrinex.Expertis.Engine.UI.Grid
    Me.SplEvalPropues = New System.Windows.Forms.SplitContainer
    Me.GrdEvalFactor = New Cyrinex.Expertis.Engine.UI.Grid
    Me.GrdEvalOficio = New Cyrinex.Expertis.Engine.UI.Grid
    Me.FrmOpciones.SuspendLayout()
    CType(Me.CmbOficios, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.FrmTipoGráfico.SuspendLayout()
    CType(Me.CmbEstiloGrafico, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.GrdMaxFactor, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.FrmGraphic.SuspendLayout()
    CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.UIPnlResult, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.UIPnlResult.SuspendLayout()
    Me.UIPnlResultContainer.SuspendLayout()
    Me.SplResultados.Panel1.SuspendLayout()
    Me.SplResultados.Panel2.SuspendLayout()
    Me.SplResultados.SuspendLayout()
    Me.SplPerfilEval.Panel1.SuspendLayout()
    Me.SplPerfilEval.Panel2.SuspendLayout()
    Me.SplPerfilEval.SuspendLayout()
    CType(Me.GrdEvalOper, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SplEvalPropues.Panel1.SuspendLayout()
    Me.SplEvalPropues.Panel2.SuspendLayout()
    Me.SplEvalPropues.SuspendLayout()
    CType(Me.GrdEvalFactor, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.GrdEvalOficio, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'FrmOpciones
    '
    Me.FrmOpciones.Controls.Add(Me.ULblOficioOperario)
    Me.FrmOpciones.Controls.Add(Me.LblOficioOperario)
    Me.FrmOpciones.Controls.Add(Me.CmbOficios)
    Me.FrmOpciones.Controls.Add(Me.ULblOficio)
    Me.FrmOpciones.Controls.Add(Me.LblOficio)
    Me.FrmOpciones.Controls.Add(Me.ULblFechaEvaluacion)
    Me.FrmOpciones.Controls.Add(Me.ULblDescOperario)
    Me.FrmOpciones.Controls.Add(Me.LblFecha)
    Me.FrmOpciones.Controls.Add(Me.LblOperario)
    Me.FrmOpciones.Controls.Add(Me.ChkVerValoresPuntos)
    Me.FrmOpciones.Controls.Add(Me.FrmTipoGráfico)
    Me.FrmOpciones.Controls.Add(Me.LblEstilo)
    Me.FrmOpciones.Controls.Add(Me.CmbEstiloGrafico)
    Me.FrmOpciones.Controls.Add(Me.ChkVer3D)
    Me.FrmOpciones.Controls.Add(Me.ChkVerLeyenda)
    Me.FrmOpciones.Controls.Add(Me.ChkVerResultados)
    Me.FrmOpciones.Dock = System.Windows.Forms.DockStyle.Top
    Me.FrmOpciones.Location = New System.Drawing.Point(0, 0)
    Me.FrmOpciones.Name = "FrmOpciones"
    Me.FrmOpciones.Size = New System.Drawing.Size(977, 129)
    Me.FrmOpciones.TabIndex = 0
    Me.FrmOpciones.TabStop = False
    Me.FrmOpciones.Text = "Opciones"
    '
    'ULblOficioOperario
    '
    Me.ULblOficioOperario.Location = New System.Drawing.Point(389, 73)
    Me.ULblOficioOperario.Name = "ULblOficioOperario"
    Me.ULblOficioOperario.Size = New System.Drawing.Size(358, 23)
    Me.ULblOficioOperario.TabIndex = 27
    '
    'LblOficioOperario
    '
    Me.LblOficioOperario.Location = New System.Drawing.Point(266, 78)
    Me.LblOficioOperario.Name = "LblOficioOperario"
    Me.LblOficioOperario.Size = New System.Drawing.Size(93, 13)
    Me.LblOficioOperario.TabIndex = 26
    Me.LblOficioOperario.Text = "Oficio Operario"
    '
    'CmbOficios
    '
    Me.CmbOficios.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
    CmbOficios_DesignTimeLayout.LayoutString = resources.GetString("CmbOficios_DesignTimeLayout.LayoutString")
    Me.CmbOficios.DesignTimeLayout = CmbOficios_DesignTimeLayout
    Me.CmbOficios.DisabledBackColor = System.Drawing.Color.White
    Me.CmbOficios.DisplayMember = "DescOficio"
    Me.CmbOficios.Location = New System.Drawing.Point(392, 99)
    Me.CmbOficios.Name = "CmbOficios"
    Me.CmbOficios.SelectedIndex = -1
    Me.CmbOficios.SelectedItem = Nothing
    Me.CmbOficios.Size = New System.Drawing.Size(355, 21)
    Me.CmbOficios.TabIndex = 25
    Me.CmbOficios.ValueMember = "IDOficio"
    Me.CmbOficios.Visible = False
    '
    'ULblOficio
    '
    Me.ULblOficio.Location = New System.Drawing.Point(389, 97)
    Me.ULblOficio.Name = "ULblOficio"
    Me.ULblOficio.Size = New System.Drawing.Size(358, 23)
    Me.ULblOficio.TabIndex = 24
    '
    'LblOficio
    '
    Me.LblOficio.Location = New System.Drawing.Point(266, 102)
    Me.LblOficio.Name = "LblOficio"
    Me.LblOficio.Size = New System.Drawing.Size(39, 13)
    Me.LblOficio.TabIndex = 23
    Me.LblOficio.Text = "Oficio"
    '
    'ULblFechaEvaluacion
    '
    Me.ULblFechaEvaluacion.Location = New System.Drawing.Point(389, 46)
    Me.ULblFechaEvaluacion.Name = "ULblFechaEvaluacion"
    Me.ULblFechaEvaluacion.Size = New System.Drawing.Size(131, 23)
    Me.ULblFechaEvaluacion.TabIndex = 22
    '
    'ULblDescOperario
    '
    Me.ULblDescOperario.Location = New System.Drawing.Point(389, 19)
    Me.ULblDescOperario.Name = "ULblDescOperario"
    Me.ULblDescOperario.Size = New System.Drawing.Size(358, 23)
    Me.ULblDescOperario.TabIndex = 21
    '
    'LblFecha
    '
    Me.LblFecha.Location = New System.Drawing.Point(266, 51)
    Me.LblFecha.Name = "LblFecha"
    Me.LblFecha.Size = New System.Drawing.Size(105, 13)
    Me.LblFecha.TabIndex = 20
    Me.LblFecha.Text = "Fecha Evaluación"
    '
    'LblOperario
    '
    Me.LblOperario.Location = New System.Drawing.Point(266, 24)
    Me.LblOperario.Name = "LblOperario"
    Me.LblOperario.Size = New System.Drawing.Size(57, 13)
    Me.LblOperario.TabIndex = 19
    Me.LblOperario.Text = "Operario"
    '
    'ChkVerValoresPuntos
    '
    Me.ChkVerValoresPuntos.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.ChkVerValoresPuntos.Location = New System.Drawing.Point(787, 96)
    Me.ChkVerValoresPuntos.Name = "ChkVerValoresPuntos"
    Me.ChkVerValoresPuntos.Size = New System.Drawing.Size(184, 23)
    Me.ChkVerValoresPuntos.TabIndex = 18
    Me.ChkVerValoresPuntos.Text = "Ver Valores Puntos"
    '
    'FrmTipoGráfico
    '
    Me.FrmTipoGráfico.Controls.Add(Me.RdEvalPropuesta)
    Me.FrmTipoGráfico.Controls.Add(Me.RdSoloPerfilEval)
    Me.FrmTipoGráfico.Location = New System.Drawing.Point(6, 20)
    Me.FrmTipoGráfico.Name = "FrmTipoGráfico"
    Me.FrmTipoGráfico.Size = New System.Drawing.Size(239, 76)
    Me.FrmTipoGráfico.TabIndex = 17
    Me.FrmTipoGráfico.TabStop = False
    Me.FrmTipoGráfico.Text = "Tipo Gráfico"
    '
    'RdEvalPropuesta
    '
    Me.RdEvalPropuesta.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.RdEvalPropuesta.Location = New System.Drawing.Point(6, 47)
    Me.RdEvalPropuesta.Name = "RdEvalPropuesta"
    Me.RdEvalPropuesta.Size = New System.Drawing.Size(227, 23)
    Me.RdEvalPropuesta.TabIndex = 1
    Me.RdEvalPropuesta.Text = "Evaluación / Propuesta"
    '
    'RdSoloPerfilEval
    '
    Me.RdSoloPerfilEval.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.RdSoloPerfilEval.Checked = True
    Me.RdSoloPerfilEval.Location = New System.Drawing.Point(6, 20)
    Me.RdSoloPerfilEval.Name = "RdSoloPerfilEval"
    Me.RdSoloPerfilEval.Size = New System.Drawing.Size(227, 23)
    Me.RdSoloPerfilEval.TabIndex = 0
    Me.RdSoloPerfilEval.TabStop = True
    Me.RdSoloPerfilEval.Text = "Sólo Perfil Evaluación"
    '
    'LblEstilo
    '
    Me.LblEstilo.Location = New System.Drawing.Point(9, 106)
    Me.LblEstilo.Name = "LblEstilo"
    Me.LblEstilo.Size = New System.Drawing.Size(37, 13)
    Me.LblEstilo.TabIndex = 16
    Me.LblEstilo.Text = "Estilo"
    '
    'CmbEstiloGrafico
    '
    Me.CmbEstiloGrafico.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
    CmbEstiloGrafico_DesignTimeLayout.LayoutString = resources.GetString("CmbEstiloGrafico_DesignTimeLayout.LayoutString")
    Me.CmbEstiloGrafico.DesignTimeLayout = CmbEstiloGrafico_DesignTimeLayout
    Me.CmbEstiloGrafico.DisabledBackColor = System.Drawing.Color.White
    Me.CmbEstiloGrafico.DisplayMember = "Text"
    Me.CmbEstiloGrafico.Location = New System.Drawing.Point(52, 102)
    Me.CmbEstiloGrafico.Name = "CmbEstiloGrafico"
    Me.CmbEstiloGrafico.SelectedIndex = -1
    Me.CmbEstiloGrafico.SelectedItem = Nothing
    Me.CmbEstiloGrafico.Size = New System.Drawing.Size(193, 21)
    Me.CmbEstiloGrafico.TabIndex = 15
    Me.CmbEstiloGrafico.ValueMember = "Text"
    '
    'ChkVer3D
    '
    Me.ChkVer3D.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.ChkVer3D.Location = New System.Drawing.Point(787, 46)
    Me.ChkVer3D.Name = "ChkVer3D"
    Me.ChkVer3D.Size = New System.Drawing.Size(184, 18)
    Me.ChkVer3D.TabIndex = 8
    Me.ChkVer3D.Text = "Ver Gráfico en 3D"
    '
    'ChkVerLeyenda
    '
    Me.ChkVerLeyenda.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.ChkVerLeyenda.Location = New System.Drawing.Point(788, 75)
    Me.ChkVerLeyenda.Name = "ChkVerLeyenda"
    Me.ChkVerLeyenda.Size = New System.Drawing.Size(183, 18)
    Me.ChkVerLeyenda.TabIndex = 9
    Me.ChkVerLeyenda.Text = "Ver Leyenda"
    '
    'ChkVerResultados
    '
    Me.ChkVerResultados.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.ChkVerResultados.Location = New System.Drawing.Point(787, 19)
    Me.ChkVerResultados.Name = "ChkVerResultados"
    Me.ChkVerResultados.Size = New System.Drawing.Size(184, 18)
    Me.ChkVerResultados.TabIndex = 7
    Me.ChkVerResultados.Text = "Ver Resultados"
    '
    'ImgList
    '
    Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
    Me.ImgList.Images.SetKeyName(0, "cpu_run.ico")
    '
    'GrdMaxFactor
    '
    Me.GrdMaxFactor.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
    Me.GrdMaxFactor.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
    Me.GrdMaxFactor.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
    Me.GrdMaxFactor.ColumnAutoResize = True
    GrdMaxFactor_DesignTimeLayout.LayoutString = resources.GetString("GrdMaxFactor_DesignTimeLayout.LayoutString")
    Me.GrdMaxFactor.DesignTimeLayout = GrdMaxFactor_DesignTimeLayout
    Me.GrdMaxFactor.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GrdMaxFactor.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextColumn
    Me.GrdMaxFactor.EntityName = Nothing
    Me.GrdMaxFactor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GrdMaxFactor.Location = New System.Drawing.Point(0, 0)
    Me.GrdMaxFactor.Name = "GrdMaxFactor"
    Me.GrdMaxFactor.PrimaryDataFields = Nothing
    Me.GrdMaxFactor.SecondaryDataFields = Nothing
    Me.GrdMaxFactor.Size = New System.Drawing.Size(230, 220)
    Me.GrdMaxFactor.TabIndex = 0
    Me.GrdMaxFactor.TableHeaders = Janus.Windows.GridEX.InheritableBoolean.True
    Me.GrdMaxFactor.ViewName = Nothing
    '
    'FrmGraphic
    '
    Me.FrmGraphic.Controls.Add(Me.ElemHost)
    Me.FrmGraphic.Dock = System.Windows.Forms.DockStyle.Fill
    Me.FrmGraphic.Location = New System.Drawing.Point(3, 132)
    Me.FrmGraphic.Name = "FrmGraphic"
    Me.FrmGraphic.Size = New System.Drawing.Size(971, 169)
    Me.FrmGraphic.TabIndex = 8
    Me.FrmGraphic.TabStop = False
    Me.FrmGraphic.Text = "Gráfico: "
    '
    'ElemHost
    '
    Me.ElemHost.AutoSize = True
    Me.ElemHost.Dock = System.Windows.Forms.DockStyle.Fill
    Me.ElemHost.Location = New System.Drawing.Point(3, 17)
    Me.ElemHost.Name = "ElemHost"
    Me.ElemHost.Size = New System.Drawing.Size(965, 149)
    Me.ElemHost.TabIndex = 0
    Me.ElemHost.Text = "ElementHost1"
    Me.ElemHost.Child = Me.CtrlGraphic1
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
    Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("aafc3c12-d7b0-4cae-946b-0a4bff95e64e"), Janus.Windows.UI.Dock.PanelDockStyle.Top, New System.Drawing.Size(971, 248), True)
    Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("aafc3c12-d7b0-4cae-946b-0a4bff95e64e"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
    Me.UiPanelManager1.EndPanelInfo()
    '
    'UIPnlResult
    '
    Me.UIPnlResult.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
    Me.UIPnlResult.InnerContainer = Me.UIPnlResultContainer
    Me.UIPnlResult.Location = New System.Drawing.Point(3, 301)
    Me.UIPnlResult.Name = "UIPnlResult"
    Me.UIPnlResult.Size = New System.Drawing.Size(971, 248)
    Me.UIPnlResult.TabIndex = 4
    Me.UIPnlResult.Text = "Resultados"
    '
    'UIPnlResultContainer
    '
    Me.UIPnlResultContainer.Controls.Add(Me.SplResultados)
    Me.UIPnlResultContainer.Location = New System.Drawing.Point(1, 27)
    Me.UIPnlResultContainer.Name = "UIPnlResultContainer"
    Me.UIPnlResultContainer.Size = New System.Drawing.Size(969, 220)
    Me.UIPnlResultContainer.TabIndex = 0
    '
    'SplResultados
    '
    Me.SplResultados.Dock = System.Windows.Forms.DockStyle.Fill
    Me.SplResultados.Location = New System.Drawing.Point(0, 0)
    Me.SplResultados.Name = "SplResultados"
    '
    'SplResultados.Panel1
    '
    Me.SplResultados.Panel1.Controls.Add(Me.SplPerfilEval)
    '
    'SplResultados.Panel2
    '
    Me.SplResultados.Panel2.Controls.Add(Me.SplEvalPropues)
    Me.SplResultados.Size = New System.Drawing.Size(969, 220)
    Me.SplResultados.SplitterDistance = 490
    Me.SplResultados.TabIndex = 6
    '
    'SplPerfilEval
    '
    Me.SplPerfilEval.Dock = System.Windows.Forms.DockStyle.Fill
    Me.SplPerfilEval.Location = New System.Drawing.Point(0, 0)
    Me.SplPerfilEval.Name = "SplPerfilEval"
    '
    'SplPerfilEval.Panel1
    '
    Me.SplPerfilEval.Panel1.Controls.Add(Me.GrdMaxFactor)
    '
    'SplPerfilEval.Panel2
    '
    Me.SplPerfilEval.Panel2.Controls.Add(Me.GrdEvalOper)
    Me.SplPerfilEval.Size = New System.Drawing.Size(490, 220)
    Me.SplPerfilEval.SplitterDistance = 230
    Me.SplPerfilEval.TabIndex = 4
    '
    'GrdEvalOper
    '
    Me.GrdEvalOper.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
    Me.GrdEvalOper.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
    Me.GrdEvalOper.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
    Me.GrdEvalOper.ColumnAutoResize = True
    GrdEvalOper_DesignTimeLayout.LayoutString = resources.GetString("GrdEvalOper_DesignTimeLayout.LayoutString")
    Me.GrdEvalOper.DesignTimeLayout = GrdEvalOper_DesignTimeLayout
    Me.GrdEvalOper.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GrdEvalOper.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextColumn
    Me.GrdEvalOper.EntityName = Nothing
    Me.GrdEvalOper.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GrdEvalOper.Location = New System.Drawing.Point(0, 0)
    Me.GrdEvalOper.Name = "GrdEvalOper"
    Me.GrdEvalOper.PrimaryDataFields = Nothing
    Me.GrdEvalOper.SecondaryDataFields = Nothing
    Me.GrdEvalOper.Size = New System.Drawing.Size(256, 220)
    Me.GrdEvalOper.TabIndex = 1
    Me.GrdEvalOper.TableHeaders = Janus.Windows.GridEX.InheritableBoolean.True
    Me.GrdEvalOper.ViewName = Nothing
    '
    'SplEvalPropues
    '
    Me.SplEvalPropues.Dock = System.Windows.Forms.DockStyle.Fill
    Me.SplEvalPropues.Location = New System.Drawing.Point(0, 0)
    Me.SplEvalPropues.Name = "SplEvalPropues"
    '
    'SplEvalPropues.Panel1
    '
    Me.SplEvalPropues.Panel1.Controls.Add(Me.GrdEvalFactor)
    '
    'SplEvalPropues.Panel2
    '
    Me.SplEvalPropues.Panel2.Controls.Add(Me.GrdEvalOficio)
    Me.SplEvalPropues.Size = New System.Drawing.Size(475, 220)
    Me.SplEvalPropues.SplitterDistance = 244
    Me.SplEvalPropues.TabIndex = 5
    '
    'GrdEvalFactor
    '
    Me.GrdEvalFactor.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
    Me.GrdEvalFactor.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
    Me.GrdEvalFactor.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
    Me.GrdEvalFactor.ColumnAutoResize = True
    GrdEvalFactor_DesignTimeLayout.LayoutString = resources.GetString("GrdEvalFactor_DesignTimeLayout.LayoutString")
    Me.GrdEvalFactor.DesignTimeLayout = GrdEvalFactor_DesignTimeLayout
    Me.GrdEvalFactor.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GrdEvalFactor.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextColumn
    Me.GrdEvalFactor.EntityName = Nothing
    Me.GrdEvalFactor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GrdEvalFactor.Location = New System.Drawing.Point(0, 0)
    Me.GrdEvalFactor.Name = "GrdEvalFactor"
    Me.GrdEvalFactor.PrimaryDataFields = Nothing
    Me.GrdEvalFactor.SecondaryDataFields = Nothing
    Me.GrdEvalFactor.Size = New System.Drawing.Size(244, 220)
    Me.GrdEvalFactor.TabIndex = 2
    Me.GrdEvalFactor.TableHeaders = Janus.Windows.GridEX.InheritableBoolean.True
    Me.GrdEvalFactor.ViewName = Nothing
    '
    'GrdEvalOficio
    '
    Me.GrdEvalOficio.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
    Me.GrdEvalOficio.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
    Me.GrdEvalOficio.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
    Me.GrdEvalOficio.ColumnAutoResize = True
    GrdEvalOficio_DesignTimeLayout.LayoutString = resources.GetString("GrdEvalOficio_DesignTimeLayout.LayoutString")
    Me.GrdEvalOficio.DesignTimeLayout = GrdEvalOficio_DesignTimeLayout
    Me.GrdEvalOficio.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GrdEvalOficio.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextColumn
    Me.GrdEvalOficio.EntityName = Nothing
    Me.GrdEvalOficio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GrdEvalOficio.Location = New System.Drawing.Point(0, 0)
    Me.GrdEvalOficio.Name = "GrdEvalOficio"
    Me.GrdEvalOficio.PrimaryDataFields = Nothing
    Me.GrdEvalOficio.SecondaryDataFields = Nothing
    Me.GrdEvalOficio.Size = New System.Drawing.Size(227, 220)
    Me.GrdEvalOficio.TabIndex = 3
    Me.GrdEvalOficio.TableHeaders = Janus.Windows.GridEX.InheritableBoolean.True
    Me.GrdEvalOficio.ViewName = Nothing
    '
    'CtrlGraficoEval
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.Controls.Add(Me.FrmGraphic)
    Me.Controls.Add(Me.UIPnlResult)
    Me.Controls.Add(Me.FrmOpciones)
    Me.Name = "CtrlGraficoEval"
    Me.Size = New System.Drawing.Size(977, 552)
    Me.FrmOpciones.ResumeLayout(False)
    Me.FrmOpciones.PerformLayout()
    CType(Me.CmbOficios, System.ComponentModel.ISupportInitialize).EndInit()
    Me.FrmTipoGráfico.ResumeLayout(False)
    CType(Me.CmbEstiloGrafico, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.GrdMaxFactor, System.ComponentModel.ISupportInitialize).EndInit()
    Me.FrmGraphic.ResumeLayout(False)
    Me.FrmGraphic.PerformLayout()
    CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.UIPnlResult, System.ComponentModel.ISupportInitialize).EndInit()
    Me.UIPnlResult.ResumeLayout(False)
    Me.UIPnlResultContainer.ResumeLayout(False)
    Me.SplResultados.Panel1.ResumeLayout(False)
    Me.SplResultados.Panel2.ResumeLayout(False)
    Me.SplResultados.ResumeLayout(False)
    Me.SplPerfilEval.Panel1.ResumeLayout(False)
    Me.SplPerfilEval.Panel2.ResumeLayout(False)
    Me.SplPerfilEval.ResumeLayout(False)
    CType(Me.GrdEvalOper, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SplEvalPropues.Panel1.ResumeLayout(False)
    Me.SplEvalPropues.Panel2.ResumeLayout(False)
    Me.SplEvalPropues.ResumeLayout(False)
    CType(Me.GrdEvalFactor, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.GrdEvalOficio, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
    Friend WithEvents FrmOpciones As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FrmGraphic As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ChkVer3D As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkVerLeyenda As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkVerResultados As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents GrdMaxFactor As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents UIPnlResult As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents UIPnlResultContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents ElemHost As System.Windows.Forms.Integration.ElementHost
    Friend CtrlGraphic1 As CtrlGraphicRH
    Friend WithEvents LblEstilo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbEstiloGrafico As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents FrmTipoGráfico As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents RdEvalPropuesta As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents RdSoloPerfilEval As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents SplEvalPropues As System.Windows.Forms.SplitContainer
    Friend WithEvents SplPerfilEval As System.Windows.Forms.SplitContainer
    Friend WithEvents SplResultados As System.Windows.Forms.SplitContainer
    Friend WithEvents GrdEvalOper As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GrdEvalFactor As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GrdEvalOficio As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ChkVerValoresPuntos As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ULblFechaEvaluacion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ULblDescOperario As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblOficio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblOficio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbOficios As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents ULblOficioOperario As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblOficioOperario As Cyrinex.Expertis.Engine.UI.Label

End Class
