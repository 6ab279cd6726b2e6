Option Compare Text
Option Explicit On

Partial Public Class MntoContador
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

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
    Public WithEvents WLFrame2 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblfwiContInicial As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiContFinal As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiContador As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiLongitud As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiContInicial As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents fwiContFinal As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents fwiContador As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents fwiLongitud As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents WLFrame1 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FwiAIva As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents lblfwiIdContador As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiDescContador As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiTexto As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiIdContador As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents fwiDescContador As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents fwiTexto As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents fwiNumerico As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents AdvIDTipoComprobante As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblTipoComprobante As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents jngEntidades As Cyrinex.Expertis.Engine.UI.Grid
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim jngEntidades_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim Resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoContador))
        Me.WLFrame2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblfwiContInicial = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiContFinal = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiLongitud = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiContInicial = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiContFinal = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiContador = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiLongitud = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.WLFrame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.AdvIDTipoComprobante = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblTipoComprobante = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiAIva = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblfwiIdContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiDescContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiTexto = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIdContador = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiDescContador = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiTexto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiNumerico = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.jngEntidades = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.WLFrame2.SuspendLayout()
        Me.WLFrame1.SuspendLayout()
        CType(Me.jngEntidades, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(721, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.jngEntidades)
        Me.MainPanel.Controls.Add(Me.WLFrame2)
        Me.MainPanel.Controls.Add(Me.WLFrame1)
        Me.MainPanel.Size = New System.Drawing.Size(734, 436)
        '
        'WLFrame2
        '
        Me.WLFrame2.Controls.Add(Me.lblfwiContInicial)
        Me.WLFrame2.Controls.Add(Me.lblfwiContFinal)
        Me.WLFrame2.Controls.Add(Me.lblfwiContador)
        Me.WLFrame2.Controls.Add(Me.lblfwiLongitud)
        Me.WLFrame2.Controls.Add(Me.fwiContInicial)
        Me.WLFrame2.Controls.Add(Me.fwiContFinal)
        Me.WLFrame2.Controls.Add(Me.fwiContador)
        Me.WLFrame2.Controls.Add(Me.fwiLongitud)
        Me.WLFrame2.Dock = System.Windows.Forms.DockStyle.Top
        Me.WLFrame2.Location = New System.Drawing.Point(0, 98)
        Me.WLFrame2.Name = "WLFrame2"
        Me.WLFrame2.Size = New System.Drawing.Size(734, 89)
        Me.WLFrame2.TabIndex = 20
        Me.WLFrame2.TabStop = False
        Me.WLFrame2.Tag = "IdRec=0;"
        '
        'lblfwiContInicial
        '
        Me.lblfwiContInicial.Location = New System.Drawing.Point(243, 26)
        Me.lblfwiContInicial.Name = "lblfwiContInicial"
        Me.lblfwiContInicial.Size = New System.Drawing.Size(98, 13)
        Me.lblfwiContInicial.TabIndex = 22
        Me.lblfwiContInicial.Tag = "IdRec=4811;"
        Me.lblfwiContInicial.Text = "Contador Inicial"
        '
        'lblfwiContFinal
        '
        Me.lblfwiContFinal.Location = New System.Drawing.Point(243, 58)
        Me.lblfwiContFinal.Name = "lblfwiContFinal"
        Me.lblfwiContFinal.Size = New System.Drawing.Size(90, 13)
        Me.lblfwiContFinal.TabIndex = 23
        Me.lblfwiContFinal.Tag = "IdRec=4812;"
        Me.lblfwiContFinal.Text = "Contador Final"
        '
        'lblfwiContador
        '
        Me.lblfwiContador.Location = New System.Drawing.Point(496, 26)
        Me.lblfwiContador.Name = "lblfwiContador"
        Me.lblfwiContador.Size = New System.Drawing.Size(60, 13)
        Me.lblfwiContador.TabIndex = 24
        Me.lblfwiContador.Tag = "IdRec=4809;"
        Me.lblfwiContador.Text = "Contador"
        '
        'lblfwiLongitud
        '
        Me.lblfwiLongitud.Location = New System.Drawing.Point(43, 26)
        Me.lblfwiLongitud.Name = "lblfwiLongitud"
        Me.lblfwiLongitud.Size = New System.Drawing.Size(55, 13)
        Me.lblfwiLongitud.TabIndex = 25
        Me.lblfwiLongitud.Tag = "IdRec=4815;"
        Me.lblfwiLongitud.Text = "Longitud"
        '
        'fwiContInicial
        '
        Me.TryDataBinding(Me.fwiContInicial, New System.Windows.Forms.Binding("Text", Me, "ContadorIni", True))
        Me.fwiContInicial.DisabledBackColor = System.Drawing.Color.White
        Me.fwiContInicial.Location = New System.Drawing.Point(352, 24)
        Me.fwiContInicial.MaxLength = 9
        Me.fwiContInicial.Name = "fwiContInicial"
        Me.fwiContInicial.Size = New System.Drawing.Size(100, 21)
        Me.fwiContInicial.TabIndex = 19
        '
        'fwiContFinal
        '
        Me.TryDataBinding(Me.fwiContFinal, New System.Windows.Forms.Binding("Text", Me, "ContadorFin", True))
        Me.fwiContFinal.DisabledBackColor = System.Drawing.Color.White
        Me.fwiContFinal.Location = New System.Drawing.Point(352, 56)
        Me.fwiContFinal.MaxLength = 9
        Me.fwiContFinal.Name = "fwiContFinal"
        Me.fwiContFinal.Size = New System.Drawing.Size(100, 21)
        Me.fwiContFinal.TabIndex = 20
        '
        'fwiContador
        '
        Me.TryDataBinding(Me.fwiContador, New System.Windows.Forms.Binding("Text", Me, "Contador", True))
        Me.fwiContador.DisabledBackColor = System.Drawing.Color.White
        Me.fwiContador.Location = New System.Drawing.Point(568, 24)
        Me.fwiContador.MaxLength = 9
        Me.fwiContador.Name = "fwiContador"
        Me.fwiContador.Size = New System.Drawing.Size(100, 21)
        Me.fwiContador.TabIndex = 21
        '
        'fwiLongitud
        '
        Me.TryDataBinding(Me.fwiLongitud, New System.Windows.Forms.Binding("Text", Me, "Longitud", True))
        Me.fwiLongitud.DisabledBackColor = System.Drawing.Color.White
        Me.fwiLongitud.Location = New System.Drawing.Point(134, 24)
        Me.fwiLongitud.MaxLength = 2
        Me.fwiLongitud.Name = "fwiLongitud"
        Me.fwiLongitud.Size = New System.Drawing.Size(100, 21)
        Me.fwiLongitud.TabIndex = 18
        '
        'WLFrame1
        '
        Me.WLFrame1.Controls.Add(Me.AdvIDTipoComprobante)
        Me.WLFrame1.Controls.Add(Me.lblTipoComprobante)
        Me.WLFrame1.Controls.Add(Me.FwiAIva)
        Me.WLFrame1.Controls.Add(Me.lblfwiIdContador)
        Me.WLFrame1.Controls.Add(Me.lblfwiDescContador)
        Me.WLFrame1.Controls.Add(Me.lblfwiTexto)
        Me.WLFrame1.Controls.Add(Me.fwiIdContador)
        Me.WLFrame1.Controls.Add(Me.fwiDescContador)
        Me.WLFrame1.Controls.Add(Me.fwiTexto)
        Me.WLFrame1.Controls.Add(Me.fwiNumerico)
        Me.WLFrame1.Dock = System.Windows.Forms.DockStyle.Top
        Me.WLFrame1.Location = New System.Drawing.Point(0, 0)
        Me.WLFrame1.Name = "WLFrame1"
        Me.WLFrame1.Size = New System.Drawing.Size(734, 98)
        Me.WLFrame1.TabIndex = 19
        Me.WLFrame1.TabStop = False
        Me.WLFrame1.Tag = "IdRec=0;"
        '
        'AdvIDTipoComprobante
        '
        Me.TryDataBinding(Me.AdvIDTipoComprobante, New System.Windows.Forms.Binding("Value", Me, "IDTipoComprobante", True))
        Me.AdvIDTipoComprobante.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTipoComprobante.EntityName = "TipoComprobante"
        Me.AdvIDTipoComprobante.Location = New System.Drawing.Point(552, 61)
        Me.AdvIDTipoComprobante.Name = "AdvIDTipoComprobante"
        Me.AdvIDTipoComprobante.PrimaryDataFields = "IDTipoComprobante"
        Me.AdvIDTipoComprobante.SecondaryDataFields = "IDTipoComprobante"
        Me.AdvIDTipoComprobante.Size = New System.Drawing.Size(100, 23)
        Me.AdvIDTipoComprobante.TabIndex = 27
        Me.AdvIDTipoComprobante.ViewName = "tbMaestroTipoComprobante"
        '
        'lblTipoComprobante
        '
        Me.lblTipoComprobante.Location = New System.Drawing.Point(433, 65)
        Me.lblTipoComprobante.Name = "lblTipoComprobante"
        Me.lblTipoComprobante.Size = New System.Drawing.Size(113, 13)
        Me.lblTipoComprobante.TabIndex = 26
        Me.lblTipoComprobante.Tag = ""
        Me.lblTipoComprobante.Text = "Tipo Comprobante"
        '
        'FwiAIva
        '
        Me.TryDataBinding(Me.FwiAIva, New System.Windows.Forms.Binding("BindableValue", Me, "AIva", True))
        Me.FwiAIva.Enabled = False
        Me.FwiAIva.Location = New System.Drawing.Point(388, 62)
        Me.FwiAIva.Name = "FwiAIva"
        Me.FwiAIva.Size = New System.Drawing.Size(15, 19)
        Me.FwiAIva.TabIndex = 18
        '
        'lblfwiIdContador
        '
        Me.lblfwiIdContador.Location = New System.Drawing.Point(43, 27)
        Me.lblfwiIdContador.Name = "lblfwiIdContador"
        Me.lblfwiIdContador.Size = New System.Drawing.Size(60, 13)
        Me.lblfwiIdContador.TabIndex = 19
        Me.lblfwiIdContador.Tag = "IdRec=4809;"
        Me.lblfwiIdContador.Text = "Contador"
        '
        'lblfwiDescContador
        '
        Me.lblfwiDescContador.Location = New System.Drawing.Point(243, 27)
        Me.lblfwiDescContador.Name = "lblfwiDescContador"
        Me.lblfwiDescContador.Size = New System.Drawing.Size(96, 13)
        Me.lblfwiDescContador.TabIndex = 20
        Me.lblfwiDescContador.Tag = "IdRec=4810;"
        Me.lblfwiDescContador.Text = "Desc. Contador"
        '
        'lblfwiTexto
        '
        Me.lblfwiTexto.Location = New System.Drawing.Point(44, 63)
        Me.lblfwiTexto.Name = "lblfwiTexto"
        Me.lblfwiTexto.Size = New System.Drawing.Size(39, 13)
        Me.lblfwiTexto.TabIndex = 21
        Me.lblfwiTexto.Tag = "IdRec=5257;"
        Me.lblfwiTexto.Text = "Texto"
        '
        'fwiIdContador
        '
        Me.TryDataBinding(Me.fwiIdContador, New System.Windows.Forms.Binding("Text", Me, "IDContador", True))
        Me.fwiIdContador.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIdContador.Location = New System.Drawing.Point(134, 25)
        Me.fwiIdContador.MaxLength = 10
        Me.fwiIdContador.Name = "fwiIdContador"
        Me.fwiIdContador.Size = New System.Drawing.Size(93, 21)
        Me.fwiIdContador.TabIndex = 14
        '
        'fwiDescContador
        '
        Me.TryDataBinding(Me.fwiDescContador, New System.Windows.Forms.Binding("Text", Me, "DescContador", True))
        Me.fwiDescContador.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDescContador.Location = New System.Drawing.Point(352, 25)
        Me.fwiDescContador.MaxLength = 100
        Me.fwiDescContador.Name = "fwiDescContador"
        Me.fwiDescContador.Size = New System.Drawing.Size(300, 21)
        Me.fwiDescContador.TabIndex = 15
        '
        'fwiTexto
        '
        Me.TryDataBinding(Me.fwiTexto, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.fwiTexto.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTexto.Location = New System.Drawing.Point(135, 61)
        Me.fwiTexto.MaxLength = 10
        Me.fwiTexto.Name = "fwiTexto"
        Me.fwiTexto.Size = New System.Drawing.Size(93, 21)
        Me.fwiTexto.TabIndex = 16
        '
        'fwiNumerico
        '
        Me.TryDataBinding(Me.fwiNumerico, New System.Windows.Forms.Binding("BindableValue", Me, "Numerico", True))
        Me.fwiNumerico.Location = New System.Drawing.Point(243, 62)
        Me.fwiNumerico.Name = "fwiNumerico"
        Me.fwiNumerico.Size = New System.Drawing.Size(107, 19)
        Me.fwiNumerico.TabIndex = 17
        Me.fwiNumerico.Text = "Numérico"
        '
        'jngEntidades
        '
        jngEntidades_DesignTimeLayout.LayoutString = Resources.GetString("jngEntidades_DesignTimeLayout.LayoutString")
        Me.jngEntidades.DesignTimeLayout = jngEntidades_DesignTimeLayout
        Me.jngEntidades.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngEntidades.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jngEntidades.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngEntidades.EntityName = "EntidadContador"
        Me.jngEntidades.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngEntidades.Location = New System.Drawing.Point(0, 187)
        Me.jngEntidades.Name = "jngEntidades"
        Me.jngEntidades.PrimaryDataFields = "IDContador"
        Me.jngEntidades.SecondaryDataFields = "IDContador"
        Me.jngEntidades.Size = New System.Drawing.Size(734, 249)
        Me.jngEntidades.TabIndex = 70
        Me.jngEntidades.Tag = "IdRec=8307:4431:7414:4571:4433:0:;"
        Me.jngEntidades.ViewName = "tbEntidadContador"
        '
        'MntoContador
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(742, 509)
        Me.EntityName = "Contador"
        Me.Name = "MntoContador"
        Me.NavigationFields = "IDContador"
        Me.ViewName = "tbMaestroContador"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.WLFrame2.ResumeLayout(False)
        Me.WLFrame2.PerformLayout()
        Me.WLFrame1.ResumeLayout(False)
        Me.WLFrame1.PerformLayout()
        CType(Me.jngEntidades, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
