Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Engine.DA
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Session
Imports Cyrinex.Expertis.Engine.Enumerados

Public Class frmMain

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub


    ''' <summary>
    ''' Shared state for all workflows. Row 0 holds the current operator, centre, order, dates and
    ''' quantities.
    ''' </summary>
    Private mdtOFControl As DataTable = Nothing
    Private mdtOFControlRechazo As DataTable = Nothing
    Private mdtIncidenciasInterna As DataTable = Nothing

    Private mudtMenuOperario As udtMenu
    Private mudtMenuCentro As udtMenu
    Private mudtMenuOF As udtMenu
    ''' <summary>
    ''' Buttons of the menu currently built; disposed and rebuilt on each ShowMenu.
    ''' </summary>
    Private mBotones() As Boton
    ''' <summary>
    ''' Replaced by each workflow. While it is Running, ShowMenu opens no menu.
    ''' </summary>
    Private mActionList As ActionList

    ''' <summary>
    ''' Values are grouped by menu in thousands (1000 operator, 2000 centre, 3000 order) and travel
    ''' as the Integer Tag of each menu button.
    ''' </summary>
    Private Enum enumMenuOptions
        OprCambiar = 1000
        OprInicio = 1001
        OprFin = 1002
        OprFichaje = 1003
        OprSalir = 1004
        CtrCambiar = 2000
        CtrVerCola = 2001
        CtrInicioParada = 2002
        CtrFinParada = 2003
        CtrParada = 2004
        CtrEstadistica = 2005
        CtrSalir = 2006
        OFCambiar = 3000
        OFIncidencia = 3001
        OFRechazo = 3002
        OFSalir = 3003
    End Enum

    ''' <summary>
    ''' Menu definition: lngNOptions is how many buttons ShowMenu builds, read from Options starting
    ''' at index 0.
    ''' </summary>
    Private Structure udtMenu
        Dim lngNOptions As Integer
        Dim Options() As udtMenuOption
    End Structure
    Private Structure udtMenuOption
        Dim strCaption As String
        Dim lngOption As Integer
    End Structure

#Region " Eventos Formulario "

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Skips icon, menu and data loading when hosted in the designer.
        If Not Me.DesignMode Then
            Me.Icon = Cyrinex.Expertis.Engine.UI.Resources.ExpertisIcon
            LoadMenu()
            Dim obj As New OFControl
            ' Every workflow reads and writes row 0 of this table, so AddNewForm must return a
            ' table with at least one row before any menu option is chosen.
            mdtOFControl = obj.AddNewForm()
        End If

    End Sub

    ''' <summary>
    ''' The session ends when the main form is disposed.
    ''' </summary>
    Private Sub frmMain_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Me.CerrarAutentificacion()
    End Sub

    ''' <summary>
    ''' Menu buttons are placed from panel bounds taken when the menu is shown, so any resize hides
    ''' the menu rather than leave it misplaced.
    ''' </summary>
    Private Sub frmMain_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        HideMenu()
    End Sub

    ''' <summary>
    ''' Tapping the form background dismisses the menu.
    ''' </summary>
    Private Sub frmMain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        HideMenu()
    End Sub

