<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CtrlGraficoRH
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
        Me.components = New System.ComponentModel.Container()
        Dim CmbEstiloGrafico_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbTipoGrafico_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim GrdResultados_Layout_0 As Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CtrlGraficoRH))
        CmbTipoGrafico_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout()
        GrdResultados_Layout_0 = New Janus.Windows.GridEX.GridEXLayout()
        Me.FrmOpciones = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.LblEstilo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbEstiloGrafico = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.ChkVer3D = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.ChkVerLeyenda = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.ChkVerResultados = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.CmbTipoGrafico = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblTipoGrafico = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.GrdResultados = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.FrmGraphic = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.ElemHost = New System.Windows.Forms.Integration.ElementHost()
        Me.CtrlGraphic1 = New Cyrinex.Expertis.Application.ERP.Graphics.CtrlGraphicRH()
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.UIPnlResult = New Janus.Windows.UI.Dock.UIPanel()
        Me.UIPnlResultContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.FrmOpciones.SuspendLayout()
        CType(Me.CmbEstiloGrafico, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbTipoGrafico, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.FrmOpciones.Controls.Add(Me.LblEstilo)
        Me.FrmOpciones.Controls.Add(Me.CmbEstiloGrafico)
        Me.FrmOpciones.Controls.Add(Me.ChkVer3D)
        Me.FrmOpciones.Controls.Add(Me.ChkVerLeyenda)
        Me.FrmOpciones.Controls.Add(Me.ChkVerResultados)
        Me.FrmOpciones.Controls.Add(Me.CmbTipoGrafico)
        Me.FrmOpciones.Controls.Add(Me.LblTipoGrafico)
        Me.FrmOpciones.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmOpciones.Location = New System.Drawing.Point(0, 0)
        Me.FrmOpciones.Name = "FrmOpciones"
        Me.FrmOpciones.Size = New System.Drawing.Size(977, 107)
        Me.FrmOpciones.TabIndex = 0
        Me.FrmOpciones.TabStop = False
        Me.FrmOpciones.Text = "Opciones"
        '
        'LblEstilo
        '
        Me.LblEstilo.Location = New System.Drawing.Point(6, 63)
        Me.LblEstilo.Name = "LblEstilo"
        Me.LblEstilo.Size = New System.Drawing.Size(37, 13)
        Me.LblEstilo.TabIndex = 14
        Me.LblEstilo.Text = "Estilo"
        '
        'CmbEstiloGrafico
        '
        Me.CmbEstiloGrafico.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbEstiloGrafico_DesignTimeLayout.LayoutString = resources.GetString("CmbEstiloGrafico_DesignTimeLayout.LayoutString")
        Me.CmbEstiloGrafico.DesignTimeLayout = CmbEstiloGrafico_DesignTimeLayout
        Me.CmbEstiloGrafico.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEstiloGrafico.DisplayMember = "Text"
        Me.CmbEstiloGrafico.Location = New System.Drawing.Point(114, 59)
        Me.CmbEstiloGrafico.Name = "CmbEstiloGrafico"
        Me.CmbEstiloGrafico.SelectedIndex = -1
        Me.CmbEstiloGrafico.SelectedItem = Nothing
        Me.CmbEstiloGrafico.Size = New System.Drawing.Size(242, 21)
        Me.CmbEstiloGrafico.TabIndex = 6
        Me.CmbEstiloGrafico.ValueMember = "Text"
        '
        'ChkVer3D
        '
        Me.ChkVer3D.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkVer3D.Location = New System.Drawing.Point(397, 47)
        Me.ChkVer3D.Name = "ChkVer3D"
        Me.ChkVer3D.Size = New System.Drawing.Size(184, 18)
        Me.ChkVer3D.TabIndex = 8
        Me.ChkVer3D.Text = "Ver Gráfico en 3D"
        '
        'ChkVerLeyenda
        '
        Me.ChkVerLeyenda.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkVerLeyenda.Location = New System.Drawing.Point(398, 76)
        Me.ChkVerLeyenda.Name = "ChkVerLeyenda"
        Me.ChkVerLeyenda.Size = New System.Drawing.Size(183, 18)
        Me.ChkVerLeyenda.TabIndex = 9
        Me.ChkVerLeyenda.Text = "Ver Leyenda"
        '
        'ChkVerResultados
        '
        Me.ChkVerResultados.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkVerResultados.Location = New System.Drawing.Point(397, 20)
        Me.ChkVerResultados.Name = "ChkVerResultados"
        Me.ChkVerResultados.Size = New System.Drawing.Size(184, 18)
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
        Me.CmbTipoGrafico.Location = New System.Drawing.Point(114, 18)
        Me.CmbTipoGrafico.Name = "CmbTipoGrafico"
        Me.CmbTipoGrafico.SelectedIndex = -1
        Me.CmbTipoGrafico.SelectedItem = Nothing
        Me.CmbTipoGrafico.Size = New System.Drawing.Size(242, 21)
        Me.CmbTipoGrafico.TabIndex = 5
        Me.CmbTipoGrafico.ValueMember = "Value"
        '
        'LblTipoGrafico
        '
        Me.LblTipoGrafico.Location = New System.Drawing.Point(6, 22)
        Me.LblTipoGrafico.Name = "LblTipoGrafico"
        Me.LblTipoGrafico.Size = New System.Drawing.Size(76, 13)
        Me.LblTipoGrafico.TabIndex = 2
        Me.LblTipoGrafico.Text = "Tipo Gráfico"
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "cpu_run.ico")
        '
        'GrdResultados
        '
        Me.GrdResultados.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GrdResultados.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GrdResultados.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GrdResultados_Layout_0.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition /></RootTable></GridEXLayoutData>"
        Me.GrdResultados.DesignTimeLayout = GrdResultados_Layout_0
        Me.GrdResultados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdResultados.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdResultados.EntityName = Nothing
        Me.GrdResultados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdResultados.Location = New System.Drawing.Point(0, 0)
        Me.GrdResultados.Name = "GrdResultados"
        Me.GrdResultados.PrimaryDataFields = Nothing
        Me.GrdResultados.SecondaryDataFields = Nothing
        Me.GrdResultados.Size = New System.Drawing.Size(969, 133)
        Me.GrdResultados.TabIndex = 0
        Me.GrdResultados.ViewName = Nothing
        '
        'FrmGraphic
        '
        Me.FrmGraphic.Controls.Add(Me.ElemHost)
        Me.FrmGraphic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmGraphic.Location = New System.Drawing.Point(3, 110)
        Me.FrmGraphic.Name = "FrmGraphic"
        Me.FrmGraphic.Size = New System.Drawing.Size(971, 439)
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
        Me.ElemHost.Size = New System.Drawing.Size(965, 419)
        Me.ElemHost.TabIndex = 0
        Me.ElemHost.Text = "ElementHost1"
        Me.ElemHost.Child = Me.CtrlGraphic1
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me
        Me.UIPnlResult.Id = New System.Guid("aafc3c12-d7b0-4cae-946b-0a4bff95e64e")
        Me.UiPanelManager1.Panels.Add(Me.UIPnlResult)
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
        Me.UIPnlResultContainer.Location = New System.Drawing.Point(1, 27)
        Me.UIPnlResultContainer.Name = "UIPnlResultContainer"
        Me.UIPnlResultContainer.Size = New System.Drawing.Size(969, 133)
        Me.UIPnlResultContainer.TabIndex = 0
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
        CType(Me.CmbEstiloGrafico, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbTipoGrafico, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrdResultados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmGraphic.ResumeLayout(False)
        Me.FrmGraphic.PerformLayout()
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
    Friend WithEvents GrdResultados As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents UIPnlResult As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents UIPnlResultContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents ElemHost As System.Windows.Forms.Integration.ElementHost
    Friend CtrlGraphic1 As Cyrinex.Expertis.Application.ERP.Graphics.CtrlGraphicRH
    Friend WithEvents LblEstilo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbEstiloGrafico As Cyrinex.Expertis.Engine.UI.ComboBox
End Class
