Imports System.Resources
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Engine.TypeConverters
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.UI.Validations
Imports Cyrinex.Expertis.Engine.ViewDescriptor
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Partial Public Class MntoAgrupacionTripartita
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    Friend WithEvents pnlTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtFormador As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents clbFechaFin As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaInicio As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents txtGrupo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtNumero As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtDescAgrupacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblCodAgrupacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblNumero As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblGrupo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaInicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaFin As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFormador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTexto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTexto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents GridSesiones As Cyrinex.Expertis.Engine.UI.Grid
    Protected WithEvents cmbAño As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents btnObservaciones As Cyrinex.Expertis.Engine.UI.Button

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MntoAgrupacionTripartita))
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.btnObservaciones = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbAño = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.txtTexto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtFormador = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.clbFechaFin = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaInicio = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.txtGrupo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtNumero = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDescAgrupacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCodAgrupacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNumero = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblGrupo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaInicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaFin = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFormador = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTexto = New Cyrinex.Expertis.Engine.UI.Label
        Me.GridSesiones = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTop.SuspendLayout()
        CType(Me.GridSesiones, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'ToolBar
        '
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.Size = New System.Drawing.Size(629, 42)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.GridSesiones)
        Me.MainPanel.Controls.Add(Me.pnlTop)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(640, 306)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(648, 24)
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.btnObservaciones)
        Me.pnlTop.Controls.Add(Me.cmbAño)
        Me.pnlTop.Controls.Add(Me.txtTexto)
        Me.pnlTop.Controls.Add(Me.txtFormador)
        Me.pnlTop.Controls.Add(Me.clbFechaFin)
        Me.pnlTop.Controls.Add(Me.clbFechaInicio)
        Me.pnlTop.Controls.Add(Me.txtGrupo)
        Me.pnlTop.Controls.Add(Me.txtNumero)
        Me.pnlTop.Controls.Add(Me.txtDescAgrupacion)
        Me.pnlTop.Controls.Add(Me.lblCodAgrupacion)
        Me.pnlTop.Controls.Add(Me.lblAño)
        Me.pnlTop.Controls.Add(Me.lblNumero)
        Me.pnlTop.Controls.Add(Me.lblGrupo)
        Me.pnlTop.Controls.Add(Me.lblFechaInicio)
        Me.pnlTop.Controls.Add(Me.lblFechaFin)
        Me.pnlTop.Controls.Add(Me.lblFormador)
        Me.pnlTop.Controls.Add(Me.lblTexto)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(640, 136)
        Me.pnlTop.TabIndex = 16
        '
        'btnObservaciones
        '
        Me.btnObservaciones.ButtonStyle = Janus.Windows.EditControls.ButtonStyle.Push
        Me.btnObservaciones.Icon = CType(resources.GetObject("btnObservaciones.Icon"), System.Drawing.Icon)
        Me.btnObservaciones.Location = New System.Drawing.Point(611, 110)
        Me.btnObservaciones.Name = "btnObservaciones"
        Me.btnObservaciones.Size = New System.Drawing.Size(21, 21)
        Me.btnObservaciones.TabIndex = 9
        '
        'cmbAño
        '
        Me.cmbAño.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.TryDataBinding(Me.cmbAño, New System.Windows.Forms.Binding("Value", Me, "Año"))
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Año""><Caption>Año</Caption>" & _
            "<DataMember>Año</DataMember><Key>Año</Key><Position>0</Position></Column0></Columns>" & _
            "<GroupCondition ID="""" /></RootTable><RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle>" & _
            "</RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyle></LinkFormatStyle>" & _
            "<CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle>" & _
            "<GroupByBoxFormatStyle><PredefinedStyle>GroupByBoxFormatStyle</PredefinedStyle></GroupByBoxFormatStyle>" & _
            "<GroupByBoxInfoFormatStyle><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle>" & _
            "<GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle>" & _
            "<HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle>" & _
            "<PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle>" & _
            "<RowFormatStyle><PredefinedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle>" & _
            "<SelectedFormatStyle><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle>" & _
            "<SelectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></SelectedInactiveFormatStyle>" & _
            "<WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorderColor>125, 159, 190</FlatBorderColor>" & _
            "<ControlStyle><ButtonAppearance>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle>" & _
            "<AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible>" & _
            "<HideSelection>Highlight</HideSelection><DisplayMember>Año</DisplayMember><ValueMember>Año</ValueMember></GridEXLayoutData>"
        Me.cmbAño.DesignTimeLayout = GridEXLayout1
        Me.cmbAño.DisplayMember = "Año"
        Me.cmbAño.Location = New System.Drawing.Point(536, 34)
        Me.cmbAño.MaxLength = 4
        Me.cmbAño.Name = "cmbAño"
        Me.cmbAño.SelectedIndex = -1
        Me.cmbAño.SelectedItem = Nothing
        Me.cmbAño.Size = New System.Drawing.Size(96, 21)
        Me.cmbAño.TabIndex = 4
        Me.cmbAño.Value = Nothing
        Me.cmbAño.ValueMember = "Año"
        '
        'txtTexto
        '
        Me.TryDataBinding(Me.txtTexto, New System.Windows.Forms.Binding("Text", Me, "Texto"))
        Me.txtTexto.Location = New System.Drawing.Point(101, 110)
        Me.txtTexto.Name = "txtTexto"
        Me.txtTexto.Size = New System.Drawing.Size(507, 21)
        Me.txtTexto.TabIndex = 8
        '
        'txtFormador
        '
        Me.TryDataBinding(Me.txtFormador, New System.Windows.Forms.Binding("Text", Me, "Formador"))
        Me.txtFormador.Location = New System.Drawing.Point(101, 85)
        Me.txtFormador.Name = "txtFormador"
        Me.txtFormador.Size = New System.Drawing.Size(531, 21)
        Me.txtFormador.TabIndex = 7
        '
        'clbFechaFin
        '
        Me.TryDataBinding(Me.clbFechaFin, New System.Windows.Forms.Binding("BindableValue", Me, "FechaFin"))
        Me.clbFechaFin.Location = New System.Drawing.Point(280, 60)
        Me.clbFechaFin.Name = "clbFechaFin"
        Me.clbFechaFin.Size = New System.Drawing.Size(99, 21)
        Me.clbFechaFin.TabIndex = 6
        '
        'clbFechaInicio
        '
        Me.TryDataBinding(Me.clbFechaInicio, New System.Windows.Forms.Binding("BindableValue", Me, "FechaInicio"))
        Me.clbFechaInicio.Location = New System.Drawing.Point(101, 60)
        Me.clbFechaInicio.Name = "clbFechaInicio"
        Me.clbFechaInicio.Size = New System.Drawing.Size(99, 21)
        Me.clbFechaInicio.TabIndex = 5
        '
        'txtGrupo
        '
        Me.TryDataBinding(Me.txtGrupo, New System.Windows.Forms.Binding("Text", Me, "Grupo"))
        Me.txtGrupo.Location = New System.Drawing.Point(280, 34)
        Me.txtGrupo.Name = "txtGrupo"
        Me.txtGrupo.Size = New System.Drawing.Size(41, 21)
        Me.txtGrupo.TabIndex = 3
        '
        'txtNumero
        '
        Me.TryDataBinding(Me.txtNumero, New System.Windows.Forms.Binding("Text", Me, "Numero"))
        Me.txtNumero.Location = New System.Drawing.Point(101, 34)
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Size = New System.Drawing.Size(99, 21)
        Me.txtNumero.TabIndex = 2
        '
        'txtDescAgrupacion
        '
        Me.TryDataBinding(Me.txtDescAgrupacion, New System.Windows.Forms.Binding("Text", Me, "DescAgrupacion"))
        Me.txtDescAgrupacion.Location = New System.Drawing.Point(101, 8)
        Me.txtDescAgrupacion.Name = "txtDescAgrupacion"
        Me.txtDescAgrupacion.Size = New System.Drawing.Size(531, 21)
        Me.txtDescAgrupacion.TabIndex = 1
        '
        'lblCodAgrupacion
        '
        Me.lblCodAgrupacion.Location = New System.Drawing.Point(7, 8)
        Me.lblCodAgrupacion.Name = "lblCodAgrupacion"
        Me.lblCodAgrupacion.Size = New System.Drawing.Size(68, 17)
        Me.lblCodAgrupacion.TabIndex = 16
        Me.lblCodAgrupacion.Text = "Agrupación"
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(504, 34)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(26, 17)
        Me.lblAño.TabIndex = 19
        Me.lblAño.Text = "Año"
        '
        'lblNumero
        '
        Me.lblNumero.Location = New System.Drawing.Point(7, 34)
        Me.lblNumero.Name = "lblNumero"
        Me.lblNumero.Size = New System.Drawing.Size(49, 17)
        Me.lblNumero.TabIndex = 21
        Me.lblNumero.Text = "Número"
        '
        'lblGrupo
        '
        Me.lblGrupo.Location = New System.Drawing.Point(216, 34)
        Me.lblGrupo.Name = "lblGrupo"
        Me.lblGrupo.Size = New System.Drawing.Size(39, 17)
        Me.lblGrupo.TabIndex = 23
        Me.lblGrupo.Text = "Grupo"
        '
        'lblFechaInicio
        '
        Me.lblFechaInicio.Location = New System.Drawing.Point(7, 60)
        Me.lblFechaInicio.Name = "lblFechaInicio"
        Me.lblFechaInicio.Size = New System.Drawing.Size(72, 17)
        Me.lblFechaInicio.TabIndex = 25
        Me.lblFechaInicio.Text = "Fecha Inicio"
        '
        'lblFechaFin
        '
        Me.lblFechaFin.Location = New System.Drawing.Point(216, 60)
        Me.lblFechaFin.Name = "lblFechaFin"
        Me.lblFechaFin.Size = New System.Drawing.Size(58, 17)
        Me.lblFechaFin.TabIndex = 27
        Me.lblFechaFin.Text = "Fecha Fin"
        '
        'lblFormador
        '
        Me.lblFormador.Location = New System.Drawing.Point(7, 85)
        Me.lblFormador.Name = "lblFormador"
        Me.lblFormador.Size = New System.Drawing.Size(59, 17)
        Me.lblFormador.TabIndex = 29
        Me.lblFormador.Text = "Formador"
        '
        'lblTexto
        '
        Me.lblTexto.Location = New System.Drawing.Point(7, 110)
        Me.lblTexto.Name = "lblTexto"
        Me.lblTexto.Size = New System.Drawing.Size(87, 17)
        Me.lblTexto.TabIndex = 31
        Me.lblTexto.Text = "Observaciones"
        '
        'GridSesiones
        '
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IdAgrupacionTripartita""><Caption>IdAgrupacionTripartita</Caption>" & _
            "<DataMember>IdAgrupacionTripartita</DataMember><Key>IdAgrupacionTripartita</Key><Position>0</Position><Visible>False</Visible></Column0>" & _
            "<Column1 ID=""SesionNum""><Caption>Nº. Sesión</Caption><DataMember>SesionNum</DataMember><Key>SesionNum</Key><Position>1</Position><Width>93</Width></Column1>" & _
            "<Column2 ID=""Fecha""><Caption>Fecha</Caption><DataMember>Fecha</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString>" & _
            "<EditType>CalendarCombo</EditType><FormatString>dd/MM/yyyy</FormatString><Key>Fecha</Key><Position>2</Position><Width>87</Width></Column2>" & _
            "<Column3 ID=""Turno""><Caption>Turno</Caption><DataMember>Turno</DataMember><Key>Turno</Key><Position>3</Position><Width>88</Width></Column3>" & _
            "<Column4 ID=""Horario""><Caption>Horario</Caption><DataMember>Horario</DataMember><Key>Horario</Key><Position>4</Position><Width>252</Width></Column4>" & _
            "</Columns><GroupCondition ID="""" /><SortKeys Collection=""true""><SortKey0 ID=""SortKey0""><ColIndex>1</ColIndex></SortKey0></SortKeys></RootTable></GridEXLayoutData>"
        Me.GridSesiones.DesignTimeLayout = GridEXLayout2
        Me.GridSesiones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridSesiones.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridSesiones.EntityName = "RHAgrupacionTripartitaSesion"
        Me.GridSesiones.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridSesiones.Location = New System.Drawing.Point(0, 136)
        Me.GridSesiones.Name = "GridSesiones"
        Me.GridSesiones.PrimaryDataFields = "IdAgrupacionTripartita"
        Me.GridSesiones.SecondaryDataFields = "IdAgrupacionTripartita"
        Me.GridSesiones.Size = New System.Drawing.Size(640, 170)
        Me.GridSesiones.TabIndex = 10
        Me.GridSesiones.ViewName = "vMntoRHAgrupacionTripartitaSesion"
        '
        'MntoAgrupacionTripartita
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(648, 406)
        Me.EntityName = "RHAgrupacionTripartita"
        Me.Name = "MntoAgrupacionTripartita"
        Me.NavigationFields = "NumeroGrupo"
        Me.Text = "MntoAgrupacionTripartita"
        Me.ViewName = "vMntoRHAgrupacionTripartita"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTop.ResumeLayout(False)
        CType(Me.GridSesiones, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