#End Region


    ''' <summary>
    ''' Tapping the menu background, outside any button, dismisses it.
    ''' </summary>
    Private Sub pnlMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlMenu.Click
        HideMenu()
    End Sub

    Private Sub btnMenu_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs)
        Dim btn As Boton = Sender
        Dim lngOption As Integer

        ' The menu closes before the option runs, so it is never left open over the first step.
        HideMenu()

        ' Len of a Nothing Tag is 0, so buttons carrying no option are ignored.
        If Len(btn.Tag) Then
            'Controlo el posible error de que el Tag sea una cadena
            '(podría ocurrir que se refrescara el menú y si lo capturamos dejaría de funcionar la aplicación).
            If Integer.TryParse(CStr(btn.Tag), lngOption) Then 'Se asigna el valor, si hay error sale de la rutina sin asignarlo.
                Try
                    ProcessMenuOption(lngOption)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If
    End Sub

    Private Sub pnlOperario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlOperario.Click
        ShowMenu(Me.pnlOperario, mudtMenuOperario)
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ShowMenu(Me.pnlOperario, mudtMenuOperario)
    End Sub

    Private Sub btnOperario_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles btnOperario.Click
        ShowMenu(Me.pnlOperario, mudtMenuOperario)
    End Sub

    Private Sub lblOperario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOperario.Click
        ShowMenu(Me.pnlOperario, mudtMenuOperario)
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ShowMenu(Me.pnlMaquina, mudtMenuCentro)
    End Sub

    Private Sub lblMaquina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMaquina.Click
        ShowMenu(Me.pnlMaquina, mudtMenuCentro)
    End Sub

    Private Sub btnMaquina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMaquina.Click
        ShowMenu(Me.pnlMaquina, mudtMenuCentro)
    End Sub

    Private Sub pnlMaquina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlMaquina.Click
        ShowMenu(Me.pnlMaquina, mudtMenuCentro)
    End Sub


    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        ShowMenu(Me.pnlOF, mudtMenuOF)
    End Sub

    Private Sub lblOrden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOrden.Click
        ShowMenu(Me.pnlOF, mudtMenuOF)
    End Sub

    Private Sub btnOrden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOrden.Click
        ShowMenu(Me.pnlOF, mudtMenuOF)
    End Sub

    Private Sub pnlOF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlOF.Click
        ShowMenu(Me.pnlOF, mudtMenuOF)
    End Sub

    ''' <summary>
    ''' Public so code holding this form, as each action added with Me does, can read and replace
    ''' the shared tables.
    ''' </summary>
    Public Property dtOFControl() As DataTable
        Get
            Return mdtOFControl
        End Get
        Set(ByVal Value As DataTable)
            mdtOFControl = Value
        End Set
    End Property

    Public Property dtOFControlRechazo() As DataTable
        Get
            Return mdtOFControlRechazo
        End Get
        Set(ByVal Value As DataTable)
            mdtOFControlRechazo = Value
        End Set
    End Property

    Public Property dtIncidenciasInterna() As DataTable
        Get
            Return mdtIncidenciasInterna
        End Get
        Set(ByVal Value As DataTable)
            mdtIncidenciasInterna = Value
        End Set
    End Property

#Region " Privadas "

    Private Sub CerrarAutentificacion()
        ' se ha eliminado el manejo de las propiedades del formpadrencet
        ' y se ha sustituido por el metodo estático CloseSession de lornezo app
        ExpertisApp.CloseSession()

    End Sub

#Region " Menus "

    Private Sub LoadMenu()

        'Cargar formato de los Menús 

        'Menú del Operario.
        '-------------------
        With mudtMenuOperario
            .lngNOptions = 5 'Controla el número de opciones que tiene el menú.
            ' ReDim takes the upper bound, so this makes lngNOptions + 1 slots; only indices 0 to
            ' lngNOptions - 1 are filled and ShowMenu reads no further, so the last slot stays
            ' empty.
            ReDim .Options(.lngNOptions)
            .Options(0).lngOption = enumMenuOptions.OprCambiar
            .Options(0).strCaption = "Otro Operario"
            .Options(1).lngOption = enumMenuOptions.OprInicio
            .Options(1).strCaption = "Inicio Operación"
            .Options(2).lngOption = enumMenuOptions.OprFin
            .Options(2).strCaption = "Fin Operación"
            .Options(3).lngOption = enumMenuOptions.OprFichaje
            .Options(3).strCaption = "Fichaje Completo"
            .Options(4).lngOption = enumMenuOptions.OprSalir
            .Options(4).strCaption = "Salida Operario"
        End With


        'Menú del Centro.
        '-----------------
        With mudtMenuCentro
            ' Six buttons, indices 0 to 5; CtrEstadistica has no entry here, so it is never
            ' offered on screen.
            .lngNOptions = 6 'Controla el número de opciones que tiene el menú.
            ReDim .Options(.lngNOptions)
            .Options(0).lngOption = enumMenuOptions.CtrCambiar
            .Options(0).strCaption = "Otra Máquina"
            .Options(1).lngOption = enumMenuOptions.CtrVerCola
            .Options(1).strCaption = "Cola Trabajos"
            .Options(2).lngOption = enumMenuOptions.CtrInicioParada
            .Options(2).strCaption = "Inicio Parada"
            .Options(3).lngOption = enumMenuOptions.CtrFinParada
            .Options(3).strCaption = "Fin Parada"
            .Options(4).lngOption = enumMenuOptions.CtrParada
            .Options(4).strCaption = "Fichaje Parada"
            .Options(5).lngOption = enumMenuOptions.CtrSalir
            .Options(5).strCaption = "Salida Máquina"
        End With

        'Menú de la Orden.
        '------------------
        With mudtMenuOF
            .lngNOptions = 4 'Controla el número de opciones que tiene el menú.
            ReDim .Options(.lngNOptions)
            .Options(0).lngOption = enumMenuOptions.OFCambiar
            .Options(0).strCaption = "Otra Orden"
            .Options(1).lngOption = enumMenuOptions.OFIncidencia
            .Options(1).strCaption = "Incidencia"
            .Options(2).lngOption = enumMenuOptions.OFRechazo
            .Options(2).strCaption = "Rechazo"
            .Options(3).lngOption = enumMenuOptions.OFSalir
            .Options(3).strCaption = "Salida Orden"
        End With

    End Sub

    ''' <summary>
    ''' Builds a vertical column of buttons for udtMenu under objPanel, inside pnlMenu. Tapping the
    ''' same panel again rebuilds the menu instead of toggling it off.
    ''' </summary>
    Private Sub ShowMenu(ByVal objPanel As Cyrinex.Expertis.Engine.UI.Panel, ByRef udtMenu As udtMenu)
        Dim intLeft As Integer
        Dim intHeight As Integer
        Dim intWidth As Integer
        Dim I As Integer
        Dim objBtn As Boton
        Dim intBtnHeight As Integer

        intLeft = objPanel.Left
        intHeight = objPanel.Height
        intWidth = objPanel.Width
        ' Every menu button takes the height of btnOperario, whichever panel was tapped.
        intBtnHeight = btnOperario.Height

        'Ocultar el menú si ya está visible.
        HideMenu()

        ' HideMenu has already run, so a tap while an action list is running closes any open menu
        ' and shows nothing new. This keeps a second workflow from replacing mActionList mid-run.
        If Not mActionList Is Nothing AndAlso mActionList.Running Then
            'Si se está ejecutando alguna acción, no se permite poner menú.
            Exit Sub
        End If

        'Borrar los botones ya existentes.
        '----------------------------------
        If Not mBotones Is Nothing Then
            For I = 0 To mBotones.Length - 1
                Me.Controls.Remove(mBotones(I))
                mBotones(I).Dispose()
            Next
        End If

        'Crear los botones.
        '-------------------
        ReDim mBotones(udtMenu.lngNOptions - 1)
        ' One button per option. lngNOptions must be at least 1: a zero count leaves mBotones
        ' empty, and the panel sizing below reads mBotones(0).
        For I = 0 To mBotones.Length - 1
            objBtn = New Boton()
            objBtn.Caption = udtMenu.Options(I).strCaption
            objBtn.Tag = udtMenu.Options(I).lngOption
            objBtn.SetBounds(intLeft, I * (intBtnHeight + 4) _
                                   , intWidth, intBtnHeight)
            objBtn.Visible = True
            AddHandler objBtn.Click, AddressOf Me.btnMenu_Click
            mBotones.SetValue(objBtn, I)
            Me.pnlMenu.Controls.Add(objBtn)
        Next

        'Mostrar el Menú.
        '-----------------
        'Comprobación previa: el menú no debe sobrepasar al panel inferior
        '(la mala resolución de la TS-77X está muy limitada).
        'Si fuera posible bajar el menú hacia abajo (de momento no se puede), 
        'funcionaría al pulsar más en un Panel o en un Label, etc.
        Me.pnlMenu.SetBounds(
                    Me.pnlMenu.Left, _
                    Me.pnlTop.Height, _
                    Me.pnlMenu.Width, _
                    (mBotones(0).Height + 4) * udtMenu.lngNOptions _
                                        )


        ' pnlMenu has just been placed right under pnlTop (top 120) and made (64 + 4) *
        ' lngNOptions high. For the operator menu that is 5 * 68 = 340. Bringing it to the front
        ' keeps it above the sibling controls.
        Me.pnlMenu.BringToFront()
        Me.pnlMenu.Visible = True

    End Sub

    ''' <summary>
    ''' lngOption comes from a button Tag set in ShowMenu. A value matching no Case does nothing
    ''' beyond the reset.
    ''' </summary>
    Private Sub ProcessMenuOption(ByVal lngOption As enumMenuOptions)

        'Limpiar variables
        ReSetEstado()

        ' ReSetEstado has already cleared dates, quantities, incidence and the reject and
        ' incidence tables for every option, Salir included. No workflow inherits values from the
        ' previous one, while the operator, centre and order IDs survive.
        Select Case lngOption

            ' ********************************************************************************
            ' ***  OPERARIO
            ' ********************************************************************************
            Case enumMenuOptions.OprCambiar
                Me.ActOperarioSeleccionar()
            Case enumMenuOptions.OprInicio
                Me.ActOperarioInicio()
            Case enumMenuOptions.OprFin
                Me.ActOperarioFin()
            Case enumMenuOptions.OprFichaje
                Me.ActOperarioFichaje()
            Case enumMenuOptions.OprSalir
                Me.ReSetOperario()

                ' ********************************************************************************
                ' ***  CENTRO DE TRABAJO
                ' ********************************************************************************
            Case enumMenuOptions.CtrCambiar
                Me.CentroSeleccionar()
            Case enumMenuOptions.CtrVerCola
                Me.ActCentroVerCola()
            Case enumMenuOptions.CtrInicioParada
                Me.ActCentroInicioParada()
            Case enumMenuOptions.CtrFinParada
                Me.ActCentroFinParada()
            Case enumMenuOptions.CtrParada
                Me.ActCentroParada()
            Case enumMenuOptions.CtrEstadistica
                Me.ActCentroEstadistica()
            Case enumMenuOptions.CtrSalir
                Me.ReSetCentro()

                ' ********************************************************************************
                ' ***  ORDEN DE FABRICACION
                ' ********************************************************************************
            Case enumMenuOptions.OFCambiar
                Me.SeleccionarOrden()
            Case enumMenuOptions.OFIncidencia
                Me.ActOrdenIncidencia()
            Case enumMenuOptions.OFRechazo
                Me.ActOrdenRechazo()
            Case enumMenuOptions.OFSalir
                Me.ReSetOrden()

        End Select

    End Sub

    ''' <summary>
    ''' Clears only the per-record fields of row 0 and drops the reject and internal incidence
    ''' tables; the selected operator, centre and order stay. Needs mdtOFControl loaded with at
    ''' least one row, which Load does.
    ''' </summary>
    Public Sub ReSetEstado()

        mdtOFControl.Rows(0)("FechaInicio") = DBNull.Value
        mdtOFControl.Rows(0)("HoraInicio") = DBNull.Value
        mdtOFControl.Rows(0)("FechaFin") = DBNull.Value
        mdtOFControl.Rows(0)("HoraFin") = DBNull.Value
        mdtOFControl.Rows(0)("QBuena") = 0
        mdtOFControl.Rows(0)("QBuenaUdProduccion") = 0
        mdtOFControl.Rows(0)("QRechazada") = 0
        mdtOFControl.Rows(0)("QRechazadaUdProduccion") = 0
        mdtOFControl.Rows(0)("IDIncidencia") = String.Empty

        mdtOFControlRechazo = Nothing
        mdtIncidenciasInterna = Nothing

    End Sub

