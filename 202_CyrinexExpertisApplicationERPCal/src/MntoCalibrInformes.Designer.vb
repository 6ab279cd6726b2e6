Partial Class MntoCalibrInformes
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Código generado por el Diseñador de Windows Forms "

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
    'Se puede modificar usando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Friend WithEvents PicCabecera As Engine.UI.Panel
    Friend WithEvents FwiTexto As Engine.UI.TextBox
    Friend WithEvents lblFwiTexto As Engine.UI.Label
    Friend WithEvents FwiUbicacion As Engine.UI.TextBox
    Friend WithEvents lblFwiUbicacion As Engine.UI.Label
    Friend WithEvents FwiCalibradoPor As Engine.UI.AdvSearch
    Friend WithEvents lblFwiCalibradoPor As Engine.UI.Label
    Friend WithEvents lblcFwiCalibradoPor As Engine.UI.UnderLineLabel
    Friend WithEvents FwiTrazabiidad As Engine.UI.TextBox
    Friend WithEvents lblFwiTrazabiidad As Engine.UI.Label
    Friend WithEvents lblFwiIncertidumbre As Engine.UI.Label
    Friend WithEvents FwiAceptado As Engine.UI.CheckBox
    Friend WithEvents FwiFecha As Engine.UI.CalendarBox
    Friend WithEvents lblFwiFecha As Engine.UI.Label
    Friend WithEvents FwiIDCalibracionEquipo As Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDCalibracionEquipo As Engine.UI.Label
    Friend WithEvents lblcFwiIDCalibracionEquipo As Engine.UI.UnderLineLabel
    Friend WithEvents FwiDescCalibracionInforme As Engine.UI.TextBox
    Friend WithEvents lblFwiDescCalibracionInforme As Engine.UI.Label
    Friend WithEvents FwiIDCalibracionInforme As Engine.UI.CounterTextBox
    Friend WithEvents lblFwiIDCalibracionInforme As Engine.UI.Label
    Friend WithEvents LbProcedimiento As Engine.UI.Label
    Friend WithEvents FwiProcedimiento As Engine.UI.TextBox
    Friend WithEvents lblFwiProcedimiento As Engine.UI.Label
    Friend WithEvents FwiIncertidumbre As Engine.UI.NumericTextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.PicCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblFwiTexto = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiTexto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiUbicacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiUbicacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiCalibradoPor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwiCalibradoPor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FwiCalibradoPor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiTrazabiidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiTrazabiidad = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiIncertidumbre = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiAceptado = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblFwiFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFwiIDCalibracionEquipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwiIDCalibracionEquipo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FwiIDCalibracionEquipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiDescCalibracionInforme = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiDescCalibracionInforme = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiIDCalibracionInforme = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDCalibracionInforme = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.LbProcedimiento = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiProcedimiento = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiProcedimiento = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FwiIncertidumbre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.PicCabecera.suspendlayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(696, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.PicCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(688, 532)
        '
        'PicCabecera
        '
        Me.PicCabecera.Controls.Add(Me.lblFwiTexto)
        Me.PicCabecera.Controls.Add(Me.FwiTexto)
        Me.PicCabecera.Controls.Add(Me.lblFwiUbicacion)
        Me.PicCabecera.Controls.Add(Me.FwiUbicacion)
        Me.PicCabecera.Controls.Add(Me.lblFwiCalibradoPor)
        Me.PicCabecera.Controls.Add(Me.lblcFwiCalibradoPor)
        Me.PicCabecera.Controls.Add(Me.FwiCalibradoPor)
        Me.PicCabecera.Controls.Add(Me.lblFwiTrazabiidad)
        Me.PicCabecera.Controls.Add(Me.FwiTrazabiidad)
        Me.PicCabecera.Controls.Add(Me.lblFwiIncertidumbre)
        Me.PicCabecera.Controls.Add(Me.FwiAceptado)
        Me.PicCabecera.Controls.Add(Me.lblFwiFecha)
        Me.PicCabecera.Controls.Add(Me.FwiFecha)
        Me.PicCabecera.Controls.Add(Me.lblFwiIDCalibracionEquipo)
        Me.PicCabecera.Controls.Add(Me.lblcFwiIDCalibracionEquipo)
        Me.PicCabecera.Controls.Add(Me.FwiIDCalibracionEquipo)
        Me.PicCabecera.Controls.Add(Me.lblFwiDescCalibracionInforme)
        Me.PicCabecera.Controls.Add(Me.FwiDescCalibracionInforme)
        Me.PicCabecera.Controls.Add(Me.lblFwiIDCalibracionInforme)
        Me.PicCabecera.Controls.Add(Me.FwiIDCalibracionInforme)
        Me.PicCabecera.Controls.Add(Me.LbProcedimiento)
        Me.PicCabecera.Controls.Add(Me.lblFwiProcedimiento)
        Me.PicCabecera.Controls.Add(Me.FwiProcedimiento)
        Me.PicCabecera.Controls.Add(Me.FwiIncertidumbre)
        Me.PicCabecera.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PicCabecera.Name = "PicCabecera"
        Me.PicCabecera.Size = New System.Drawing.Size(688, 532)
        Me.PicCabecera.TabIndex = 0
        '
        'lblFwiTexto
        '
        Me.lblFwiTexto.Location = New System.Drawing.Point(10, 349)
        Me.lblFwiTexto.Name = "lblFwiTexto"
        Me.lblFwiTexto.Size = New System.Drawing.Size(91, 13)
        Me.lblFwiTexto.TabIndex = 0
        Me.lblFwiTexto.Text = "Observaciones"
        '
        'FwiTexto
        '
        Me.TryDataBinding(Me.FwiTexto, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.FwiTexto.DisabledBackColor = System.Drawing.Color.White
        Me.FwiTexto.Location = New System.Drawing.Point(104, 349)
        Me.FwiTexto.Multiline = True
        Me.FwiTexto.Name = "FwiTexto"
        Me.FwiTexto.Size = New System.Drawing.Size(544, 118)
        Me.FwiTexto.TabIndex = 10
        '
        'lblFwiUbicacion
        '
        Me.lblFwiUbicacion.Location = New System.Drawing.Point(10, 322)
        Me.lblFwiUbicacion.Name = "lblFwiUbicacion"
        Me.lblFwiUbicacion.Size = New System.Drawing.Size(61, 13)
        Me.lblFwiUbicacion.TabIndex = 11
        Me.lblFwiUbicacion.Text = "Ubicación"
        '
        'FwiUbicacion
        '
        Me.TryDataBinding(Me.FwiUbicacion, New System.Windows.Forms.Binding("Text", Me, "Ubicacion", True))
        Me.FwiUbicacion.DisabledBackColor = System.Drawing.Color.White
        Me.FwiUbicacion.Location = New System.Drawing.Point(104, 318)
        Me.FwiUbicacion.Name = "FwiUbicacion"
        Me.FwiUbicacion.Size = New System.Drawing.Size(112, 21)
        Me.FwiUbicacion.TabIndex = 9
        '
        'lblFwiCalibradoPor
        '
        Me.lblFwiCalibradoPor.Location = New System.Drawing.Point(10, 290)
        Me.lblFwiCalibradoPor.Name = "lblFwiCalibradoPor"
        Me.lblFwiCalibradoPor.Size = New System.Drawing.Size(85, 13)
        Me.lblFwiCalibradoPor.TabIndex = 12
        Me.lblFwiCalibradoPor.Text = "Calibrado Por"
        '
        'lblcFwiCalibradoPor
        '
        Me.TryDataBinding(Me.lblcFwiCalibradoPor, New System.Windows.Forms.Binding("Text", Me.FwiCalibradoPor, "DescOperario", True))
        Me.lblcFwiCalibradoPor.Location = New System.Drawing.Point(222, 286)
        Me.lblcFwiCalibradoPor.Name = "lblcFwiCalibradoPor"
        Me.lblcFwiCalibradoPor.Size = New System.Drawing.Size(426, 21)
        Me.lblcFwiCalibradoPor.TabIndex = 13
        '
        'FwiCalibradoPor
        '
        Me.TryDataBinding(Me.FwiCalibradoPor, New System.Windows.Forms.Binding("Text", Me, "CalibradoPor", True))
        Me.FwiCalibradoPor.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCalibradoPor.EntityName = "Operario"
        Me.FwiCalibradoPor.Location = New System.Drawing.Point(104, 285)
        Me.FwiCalibradoPor.Name = "FwiCalibradoPor"
        Me.FwiCalibradoPor.PrimaryDataFields = "CalibradoPor"
        Me.FwiCalibradoPor.SecondaryDataFields = "IDOperario"
        Me.FwiCalibradoPor.Size = New System.Drawing.Size(112, 23)
        Me.FwiCalibradoPor.TabIndex = 8
        Me.FwiCalibradoPor.ViewName = "tbMaestroOperario"
        '
        'lblFwiTrazabiidad
        '
        Me.lblFwiTrazabiidad.Location = New System.Drawing.Point(10, 257)
        Me.lblFwiTrazabiidad.Name = "lblFwiTrazabiidad"
        Me.lblFwiTrazabiidad.Size = New System.Drawing.Size(75, 13)
        Me.lblFwiTrazabiidad.TabIndex = 14
        Me.lblFwiTrazabiidad.Text = "Trazabilidad"
        '
        'FwiTrazabiidad
        '
        Me.TryDataBinding(Me.FwiTrazabiidad, New System.Windows.Forms.Binding("Text", Me, "Trazabilidad", True))
        Me.FwiTrazabiidad.DisabledBackColor = System.Drawing.Color.White
        Me.FwiTrazabiidad.Location = New System.Drawing.Point(104, 253)
        Me.FwiTrazabiidad.Name = "FwiTrazabiidad"
        Me.FwiTrazabiidad.Size = New System.Drawing.Size(112, 21)
        Me.FwiTrazabiidad.TabIndex = 7
        '
        'lblFwiIncertidumbre
        '
        Me.lblFwiIncertidumbre.Location = New System.Drawing.Point(10, 228)
        Me.lblFwiIncertidumbre.Name = "lblFwiIncertidumbre"
        Me.lblFwiIncertidumbre.Size = New System.Drawing.Size(88, 13)
        Me.lblFwiIncertidumbre.TabIndex = 15
        Me.lblFwiIncertidumbre.Text = "Incertidumbre"
        '
        'FwiAceptado
        '
        Me.TryDataBinding(Me.FwiAceptado, New System.Windows.Forms.Binding("BindableValue", Me, "Aceptado", True))
        Me.FwiAceptado.Location = New System.Drawing.Point(241, 224)
        Me.FwiAceptado.Name = "FwiAceptado"
        Me.FwiAceptado.Size = New System.Drawing.Size(86, 21)
        Me.FwiAceptado.TabIndex = 6
        Me.FwiAceptado.Text = "Aceptado"
        '
        'lblFwiFecha
        '
        Me.lblFwiFecha.Location = New System.Drawing.Point(10, 68)
        Me.lblFwiFecha.Name = "lblFwiFecha"
        Me.lblFwiFecha.Size = New System.Drawing.Size(80, 13)
        Me.lblFwiFecha.TabIndex = 17
        Me.lblFwiFecha.Text = "Fecha Calibr."
        '
        'FwiFecha
        '
        Me.TryDataBinding(Me.FwiFecha, New System.Windows.Forms.Binding("BindableValue", Me, "Fecha", True))
        Me.FwiFecha.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFecha.Location = New System.Drawing.Point(104, 64)
        Me.FwiFecha.Name = "FwiFecha"
        Me.FwiFecha.Size = New System.Drawing.Size(112, 21)
        Me.FwiFecha.TabIndex = 3
        '
        'lblFwiIDCalibracionEquipo
        '
        Me.lblFwiIDCalibracionEquipo.Location = New System.Drawing.Point(238, 36)
        Me.lblFwiIDCalibracionEquipo.Name = "lblFwiIDCalibracionEquipo"
        Me.lblFwiIDCalibracionEquipo.Size = New System.Drawing.Size(72, 13)
        Me.lblFwiIDCalibracionEquipo.TabIndex = 18
        Me.lblFwiIDCalibracionEquipo.Text = "Cód.Equipo"
        '
        'lblcFwiIDCalibracionEquipo
        '
        Me.TryDataBinding(Me.lblcFwiIDCalibracionEquipo, New System.Windows.Forms.Binding("Text", Me.FwiIDCalibracionEquipo, "DescCalibracionEquipo", True))
        Me.lblcFwiIDCalibracionEquipo.Location = New System.Drawing.Point(435, 32)
        Me.lblcFwiIDCalibracionEquipo.Name = "lblcFwiIDCalibracionEquipo"
        Me.lblcFwiIDCalibracionEquipo.Size = New System.Drawing.Size(213, 21)
        Me.lblcFwiIDCalibracionEquipo.TabIndex = 19
        '
        'FwiIDCalibracionEquipo
        '
        Me.TryDataBinding(Me.FwiIDCalibracionEquipo, New System.Windows.Forms.Binding("Text", Me, "IDCalibracionEquipo", True))
        Me.FwiIDCalibracionEquipo.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDCalibracionEquipo.EntityName = "CalibracionEquipo"
        Me.FwiIDCalibracionEquipo.Location = New System.Drawing.Point(330, 31)
        Me.FwiIDCalibracionEquipo.Name = "FwiIDCalibracionEquipo"
        Me.FwiIDCalibracionEquipo.PrimaryDataFields = "IDCalibracionEquipo"
        Me.FwiIDCalibracionEquipo.SecondaryDataFields = "IDCalibracionEquipo"
        Me.FwiIDCalibracionEquipo.Size = New System.Drawing.Size(99, 23)
        Me.FwiIDCalibracionEquipo.TabIndex = 2
        Me.FwiIDCalibracionEquipo.ViewName = "tbCalibracionEquipo"
        '
        'lblFwiDescCalibracionInforme
        '
        Me.lblFwiDescCalibracionInforme.Location = New System.Drawing.Point(10, 97)
        Me.lblFwiDescCalibracionInforme.Name = "lblFwiDescCalibracionInforme"
        Me.lblFwiDescCalibracionInforme.Size = New System.Drawing.Size(53, 13)
        Me.lblFwiDescCalibracionInforme.TabIndex = 20
        Me.lblFwiDescCalibracionInforme.Text = "Informe"
        '
        'FwiDescCalibracionInforme
        '
        Me.TryDataBinding(Me.FwiDescCalibracionInforme, New System.Windows.Forms.Binding("Text", Me, "DescCalibracionInforme", True))
        Me.FwiDescCalibracionInforme.DisabledBackColor = System.Drawing.Color.White
        Me.FwiDescCalibracionInforme.Location = New System.Drawing.Point(104, 97)
        Me.FwiDescCalibracionInforme.Multiline = True
        Me.FwiDescCalibracionInforme.Name = "FwiDescCalibracionInforme"
        Me.FwiDescCalibracionInforme.Size = New System.Drawing.Size(544, 111)
        Me.FwiDescCalibracionInforme.TabIndex = 4
        '
        'lblFwiIDCalibracionInforme
        '
        Me.lblFwiIDCalibracionInforme.Location = New System.Drawing.Point(10, 36)
        Me.lblFwiIDCalibracionInforme.Name = "lblFwiIDCalibracionInforme"
        Me.lblFwiIDCalibracionInforme.Size = New System.Drawing.Size(67, 13)
        Me.lblFwiIDCalibracionInforme.TabIndex = 21
        Me.lblFwiIDCalibracionInforme.Text = "NºInforme"
        '
        'FwiIDCalibracionInforme
        '
        Me.TryDataBinding(Me.FwiIDCalibracionInforme, New System.Windows.Forms.Binding("Text", Me, "NCalibracionInforme", True))
        Me.FwiIDCalibracionInforme.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDCalibracionInforme.Location = New System.Drawing.Point(104, 31)
        Me.FwiIDCalibracionInforme.Name = "FwiIDCalibracionInforme"
        Me.FwiIDCalibracionInforme.Size = New System.Drawing.Size(112, 23)
        Me.FwiIDCalibracionInforme.TabIndex = 1
        '
        'LbProcedimiento
        '
        Me.LbProcedimiento.Location = New System.Drawing.Point(238, 68)
        Me.LbProcedimiento.Name = "LbProcedimiento"
        Me.LbProcedimiento.Size = New System.Drawing.Size(88, 13)
        Me.LbProcedimiento.TabIndex = 22
        Me.LbProcedimiento.Text = "Procedimiento"
        '
        'lblFwiProcedimiento
        '
        Me.lblFwiProcedimiento.Location = New System.Drawing.Point(327, 62)
        Me.lblFwiProcedimiento.Name = "lblFwiProcedimiento"
        Me.lblFwiProcedimiento.Size = New System.Drawing.Size(0, 13)
        Me.lblFwiProcedimiento.TabIndex = 23
        '
        'FwiProcedimiento
        '
        Me.TryDataBinding(Me.FwiProcedimiento, New System.Windows.Forms.Binding("Text", Me.FwiIDCalibracionEquipo, "Procedimiento", True))
        Me.FwiProcedimiento.DisabledBackColor = System.Drawing.Color.White
        Me.FwiProcedimiento.Location = New System.Drawing.Point(330, 64)
        Me.FwiProcedimiento.Name = "FwiProcedimiento"
        Me.FwiProcedimiento.Size = New System.Drawing.Size(318, 21)
        Me.FwiProcedimiento.TabIndex = 0
        '
        'FwiIncertidumbre
        '
        Me.TryDataBinding(Me.FwiIncertidumbre, New System.Windows.Forms.Binding("Value", Me, "Incertidumbre", True))
        Me.FwiIncertidumbre.DecimalDigits = 4
        Me.FwiIncertidumbre.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIncertidumbre.Location = New System.Drawing.Point(104, 224)
        Me.FwiIncertidumbre.Name = "FwiIncertidumbre"
        Me.FwiIncertidumbre.Size = New System.Drawing.Size(112, 21)
        Me.FwiIncertidumbre.TabIndex = 25
        '
        'MntoCalibrInformes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 605)
        Me.EntityName = "CalibracionInforme"
        Me.Name = "MntoCalibrInformes"
        Me.NavigationFields = "NCalibracionInforme"
        Me.ViewName = "tbCalibracionInforme"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.PicCabecera.ResumeLayout(False)
        Me.PicCabecera.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
