Partial Class xCalendarBase
    Inherits System.Windows.Forms.UserControl

    'Control reemplaza a Dispose para limpiar la lista de componentes.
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

    Friend WithEvents UiCommand1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand7 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand9 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand10 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand11 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand12 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand13 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand14 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuQuitarDías As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator16 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuQuitarDías1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommandManager1 As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents mnuSeleccionMultiple As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents mnuSoloLibres As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuTodos As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuModoNavegacion As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuMesaMes As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuBloqueaBloque As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuDias As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuDiaNormal As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuDiaFestivo As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuDiaVacacion As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuVer As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuUnMes As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuCuatroMeses As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuSeisMeses As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuDoceMeses As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuLimpiar As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuLimpiarDias As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuLimpiarTodo As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuQuitarSeleccion As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuSoloLibres1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuTodos1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuMesaMes1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuBloqueaBloque1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuDiaNormal1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuDiaFestivo1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuDiaVacacion1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuUnMes1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuCuatroMeses1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuSeisMeses1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuDoceMeses1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuLimpiarDias1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuLimpiarTodo1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuMenu As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents imgGoPrevious As System.Windows.Forms.PictureBox
    Friend WithEvents imgGoNext As System.Windows.Forms.PictureBox
    Friend WithEvents mnuAttributes As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuLimpiarAttributes1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuLimpiarAttributes As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuMenuSpecial As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents mnuVer2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuSeleccionMultiple1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuModoNavegacion1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuDias1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuAttributes1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuVer1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator5 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator6 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuLimpiar1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator7 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuQuitarSeleccion1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuSeleccionMultiple2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator8 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuModoNavegacion2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuSeleccionMultiple3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator9 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuModoNavegacion3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator10 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuDias2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator11 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuAttributes2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator12 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuVer3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator13 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuLimpiar2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator14 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuQuitarSeleccion2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator15 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuModoNavegacion4 As Janus.Windows.UI.CommandBars.UICommand

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.UiCommand1 = New Janus.Windows.UI.CommandBars.UICommand("mnuSeleccionMultiple")
        Me.UiCommand2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuModoNavegacion1 = New Janus.Windows.UI.CommandBars.UICommand("mnuModoNavegacion")
        Me.UiCommand4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuDias1 = New Janus.Windows.UI.CommandBars.UICommand("mnuDias")
        Me.Separator3 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.UiCommand7 = New Janus.Windows.UI.CommandBars.UICommand("mnuAttributes")
        Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.UiCommand9 = New Janus.Windows.UI.CommandBars.UICommand("mnuVer")
        Me.UiCommand10 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.UiCommand11 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.UiCommand12 = New Janus.Windows.UI.CommandBars.UICommand("mnuLimpiar")
        Me.UiCommand13 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.UiCommand14 = New Janus.Windows.UI.CommandBars.UICommand("mnuQuitarSeleccion")
        Me.UiCommandManager1 = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.mnuSeleccionMultiple = New Janus.Windows.UI.CommandBars.UICommand("mnuSeleccionMultiple")
        Me.mnuSoloLibres1 = New Janus.Windows.UI.CommandBars.UICommand("mnuSoloLibres")
        Me.mnuTodos1 = New Janus.Windows.UI.CommandBars.UICommand("mnuTodos")
        Me.mnuSoloLibres = New Janus.Windows.UI.CommandBars.UICommand("mnuSoloLibres")
        Me.mnuTodos = New Janus.Windows.UI.CommandBars.UICommand("mnuTodos")
        Me.mnuModoNavegacion = New Janus.Windows.UI.CommandBars.UICommand("mnuModoNavegacion")
        Me.mnuMesaMes1 = New Janus.Windows.UI.CommandBars.UICommand("mnuMesaMes")
        Me.mnuBloqueaBloque1 = New Janus.Windows.UI.CommandBars.UICommand("mnuBloqueaBloque")
        Me.mnuMesaMes = New Janus.Windows.UI.CommandBars.UICommand("mnuMesaMes")
        Me.mnuBloqueaBloque = New Janus.Windows.UI.CommandBars.UICommand("mnuBloqueaBloque")
        Me.mnuDias = New Janus.Windows.UI.CommandBars.UICommand("mnuDias")
        Me.mnuDiaNormal1 = New Janus.Windows.UI.CommandBars.UICommand("mnuDiaNormal")
        Me.mnuDiaFestivo1 = New Janus.Windows.UI.CommandBars.UICommand("mnuDiaFestivo")
        Me.mnuDiaVacacion1 = New Janus.Windows.UI.CommandBars.UICommand("mnuDiaVacacion")
        Me.Separator16 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuQuitarDías1 = New Janus.Windows.UI.CommandBars.UICommand("mnuQuitarDías")
        Me.mnuDiaNormal = New Janus.Windows.UI.CommandBars.UICommand("mnuDiaNormal")
        Me.mnuDiaFestivo = New Janus.Windows.UI.CommandBars.UICommand("mnuDiaFestivo")
        Me.mnuDiaVacacion = New Janus.Windows.UI.CommandBars.UICommand("mnuDiaVacacion")
        Me.mnuAttributes = New Janus.Windows.UI.CommandBars.UICommand("mnuAttributes")
        Me.mnuVer = New Janus.Windows.UI.CommandBars.UICommand("mnuVer")
        Me.mnuUnMes1 = New Janus.Windows.UI.CommandBars.UICommand("mnuUnMes")
        Me.mnuCuatroMeses1 = New Janus.Windows.UI.CommandBars.UICommand("mnuCuatroMeses")
        Me.mnuSeisMeses1 = New Janus.Windows.UI.CommandBars.UICommand("mnuSeisMeses")
        Me.mnuDoceMeses1 = New Janus.Windows.UI.CommandBars.UICommand("mnuDoceMeses")
        Me.mnuUnMes = New Janus.Windows.UI.CommandBars.UICommand("mnuUnMes")
        Me.mnuCuatroMeses = New Janus.Windows.UI.CommandBars.UICommand("mnuCuatroMeses")
        Me.mnuSeisMeses = New Janus.Windows.UI.CommandBars.UICommand("mnuSeisMeses")
        Me.mnuDoceMeses = New Janus.Windows.UI.CommandBars.UICommand("mnuDoceMeses")
        Me.mnuLimpiar = New Janus.Windows.UI.CommandBars.UICommand("mnuLimpiar")
        Me.mnuLimpiarDias1 = New Janus.Windows.UI.CommandBars.UICommand("mnuLimpiarDias")
        Me.mnuLimpiarAttributes1 = New Janus.Windows.UI.CommandBars.UICommand("mnuLimpiarAttributes")
        Me.mnuLimpiarTodo1 = New Janus.Windows.UI.CommandBars.UICommand("mnuLimpiarTodo")
        Me.mnuLimpiarDias = New Janus.Windows.UI.CommandBars.UICommand("mnuLimpiarDias")
        Me.mnuLimpiarAttributes = New Janus.Windows.UI.CommandBars.UICommand("mnuLimpiarAttributes")
        Me.mnuLimpiarTodo = New Janus.Windows.UI.CommandBars.UICommand("mnuLimpiarTodo")
        Me.mnuQuitarSeleccion = New Janus.Windows.UI.CommandBars.UICommand("mnuQuitarSeleccion")
        Me.mnuQuitarDías = New Janus.Windows.UI.CommandBars.UICommand("mnuQuitarDías")
        Me.mnuMenu = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.mnuSeleccionMultiple3 = New Janus.Windows.UI.CommandBars.UICommand("mnuSeleccionMultiple")
        Me.Separator9 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuModoNavegacion3 = New Janus.Windows.UI.CommandBars.UICommand("mnuModoNavegacion")
        Me.Separator10 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuDias2 = New Janus.Windows.UI.CommandBars.UICommand("mnuDias")
        Me.Separator11 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuAttributes2 = New Janus.Windows.UI.CommandBars.UICommand("mnuAttributes")
        Me.Separator12 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuVer3 = New Janus.Windows.UI.CommandBars.UICommand("mnuVer")
        Me.Separator13 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuLimpiar2 = New Janus.Windows.UI.CommandBars.UICommand("mnuLimpiar")
        Me.Separator14 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuQuitarSeleccion2 = New Janus.Windows.UI.CommandBars.UICommand("mnuQuitarSeleccion")
        Me.mnuMenuSpecial = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.mnuModoNavegacion4 = New Janus.Windows.UI.CommandBars.UICommand("mnuModoNavegacion")
        Me.Separator15 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuVer2 = New Janus.Windows.UI.CommandBars.UICommand("mnuVer")
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.imgGoPrevious = New System.Windows.Forms.PictureBox
        Me.imgGoNext = New System.Windows.Forms.PictureBox
        Me.mnuSeleccionMultiple2 = New Janus.Windows.UI.CommandBars.UICommand("mnuSeleccionMultiple")
        Me.Separator8 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuModoNavegacion2 = New Janus.Windows.UI.CommandBars.UICommand("mnuModoNavegacion")
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mnuMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mnuMenuSpecial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgGoPrevious, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgGoNext, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UiCommand1
        '
        Me.UiCommand1.Key = "mnuSeleccionMultiple"
        Me.UiCommand1.Name = "UiCommand1"
        '
        'UiCommand2
        '
        Me.UiCommand2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.UiCommand2.Key = "Separator"
        Me.UiCommand2.Name = "UiCommand2"
        '
        'mnuModoNavegacion1
        '
        Me.mnuModoNavegacion1.Key = "mnuModoNavegacion"
        Me.mnuModoNavegacion1.Name = "mnuModoNavegacion1"
        '
        'UiCommand4
        '
        Me.UiCommand4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.UiCommand4.Key = "Separator"
        Me.UiCommand4.Name = "UiCommand4"
        '
        'mnuDias1
        '
        Me.mnuDias1.Key = "mnuDias"
        Me.mnuDias1.Name = "mnuDias1"
        '
        'Separator3
        '
        Me.Separator3.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator3.Key = "Separator"
        Me.Separator3.Name = "Separator3"
        '
        'UiCommand7
        '
        Me.UiCommand7.Key = "mnuAttributes"
        Me.UiCommand7.Name = "UiCommand7"
        '
        'Separator4
        '
        Me.Separator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator4.Key = "Separator"
        Me.Separator4.Name = "Separator4"
        '
        'UiCommand9
        '
        Me.UiCommand9.Key = "mnuVer"
        Me.UiCommand9.Name = "UiCommand9"
        '
        'UiCommand10
        '
        Me.UiCommand10.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.UiCommand10.Key = "Separator"
        Me.UiCommand10.Name = "UiCommand10"
        '
        'UiCommand11
        '
        Me.UiCommand11.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.UiCommand11.Key = "Separator"
        Me.UiCommand11.Name = "UiCommand11"
        '
        'UiCommand12
        '
        Me.UiCommand12.Key = "mnuLimpiar"
        Me.UiCommand12.Name = "UiCommand12"
        '
        'UiCommand13
        '
        Me.UiCommand13.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.UiCommand13.Key = "Separator"
        Me.UiCommand13.Name = "UiCommand13"
        '
        'UiCommand14
        '
        Me.UiCommand14.Key = "mnuQuitarSeleccion"
        Me.UiCommand14.Name = "UiCommand14"
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.BottomRebar = Me.BottomRebar1
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuSeleccionMultiple, Me.mnuSoloLibres, Me.mnuTodos, Me.mnuModoNavegacion, Me.mnuMesaMes, Me.mnuBloqueaBloque, Me.mnuDias, Me.mnuDiaNormal, Me.mnuDiaFestivo, Me.mnuDiaVacacion, Me.mnuAttributes, Me.mnuVer, Me.mnuUnMes, Me.mnuCuatroMeses, Me.mnuSeisMeses, Me.mnuDoceMeses, Me.mnuLimpiar, Me.mnuLimpiarDias, Me.mnuLimpiarAttributes, Me.mnuLimpiarTodo, Me.mnuQuitarSeleccion, Me.mnuQuitarDías})
        Me.UiCommandManager1.ContainerControl = Me
        Me.UiCommandManager1.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.mnuMenu, Me.mnuMenuSpecial})
        Me.UiCommandManager1.Id = New System.Guid("ce6ca796-73df-47fd-8c05-f8e77d1d6d60")
        Me.UiCommandManager1.LeftRebar = Me.LeftRebar1
        Me.UiCommandManager1.RightRebar = Me.RightRebar1
        Me.UiCommandManager1.TopRebar = Me.TopRebar1
        '
        'BottomRebar1
        '
        Me.BottomRebar1.CommandManager = Me.UiCommandManager1
        Me.BottomRebar1.Dock = System.Windows.Forms.DockStyle.Bottom
        CType(Me.BottomRebar1, System.Windows.Forms.Control).Location = New System.Drawing.Point(0, 0)
        CType(Me.BottomRebar1, System.Windows.Forms.Control).Name = "BottomRebar1"
        Me.BottomRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'mnuSeleccionMultiple
        '
        Me.mnuSeleccionMultiple.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuSoloLibres1, Me.mnuTodos1})
        Me.mnuSeleccionMultiple.Key = "mnuSeleccionMultiple"
        Me.mnuSeleccionMultiple.Name = "mnuSeleccionMultiple"
        Me.mnuSeleccionMultiple.Text = "Selección Multiple"
        '
        'mnuSoloLibres1
        '
        Me.mnuSoloLibres1.Key = "mnuSoloLibres"
        Me.mnuSoloLibres1.Name = "mnuSoloLibres1"
        '
        'mnuTodos1
        '
        Me.mnuTodos1.Key = "mnuTodos"
        Me.mnuTodos1.Name = "mnuTodos1"
        '
        'mnuSoloLibres
        '
        Me.mnuSoloLibres.Key = "mnuSoloLibres"
        Me.mnuSoloLibres.Name = "mnuSoloLibres"
        Me.mnuSoloLibres.Text = "Solo Libres"
        '
        'mnuTodos
        '
        Me.mnuTodos.Key = "mnuTodos"
        Me.mnuTodos.Name = "mnuTodos"
        Me.mnuTodos.Text = "Todos"
        '
        'mnuModoNavegacion
        '
        Me.mnuModoNavegacion.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuMesaMes1, Me.mnuBloqueaBloque1})
        Me.mnuModoNavegacion.Key = "mnuModoNavegacion"
        Me.mnuModoNavegacion.Name = "mnuModoNavegacion"
        Me.mnuModoNavegacion.Text = "Modo Navegación"
        '
        'mnuMesaMes1
        '
        Me.mnuMesaMes1.Key = "mnuMesaMes"
        Me.mnuMesaMes1.Name = "mnuMesaMes1"
        '
        'mnuBloqueaBloque1
        '
        Me.mnuBloqueaBloque1.Key = "mnuBloqueaBloque"
        Me.mnuBloqueaBloque1.Name = "mnuBloqueaBloque1"
        '
        'mnuMesaMes
        '
        Me.mnuMesaMes.Key = "mnuMesaMes"
        Me.mnuMesaMes.Name = "mnuMesaMes"
        Me.mnuMesaMes.Text = "Mes a Mes"
        '
        'mnuBloqueaBloque
        '
        Me.mnuBloqueaBloque.Checked = Janus.Windows.UI.InheritableBoolean.True
        Me.mnuBloqueaBloque.Key = "mnuBloqueaBloque"
        Me.mnuBloqueaBloque.Name = "mnuBloqueaBloque"
        Me.mnuBloqueaBloque.Text = "Bloque a Bloque"
        '
        'mnuDias
        '
        Me.mnuDias.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuDiaNormal1, Me.mnuDiaFestivo1, Me.mnuDiaVacacion1, Me.Separator16, Me.mnuQuitarDías1})
        Me.mnuDias.Key = "mnuDias"
        Me.mnuDias.Name = "mnuDias"
        Me.mnuDias.Text = "Días"
        '
        'mnuDiaNormal1
        '
        Me.mnuDiaNormal1.Key = "mnuDiaNormal"
        Me.mnuDiaNormal1.Name = "mnuDiaNormal1"
        Me.mnuDiaNormal1.Text = "Laborable"
        '
        'mnuDiaFestivo1
        '
        Me.mnuDiaFestivo1.Key = "mnuDiaFestivo"
        Me.mnuDiaFestivo1.Name = "mnuDiaFestivo1"
        '
        'mnuDiaVacacion1
        '
        Me.mnuDiaVacacion1.Key = "mnuDiaVacacion"
        Me.mnuDiaVacacion1.Name = "mnuDiaVacacion1"
        '
        'Separator16
        '
        Me.Separator16.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator16.Key = "Separator"
        Me.Separator16.Name = "Separator16"
        '
        'mnuQuitarDías1
        '
        Me.mnuQuitarDías1.Key = "mnuQuitarDías"
        Me.mnuQuitarDías1.Name = "mnuQuitarDías1"
        '
        'mnuDiaNormal
        '
        Me.mnuDiaNormal.Key = "mnuDiaNormal"
        Me.mnuDiaNormal.Name = "mnuDiaNormal"
        Me.mnuDiaNormal.Text = "Laborable"
        '
        'mnuDiaFestivo
        '
        Me.mnuDiaFestivo.Key = "mnuDiaFestivo"
        Me.mnuDiaFestivo.Name = "mnuDiaFestivo"
        Me.mnuDiaFestivo.Text = "Festivo"
        '
        'mnuDiaVacacion
        '
        Me.mnuDiaVacacion.Key = "mnuDiaVacacion"
        Me.mnuDiaVacacion.Name = "mnuDiaVacacion"
        Me.mnuDiaVacacion.Text = "Vacación"
        '
        'mnuAttributes
        '
        Me.mnuAttributes.Key = "mnuAttributes"
        Me.mnuAttributes.Name = "mnuAttributes"
        Me.mnuAttributes.Text = "Turnos"
        '
        'mnuVer
        '
        Me.mnuVer.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuUnMes1, Me.mnuCuatroMeses1, Me.mnuSeisMeses1, Me.mnuDoceMeses1})
        Me.mnuVer.Key = "mnuVer"
        Me.mnuVer.Name = "mnuVer"
        Me.mnuVer.Text = "Ver"
        '
        'mnuUnMes1
        '
        Me.mnuUnMes1.Key = "mnuUnMes"
        Me.mnuUnMes1.Name = "mnuUnMes1"
        '
        'mnuCuatroMeses1
        '
        Me.mnuCuatroMeses1.Key = "mnuCuatroMeses"
        Me.mnuCuatroMeses1.Name = "mnuCuatroMeses1"
        '
        'mnuSeisMeses1
        '
        Me.mnuSeisMeses1.Key = "mnuSeisMeses"
        Me.mnuSeisMeses1.Name = "mnuSeisMeses1"
        '
        'mnuDoceMeses1
        '
        Me.mnuDoceMeses1.Key = "mnuDoceMeses"
        Me.mnuDoceMeses1.Name = "mnuDoceMeses1"
        '
        'mnuUnMes
        '
        Me.mnuUnMes.Key = "mnuUnMes"
        Me.mnuUnMes.Name = "mnuUnMes"
        Me.mnuUnMes.Text = "1 Mes"
        '
        'mnuCuatroMeses
        '
        Me.mnuCuatroMeses.Key = "mnuCuatroMeses"
        Me.mnuCuatroMeses.Name = "mnuCuatroMeses"
        Me.mnuCuatroMeses.Text = "4 Meses"
        '
        'mnuSeisMeses
        '
        Me.mnuSeisMeses.Key = "mnuSeisMeses"
        Me.mnuSeisMeses.Name = "mnuSeisMeses"
        Me.mnuSeisMeses.Text = "6 Meses"
        '
        'mnuDoceMeses
        '
        Me.mnuDoceMeses.Key = "mnuDoceMeses"
        Me.mnuDoceMeses.Name = "mnuDoceMeses"
        Me.mnuDoceMeses.Text = "12 Meses"
        '
        'mnuLimpiar
        '
        Me.mnuLimpiar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuLimpiarDias1, Me.mnuLimpiarAttributes1, Me.mnuLimpiarTodo1})
        Me.mnuLimpiar.Key = "mnuLimpiar"
        Me.mnuLimpiar.Name = "mnuLimpiar"
        Me.mnuLimpiar.Text = "Limpiar"
        '
        'mnuLimpiarDias1
        '
        Me.mnuLimpiarDias1.Key = "mnuLimpiarDias"
        Me.mnuLimpiarDias1.Name = "mnuLimpiarDias1"
        '
        'mnuLimpiarAttributes1
        '
        Me.mnuLimpiarAttributes1.Key = "mnuLimpiarAttributes"
        Me.mnuLimpiarAttributes1.Name = "mnuLimpiarAttributes1"
        '
        'mnuLimpiarTodo1
        '
        Me.mnuLimpiarTodo1.Key = "mnuLimpiarTodo"
        Me.mnuLimpiarTodo1.Name = "mnuLimpiarTodo1"
        '
        'mnuLimpiarDias
        '
        Me.mnuLimpiarDias.Key = "mnuLimpiarDias"
        Me.mnuLimpiarDias.Name = "mnuLimpiarDias"
        Me.mnuLimpiarDias.Text = "Días"
        '
        'mnuLimpiarAttributes
        '
        Me.mnuLimpiarAttributes.Key = "mnuLimpiarAttributes"
        Me.mnuLimpiarAttributes.Name = "mnuLimpiarAttributes"
        Me.mnuLimpiarAttributes.Text = "Attributes"
        '
        'mnuLimpiarTodo
        '
        Me.mnuLimpiarTodo.Key = "mnuLimpiarTodo"
        Me.mnuLimpiarTodo.Name = "mnuLimpiarTodo"
        Me.mnuLimpiarTodo.Text = "Todo"
        '
        'mnuQuitarSeleccion
        '
        Me.mnuQuitarSeleccion.Key = "mnuQuitarSeleccion"
        Me.mnuQuitarSeleccion.Name = "mnuQuitarSeleccion"
        Me.mnuQuitarSeleccion.Text = "Quitar Selección"
        '
        'mnuQuitarDías
        '
        Me.mnuQuitarDías.Key = "mnuQuitarDías"
        Me.mnuQuitarDías.Name = "mnuQuitarDías"
        Me.mnuQuitarDías.Text = "Quitar Días"
        '
        'mnuMenu
        '
        Me.mnuMenu.CommandManager = Me.UiCommandManager1
        Me.mnuMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuSeleccionMultiple3, Me.Separator9, Me.mnuModoNavegacion3, Me.Separator10, Me.mnuDias2, Me.Separator11, Me.mnuAttributes2, Me.Separator12, Me.mnuVer3, Me.Separator13, Me.mnuLimpiar2, Me.Separator14, Me.mnuQuitarSeleccion2})
        Me.mnuMenu.Key = "mnuMenu"
        '
        'mnuSeleccionMultiple3
        '
        Me.mnuSeleccionMultiple3.Key = "mnuSeleccionMultiple"
        Me.mnuSeleccionMultiple3.Name = "mnuSeleccionMultiple3"
        '
        'Separator9
        '
        Me.Separator9.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator9.Key = "Separator"
        Me.Separator9.Name = "Separator9"
        '
        'mnuModoNavegacion3
        '
        Me.mnuModoNavegacion3.Key = "mnuModoNavegacion"
        Me.mnuModoNavegacion3.Name = "mnuModoNavegacion3"
        '
        'Separator10
        '
        Me.Separator10.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator10.Key = "Separator"
        Me.Separator10.Name = "Separator10"
        '
        'mnuDias2
        '
        Me.mnuDias2.Key = "mnuDias"
        Me.mnuDias2.Name = "mnuDias2"
        '
        'Separator11
        '
        Me.Separator11.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator11.Key = "Separator"
        Me.Separator11.Name = "Separator11"
        '
        'mnuAttributes2
        '
        Me.mnuAttributes2.Key = "mnuAttributes"
        Me.mnuAttributes2.Name = "mnuAttributes2"
        '
        'Separator12
        '
        Me.Separator12.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator12.Key = "Separator"
        Me.Separator12.Name = "Separator12"
        '
        'mnuVer3
        '
        Me.mnuVer3.Key = "mnuVer"
        Me.mnuVer3.Name = "mnuVer3"
        '
        'Separator13
        '
        Me.Separator13.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator13.Key = "Separator"
        Me.Separator13.Name = "Separator13"
        '
        'mnuLimpiar2
        '
        Me.mnuLimpiar2.Key = "mnuLimpiar"
        Me.mnuLimpiar2.Name = "mnuLimpiar2"
        '
        'Separator14
        '
        Me.Separator14.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator14.Key = "Separator"
        Me.Separator14.Name = "Separator14"
        '
        'mnuQuitarSeleccion2
        '
        Me.mnuQuitarSeleccion2.Key = "mnuQuitarSeleccion"
        Me.mnuQuitarSeleccion2.Name = "mnuQuitarSeleccion2"
        '
        'mnuMenuSpecial
        '
        Me.mnuMenuSpecial.CommandManager = Me.UiCommandManager1
        Me.mnuMenuSpecial.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuModoNavegacion4, Me.Separator15, Me.mnuVer2})
        Me.mnuMenuSpecial.Key = "mnuMenuSpecial"
        '
        'mnuModoNavegacion4
        '
        Me.mnuModoNavegacion4.Key = "mnuModoNavegacion"
        Me.mnuModoNavegacion4.Name = "mnuModoNavegacion4"
        '
        'Separator15
        '
        Me.Separator15.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator15.Key = "Separator"
        Me.Separator15.Name = "Separator15"
        '
        'mnuVer2
        '
        Me.mnuVer2.Key = "mnuVer"
        Me.mnuVer2.Name = "mnuVer2"
        '
        'LeftRebar1
        '
        Me.LeftRebar1.CommandManager = Me.UiCommandManager1
        Me.LeftRebar1.Dock = System.Windows.Forms.DockStyle.Left
        CType(Me.LeftRebar1, System.Windows.Forms.Control).Location = New System.Drawing.Point(0, 0)
        CType(Me.LeftRebar1, System.Windows.Forms.Control).Name = "LeftRebar1"
        Me.LeftRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'RightRebar1
        '
        Me.RightRebar1.CommandManager = Me.UiCommandManager1
        Me.RightRebar1.Dock = System.Windows.Forms.DockStyle.Right
        CType(Me.RightRebar1, System.Windows.Forms.Control).Location = New System.Drawing.Point(0, 0)
        CType(Me.RightRebar1, System.Windows.Forms.Control).Name = "RightRebar1"
        Me.RightRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'TopRebar1
        '
        Me.TopRebar1.CommandManager = Me.UiCommandManager1
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        CType(Me.TopRebar1, System.Windows.Forms.Control).Location = New System.Drawing.Point(0, 0)
        CType(Me.TopRebar1, System.Windows.Forms.Control).Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(592, 0)
        '
        'imgGoPrevious
        '
        Me.imgGoPrevious.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgGoPrevious.Location = New System.Drawing.Point(24, 8)
        Me.imgGoPrevious.Name = "imgGoPrevious"
        Me.imgGoPrevious.Size = New System.Drawing.Size(16, 16)
        Me.imgGoPrevious.TabIndex = 2
        Me.imgGoPrevious.TabStop = False
        '
        'imgGoNext
        '
        Me.imgGoNext.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgGoNext.Location = New System.Drawing.Point(552, 16)
        Me.imgGoNext.Name = "imgGoNext"
        Me.imgGoNext.Size = New System.Drawing.Size(16, 16)
        Me.imgGoNext.TabIndex = 3
        Me.imgGoNext.TabStop = False
        '
        'mnuSeleccionMultiple2
        '
        Me.mnuSeleccionMultiple2.Key = "mnuSeleccionMultiple"
        Me.mnuSeleccionMultiple2.Name = "mnuSeleccionMultiple2"
        '
        'Separator8
        '
        Me.Separator8.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator8.Key = "Separator"
        Me.Separator8.Name = "Separator8"
        '
        'mnuModoNavegacion2
        '
        Me.mnuModoNavegacion2.Key = "mnuModoNavegacion"
        Me.mnuModoNavegacion2.Name = "mnuModoNavegacion2"
        '
        'xCalendarBase
        '
        Me.Controls.Add(Me.imgGoNext)
        Me.Controls.Add(Me.imgGoPrevious)
        Me.Controls.Add(Me.TopRebar1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Name = "xCalendarBase"
        Me.Size = New System.Drawing.Size(592, 464)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mnuMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mnuMenuSpecial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgGoPrevious, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgGoNext, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