#Region " ***  OPERARIO "

    Private Sub ActOperarioSeleccionar()

        mActionList = New ActionList
        mActionList.AddAction(New frmSelOperario, Me)
        mActionList.Run()

    End Sub

    ''' <summary>
    ''' Start workflow: any missing operator, centre or order, then start date and time, with
    ''' GuardarInicio queued last after every value it needs.
    ''' </summary>
    Private Sub ActOperarioInicio()
        Dim objAction As IAction

        'Limpiar variables
        mActionList = New ActionList

        'Seleccionar Operario (solo en caso de que no este seleccionado).

        If IsDBNull(mdtOFControl.Rows(0)("IDOperario")) OrElse Len(mdtOFControl.Rows(0)("IDOperario")) = 0 Then
            mActionList.AddAction(New frmSelOperario, Me)
        End If

        'Seleccionar Centro (solo en caso de que no este seleccionado).

        If IsDBNull(mdtOFControl.Rows(0)("IDCentro")) OrElse Len(mdtOFControl.Rows(0)("IDCentro")) = 0 Then
            mActionList.AddAction(New frmSelCentro, Me)
        End If

        'Seleccionar la Orden (solo en caso de que no este seleccionada).
        'Esta sin Iniciar.

        If IsDBNull(mdtOFControl.Rows(0)("IDOrden")) OrElse mdtOFControl.Rows(0)("IDOrden") = 0 Then
            mActionList.AddAction(New frmSelOrden, Me)
        End If

        'Fecha Inicio
        objAction = New frmSelFecha
        ' Flags 0 goes with the start date and time steps and 1 with the end steps, in every
        ' workflow here.
        objAction.Flags = 0
        mActionList.AddAction(objAction, Me)

        'Hora Inicio
        objAction = New frmSelHora
        objAction.Flags = 0
        mActionList.AddAction(objAction, Me)

        'Guardar Inicio
        mActionList.AddAction(New GuardarInicio, Me)

        'Ejecutar
        mActionList.Run()

    End Sub

    ''' <summary>
    ''' Finish workflow: end date and time, good and rejected quantities, with GuardarFin queued
    ''' last. No start date or time is asked for.
    ''' </summary>
    Private Sub ActOperarioFin()
        Dim objAction As IAction

        'Deberían estar seleccionados el operario, el centro y la orden.

        'Limpiar variables
        mActionList = New ActionList

        'Seleccionar Orden y Operario (en caso de que no estén seleccionados).
        'Centro.

        If IsDBNull(mdtOFControl.Rows(0)("IDOperario")) OrElse Len(mdtOFControl.Rows(0)("IDOperario")) = 0 Then
            mActionList.AddAction(New frmSelOperario, Me)
        End If

        If IsDBNull(mdtOFControl.Rows(0)("IDCentro")) OrElse Len(mdtOFControl.Rows(0)("IDCentro")) = 0 Then
            objAction = New frmSelCentro
            objAction.Flags = 1
            mActionList.AddAction(objAction, Me)
        End If


        ' Queued every time, even when an order is already selected, unlike the start flow, which
        ' reuses the selected order.
        mActionList.AddAction(New frmSelOrdenIniciada, Me)

        'FechaFin
        objAction = New frmSelFecha
        objAction.Flags = 1
        mActionList.AddAction(objAction, Me)

        'Hora Fin
        objAction = New frmSelHora
        objAction.Flags = 1
        mActionList.AddAction(objAction, Me)

        'Cantidad Buena
        mActionList.AddAction(New frmSelCantidad, Me)

        'Cantidad Mala
        mActionList.AddAction(New frmSelRechazo, Me)

        'Guardar Fin
        mActionList.AddAction(New GuardarFin, Me)

        'Ejecutar
        mActionList.Run()

    End Sub

    ''' <summary>
    ''' Full record in one pass: start and end date and time, both quantities, then GuardarFin.
    ''' </summary>
    Private Sub ActOperarioFichaje()
        Dim objAction As IAction

        'Solo se está fabricando con una orden.
        'Se tiene que volver a picar la orden.

        'Limpiar variables
        mActionList = New ActionList

        'Seleccionar la Operario (solo en caso de que no este seleccionado).

        If IsDBNull(mdtOFControl.Rows(0)("IDOperario")) OrElse Len(mdtOFControl.Rows(0)("IDOperario")) = 0 Then
            mActionList.AddAction(New frmSelOperario, Me)
        End If


        'Seleccionar Orden y Centro.

        If IsDBNull(mdtOFControl.Rows(0)("IDCentro")) OrElse Len(mdtOFControl.Rows(0)("IDCentro")) = 0 Then
            mActionList.AddAction(New frmSelCentro, Me)
        End If

        If IsDBNull(mdtOFControl.Rows(0)("IDOrden")) OrElse mdtOFControl.Rows(0)("IDOrden") = 0 Then
            mActionList.AddAction(New frmSelOrden, Me)
        End If

        'Fecha Inicio
        objAction = New frmSelFecha
        objAction.Flags = 0
        mActionList.AddAction(objAction, Me)

        'Hora Inicio
        objAction = New frmSelHora
        objAction.Flags = 0
        mActionList.AddAction(objAction, Me)

        'FechaFin
        objAction = New frmSelFecha
        objAction.Flags = 1
        mActionList.AddAction(objAction, Me)

        'Hora Fin
        objAction = New frmSelHora
        objAction.Flags = 1
        mActionList.AddAction(objAction, Me)

        'Cantidad Buena
        mActionList.AddAction(New frmSelCantidad, Me)

        'Cantidad Mala
        mActionList.AddAction(New frmSelRechazo, Me)

        'Guardar Fin
        mActionList.AddAction(New GuardarFin, Me)

        'Ejecutar
        mActionList.Run()


    End Sub

    ''' <summary>
    ''' Clears the ID and the caption together so the screen and row 0 agree.
    ''' </summary>
    Public Sub ReSetOperario()

        mdtOFControl.Rows(0)("IDOperario") = DBNull.Value
        btnOperario.Caption = String.Empty

    End Sub

#End Region

#Region " ***  CENTRO DE TRABAJO "

    Private Sub CentroSeleccionar()

        mActionList = New ActionList
        mActionList.AddAction(New frmSelCentro, Me)
        mActionList.Run()

    End Sub

    ''' <summary>
    ''' frmSelOrden is always queued here, whatever order is already selected; only the centre is
    ''' reused when set.
    ''' </summary>
    Private Sub ActCentroVerCola()

        'Limpiar variables
        mActionList = New ActionList

        'Seleccionar un Centro y una Orden
        'Dependiendo del centro, se mostrará una cola 
        'u otra en la consulta.

        If IsDBNull(mdtOFControl.Rows(0)("IDCentro")) OrElse Len(mdtOFControl.Rows(0)("IDCentro")) = 0 Then
            mActionList.AddAction(New frmSelCentro, Me)
        End If

        mActionList.AddAction(New frmSelOrden, Me)

        'Ejecutar
        mActionList.Run()

    End Sub

    Private Sub ActCentroInicioParada()
        Dim objAction As IAction

        'Limpiar variables
        mActionList = New ActionList

        'Seleccionar el Centro (solo en caso de que no este seleccionado).

        If IsDBNull(mdtOFControl.Rows(0)("IDCentro")) OrElse Len(mdtOFControl.Rows(0)("IDCentro")) = 0 Then
            mActionList.AddAction(New frmSelCentro, Me)
        End If

        'Fecha Inicio
        objAction = New frmSelFecha
        objAction.Flags = 0
        mActionList.AddAction(objAction, Me)

        'Hora Inicio
        objAction = New frmSelHora
        objAction.Flags = 0
        mActionList.AddAction(objAction, Me)

        'Ejecutar
        mActionList.Run()

    End Sub

    Private Sub ActCentroFinParada()
        Dim objAction As IAction

        'Limpiar variables
        mActionList = New ActionList

        'Seleccionar el Centro (solo en caso de que no este seleccionado).

        If IsDBNull(mdtOFControl.Rows(0)("IDCentro")) OrElse Len(mdtOFControl.Rows(0)("IDCentro")) = 0 Then
            mActionList.AddAction(New frmSelCentro, Me)
        End If

        'Fecha Fin
        objAction = New frmSelFecha
        objAction.Flags = 1
        mActionList.AddAction(objAction, Me)

        'Hora Fin
        objAction = New frmSelHora
        objAction.Flags = 1
        mActionList.AddAction(objAction, Me)

        'Ejecutar
        mActionList.Run()

    End Sub

    ''' <summary>
    ''' Start and end of a stoppage plus a quantity, in one pass.
    ''' </summary>
    Private Sub ActCentroParada()
        Dim objAction As IAction

        'Limpiar variables
        mActionList = New ActionList

        'Seleccionar el Centro (solo en caso de que no este seleccionado).

        If IsDBNull(mdtOFControl.Rows(0)("IDCentro")) OrElse Len(mdtOFControl.Rows(0)("IDCentro")) = 0 Then
            mActionList.AddAction(New frmSelCentro, Me)
        End If

        'Fecha Inicio
        objAction = New frmSelFecha
        objAction.Flags = 0
        mActionList.AddAction(objAction, Me)

        'Hora Inicio
        objAction = New frmSelHora
        objAction.Flags = 0
        mActionList.AddAction(objAction, Me)

        'FechaFin
        objAction = New frmSelFecha
        objAction.Flags = 1
        mActionList.AddAction(objAction, Me)

        'Hora Fin
        objAction = New frmSelHora
        objAction.Flags = 1
        mActionList.AddAction(objAction, Me)

        'Cantidad
        mActionList.AddAction(New frmSelCantidad, Me)

        'Ejecutar
        mActionList.Run()

    End Sub

    Private Sub ActCentroEstadistica()

    End Sub

    ''' <summary>
    ''' Clears the ID and the caption together so the screen and row 0 agree.
    ''' </summary>
    Public Sub ReSetCentro()

        mdtOFControl.Rows(0)("IDCentro") = DBNull.Value
        btnMaquina.Caption = String.Empty

    End Sub

#End Region

#Region " ***  ORDEN "

    Private Sub SeleccionarOrden()

        mActionList = New ActionList
        mActionList.AddAction(New frmSelOrden, Me)
        mActionList.Run()

    End Sub

    ''' <summary>
    ''' Same steps as the full record but asks only the good quantity. The order is checked first,
    ''' then centre, then operator.
    ''' </summary>
    Private Sub ActOrdenIncidencia()
        Dim objAction As IAction

        '**************************************************************
        'Tener en cuenta que si no es iniciada ninguna orden podemos
        'saltar a producción parcial sin haber tocado nada.
        'En este caso solo habrá afectación a mantenimiento.
        '**************************************************************
        'Limpiar variables
        mActionList = New ActionList

        'Seleccionar la Orden (solo en caso de que no este seleccionada y Operario y Centro.

        If IsDBNull(mdtOFControl.Rows(0)("IDOrden")) OrElse Len(mdtOFControl.Rows(0)("IDOrden")) = 0 Then
            mActionList.AddAction(New frmSelOrden, Me)
        End If

        If IsDBNull(mdtOFControl.Rows(0)("IDCentro")) OrElse Len(mdtOFControl.Rows(0)("IDCentro")) = 0 Then
            mActionList.AddAction(New frmSelCentro, Me)
        End If

        If IsDBNull(mdtOFControl.Rows(0)("IDOperario")) OrElse Len(mdtOFControl.Rows(0)("IDOperario")) = 0 Then
            mActionList.AddAction(New frmSelOperario, Me)
        End If

        'Fecha Inicio
        objAction = New frmSelFecha
        objAction.Flags = 0
        mActionList.AddAction(objAction, Me)

        'Hora Inicio
        objAction = New frmSelHora
        objAction.Flags = 0
        mActionList.AddAction(objAction, Me)

        'FechaFin
        objAction = New frmSelFecha
        objAction.Flags = 1
        mActionList.AddAction(objAction, Me)

        'Hora Fin
        objAction = New frmSelHora
        objAction.Flags = 1
        mActionList.AddAction(objAction, Me)

        'Cantidad Buena
        mActionList.AddAction(New frmSelCantidad, Me)

        'Guardar Fin
        mActionList.AddAction(New GuardarFin, Me)

        'Ejecutar
        mActionList.Run()
    End Sub

    ''' <summary>
    ''' Same sequence as the incidence flow, with the rejected quantity in place of the good one.
    ''' </summary>
    Private Sub ActOrdenRechazo()
        Dim objAction As IAction

        'Limpiar variables
        mActionList = New ActionList

        'Seleccionar la Orden (solo en caso de que no este seleccionada).

        If IsDBNull(mdtOFControl.Rows(0)("IDOrden")) OrElse Len(mdtOFControl.Rows(0)("IDOrden")) = 0 Then
            mActionList.AddAction(New frmSelOrden, Me)
        End If

        'Seleccionar el Centro (solo en caso de que no este seleccionado).

        If IsDBNull(mdtOFControl.Rows(0)("IDCentro")) OrElse Len(mdtOFControl.Rows(0)("IDCentro")) = 0 Then
            mActionList.AddAction(New frmSelCentro, Me)
        End If

        'Seleccionar Operario (en caso de que no estén seleccionados).
        '--------------------------------------------------------------

        If IsDBNull(mdtOFControl.Rows(0)("IDOperario")) OrElse Len(mdtOFControl.Rows(0)("IDOperario")) = 0 Then
            mActionList.AddAction(New frmSelOperario, Me)
        End If

        'Fecha Inicio
        objAction = New frmSelFecha
        objAction.Flags = 0
        mActionList.AddAction(objAction, Me)

        'Hora Inicio
        objAction = New frmSelHora
        objAction.Flags = 0
        mActionList.AddAction(objAction, Me)

        'FechaFin
        objAction = New frmSelFecha
        objAction.Flags = 1
        mActionList.AddAction(objAction, Me)

        'Hora Fin
        objAction = New frmSelHora
        objAction.Flags = 1
        mActionList.AddAction(objAction, Me)

        'Cantidad Mala
        mActionList.AddAction(New frmSelRechazo, Me)

        'Guardar Fin
        mActionList.AddAction(New GuardarFin, Me)

        'Ejecutar
        mActionList.Run()
    End Sub

    ''' <summary>
    ''' Clears every order-derived field of row 0 and the reject table, and blanks the caption so
    ''' the screen shows no order.
    ''' </summary>
    Public Sub ReSetOrden()

        mdtOFControl.Rows(0)("IDOrden") = DBNull.Value
        mdtOFControl.Rows(0)("NOrden") = DBNull.Value
        mdtOFControl.Rows(0)("IDArticulo") = DBNull.Value
        mdtOFControl.Rows(0)("DescArticulo") = DBNull.Value
        mdtOFControl.Rows(0)("Secuencia") = DBNull.Value
        mdtOFControl.Rows(0)("IDUdProduccion") = DBNull.Value
        mdtOFControl.Rows(0)("IdOrdenRuta") = DBNull.Value
        mdtOFControl.Rows(0)("FactorProduccion") = DBNull.Value
        mdtOFControl.Rows(0)("FactorHombre") = DBNull.Value
        mdtOFControlRechazo = Nothing
        btnOrden.Caption = String.Empty
    End Sub

#End Region

#End Region

#End Region

#Region " Funciones Publicas "

    ''' <summary>
    ''' Returns True only when the menu was open; otherwise the default False.
    ''' </summary>
    Public Function HideMenu() As Boolean

        If pnlMenu.Visible Then
            HideMenu = True
            pnlMenu.Visible = False
        End If

    End Function

    ''' <summary>
    ''' Caption is the description then the ID in brackets, e.g. "name (12)" for IDOperario 12.
    ''' IDOperario must be set in row 0 before calling.
    ''' </summary>
    Public Sub SetOperario(ByVal strDescOperario As String)

        btnOperario.Caption = strDescOperario & " (" & mdtOFControl.Rows(0)("IDOperario") & ")"

    End Sub

    ''' <summary>
    ''' Same pattern as SetOperario with IDCentro, which must already be in row 0.
    ''' </summary>
    Public Sub SetCentro(ByVal strDescCentro As String)

        btnMaquina.Caption = strDescCentro & " (" & mdtOFControl.Rows(0)("IDCentro") & ")"

    End Sub

    ''' <summary>
    ''' Two lines: "NOrden (IDArticulo)" then "DescArticulo - Sec. Secuencia", all taken from row 0,
    ''' so the order fields must be filled first.
    ''' </summary>
    Public Sub SetOrden()

        btnOrden.Caption = mdtOFControl.Rows(0)("NOrden") & " (" & mdtOFControl.Rows(0)("IDArticulo") & ")" & vbCrLf _
                & mdtOFControl.Rows(0)("DescArticulo") & " - Sec. " & mdtOFControl.Rows(0)("Secuencia")

    End Sub


#End Region


End Class
