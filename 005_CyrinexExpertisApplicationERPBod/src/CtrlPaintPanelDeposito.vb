' Draws a diagram of depósitos and barricas from the Depositos, Vinos and Colores tables and
' writes the user's moves, resizes and locks straight back into those table rows. The host first
' calls SettingAparienciaControl to store the tables and build the context menus, then
' PintarDepositos to create one control per row; AddCtrlDeposito wires each control's events and
' gives it the shared MnuDeposito menu. Each menu handler finds its depósito through the menu's
' SourceControl, whose Name is the IDDeposito. Sending a depósito to an operation goes through
' AccionEnviar, which works with the host form through the SetDatosOperacion and GetDatosOperacion
' events and the IDTipoOperacion, FechaOperacion and grid properties. Option Compare Text makes
' every = comparison of strings in this file ignore case, including the matches on IDDeposito and
' DescTipoOperacion.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.Negocio

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Diagramming
Imports Cyrinex.Expertis.Application.ERP.Bodega.GeneralDepositos
Imports Cyrinex.Expertis.Engine.UI.WinControls

<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Design", "CA1020:AvoidNamespacesWithFewTypes")> _
Partial Public Class CtrlPaintPanelDeposito
    Inherits PaintPanel
    Protected Const cnGENERA_OPERACION_PREV As String = "Generar Operación Planificada"
    Protected Const cnGENERA_OPERACION_REAL As String = "Generar Operación Real"
    Protected Const cnCONFIGURADOR_OPERACIONES As String = "Configurador Operaciones"
    ''' <summary>
    ''' The four Enviar captions label the items of the operations configurator submenu that
    ''' AddMenuConfiguradorOperaciones builds.
    ''' </summary>
    Protected Const cnENVIAR_A_ORIGEN_PLAN As String = "Enviar a Origen Planificadas"
    Protected Const cnENVIAR_A_DESTINO_PLAN As String = "Enviar a Destino Planificadas"
    Protected Const cnENVIAR_A_ORIGEN_REAL As String = "Enviar a Origen Real"
    Protected Const cnENVIAR_A_DESTINO_REAL As String = "Enviar a Destino Real"

    ''' <summary>
    ''' The control does not persist operations itself: these events hand work to the containing
    ''' form, such as refreshing, reading or writing the current operation header, showing a
    ''' proposed operation, jumping to a created record and switching the side information panel.
    ''' </summary>
    Public Event RefrescarFormulario()
    ''' <summary>
    ''' AccionEnviar and the drag and drop transfer raise this before a depósito is pushed into a
    ''' grid; the drag and drop path always passes True for CrearNuevaOperacion, and the destination
    ''' half of a transfer passes False.
    ''' </summary>
    Public Event SetDatosOperacion(ByVal ClaseOperacion As BdgClaseOperacion, ByVal IDTipoOperacion As String, ByVal FechaOperacion As Date, ByVal CrearNuevaOperacion As Boolean)
    ''' <summary>
    ''' AccionEnviar raises this when IDTipoOperacion is empty and then tests the property again, so
    ''' the second test only gives a different answer if a handler has set IDTipoOperacion on this
    ''' control.
    ''' </summary>
    Public Event GetDatosOperacion(ByVal ClaseOperacion As BdgClaseOperacion)
    Public Event ProponerNuevaOperacion(ByVal ClaseOperacion As BdgClaseOperacion, ByVal lstPropuesta As DataPrcPropuestaOperacionResult)
    Public Event GoToRecord(ByVal ClaseOperacion As BdgClaseOperacion, ByVal NOperacion As String)
    Public Event MostarDatosAnalisis(ByVal IDDeposito As String, ByVal DescDeposito As String, ByVal Vinos() As System.Guid)
    Public Event SeleccionarPanelInfoExtra(ByVal panel As String, ByVal Forzar As Boolean)
    Public Event OcultarPanelInfoExtra()

    ''' <summary>
    ''' Both grids go into DataDepositoAGrid on every send, and the grid for the side that was sent
    ''' is replaced with the one that EnviarDeposito_GraficoAGrid leaves in the data object.
    ''' </summary>
    Protected mGridOrigen As Grid
    Protected mGridDestino As Grid
    ''' <summary>
    ''' AccionEnviar sets this to Nothing at the end of every completed send, so each later send
    ''' asks the host, or the user, for the operation type again.
    ''' </summary>
    Protected mIDTipoOperacion As String
    ''' <summary>
    ''' The Date default value stands for "not set", and AccionEnviar replaces it with Date.Now
    ''' before it uses the date.
    ''' </summary>
    Protected mFechaOperacion As Date

    Public Property GridOrigen() As Grid
        Get
            Return mGridOrigen
        End Get
        Set(ByVal Value As Grid)
            mGridOrigen = Value
        End Set
    End Property

    Public Property GridDestino() As Grid
        Get
            Return mGridDestino
        End Get
        Set(ByVal Value As Grid)
            mGridDestino = Value
        End Set
    End Property

    Public Property IDTipoOperacion() As String
        Get
            Return mIDTipoOperacion
        End Get
        Set(ByVal Value As String)
            mIDTipoOperacion = Value
        End Set
    End Property

    Public Property FechaOperacion() As Date
        Get
            Return mFechaOperacion
        End Get
        Set(ByVal Value As Date)
            mFechaOperacion = Value
        End Set
    End Property


    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The hover popup is a child control of this panel rather than a separate window;
    ''' PintarDepositos adds it back and hides it after each Controls.Clear.
    ''' </summary>
    Protected WithEvents FrmInfoVar As New frmInfoVariables
    ''' <summary>
    ''' MostrarInformacion clears this panel and fills it with a locked CtrlVariables for the
    ''' depósito that was clicked.
    ''' </summary>
    Protected WithEvents VariablesPaintPanel As New PaintPanel


#Region " Metodos "

    ''' <summary>
    ''' This only stores the state and rebuilds the operation menus; nothing is drawn until
    ''' PintarDepositos runs. Setting PathImage also loads or clears the background image. The menu
    ''' item for adding a depósito is shown only when there is a diagram ID to add it to.
    ''' </summary>
    Public Overridable Sub SettingAparienciaControl(ByVal IDDiagrama As String, ByVal Diseño As System.Guid, ByVal Variable As enumBdgVisualizacionDiagrama, ByVal dtDepositos As DataTable, ByVal dtVinos As DataTable, _
                                                    ByVal dtColores As DataTable, ByVal MostrarDetalleVariable As Boolean, ByVal Img As String)
        Me.IDDiagrama = IDDiagrama
        If Length(Me.IDDiagrama) = 0 Then
            Me.MnuAddDeposito.Visible = False
        Else
            MnuAddDeposito.Visible = True
        End If

        Me.Diseño = Diseño
        Me.Variable = Variable
        Me.Depositos = dtDepositos
        Me.Vinos = dtVinos
        Me.Colores = dtColores
        Me.MostrarDetalleVariable = MostrarDetalleVariable
        Me.PathImage = Img

        LoadActionsOperaciones()
    End Sub
    ''' <summary>
    ''' The menu is built from the operation types whose TipoMovimiento is 0. When that query gives
    ''' no rows, none of the three submenus is cleared or rebuilt, so any items they already held
    ''' stay in place.
    ''' </summary>
    Protected Overridable Sub LoadActionsOperaciones()

        Dim mFiltroOp As New Filter(FilterUnionOperator.And)
        mFiltroOp.Add(New NumberFilterItem("TipoMovimiento", 0)) 'Traslado
        mdtTipoOperacion = New Business.Bodega.BdgTipoOperacion().Filter(mFiltroOp, Nothing, Nothing)
        If Not mdtTipoOperacion Is Nothing AndAlso mdtTipoOperacion.Rows.Count > 0 Then
            AddMenuOperacionesPrevistas(MnuDeposito)
            AddMenuOperacionesReales(MnuDeposito)
            AddMenuConfiguradorOperaciones(MnuDeposito)
        End If
    End Sub

    ''' <summary>
    ''' Every row adds one item captioned with its DescTipoOperacion.
    ''' AccionGeneracionOperacionesPrevista finds the type again by matching that caption, so when
    ''' two rows share a description the first matching row is used.
    ''' </summary>
    Protected Overridable Sub AddMenuOperacionesPrevistas(ByRef MnuDeposito As ContextMenu)
        Me.MnuOperacionesPrevistas.MenuItems.Clear()
        Dim oDr As DataRow
        For Each oDr In mdtTipoOperacion.Rows
            Me.MnuOperacionesPrevistas.MenuItems.Add(CStr(oDr("DescTipoOperacion")), AddressOf AccionGeneracionOperacionesPrevista)
        Next
    End Sub

    ''' <summary>
    ''' This is built the same way as the planned menu, but each item runs the real-operation
    ''' handler.
    ''' </summary>
    Protected Overridable Sub AddMenuOperacionesReales(ByRef MnuDeposito As ContextMenu)
        Me.MnuOperacionesReales.MenuItems.Clear()
        Dim oDr As DataRow
        For Each oDr In mdtTipoOperacion.Rows
            Me.MnuOperacionesReales.MenuItems.Add(CStr(oDr("DescTipoOperacion")), AddressOf AccionGeneracionOperacionesReal)
        Next
    End Sub

    ''' <summary>
    ''' These items are fixed; the "-" caption adds a separator between the planned and the real
    ''' pair.
    ''' </summary>
    Protected Overridable Sub AddMenuConfiguradorOperaciones(ByRef MnuDeposito As ContextMenu)
        Me.MnuConfigOperaciones.MenuItems.Clear()
        Me.MnuConfigOperaciones.MenuItems.Add(cnENVIAR_A_ORIGEN_PLAN, AddressOf AccionEnviarOrigenPlan)
        Me.MnuConfigOperaciones.MenuItems.Add(cnENVIAR_A_DESTINO_PLAN, AddressOf AccionEnviarDestinoPlan)
        Me.MnuConfigOperaciones.MenuItems.Add("-")
        Me.MnuConfigOperaciones.MenuItems.Add(cnENVIAR_A_ORIGEN_REAL, AddressOf AccionEnviarOrigenReal)
        Me.MnuConfigOperaciones.MenuItems.Add(cnENVIAR_A_DESTINO_REAL, AddressOf AccionEnviarDestinoReal)
    End Sub

    ''' <summary>
    ''' The host calls this to link the panel to its operation type, operation date and the two
    ''' operation grids that later sends will fill.
    ''' </summary>
    Public Overridable Sub SettingVinculoControlOperaciones(ByVal IDTipoOperacion As String, ByVal FechaOperacion As Date, ByVal GridOrigenOp As Grid, ByVal GridDestinoOp As Grid)
        Me.IDTipoOperacion = IDTipoOperacion
        Me.FechaOperacion = FechaOperacion
        Me.GridOrigen = GridOrigenOp
        Me.GridDestino = GridDestinoOp
    End Sub
    ''' <summary>
    ''' MnuDeposito_Popup refreshes this field from the cursor position, and only when the menu
    ''' opens over a CtrlDepositoBase; MnuColorArticulo_Click then recolours the volume it holds.
    ''' </summary>
    Protected mVolumen As Volumen
    Public Property Volumen() As Volumen
        Get
            Return mVolumen
        End Get
        Set(ByVal Value As Volumen)
            mVolumen = Value
        End Set
    End Property

#End Region

#Region "Propiedades"
    ''' <summary>
    ''' LoadActionsOperaciones fills this table; both operation-generation handlers look up the
    ''' chosen type in it by description.
    ''' </summary>
    Protected mdtTipoOperacion As DataTable

    ''' <summary>
    ''' Holds one row per depósito, with its position, size, colour, capacity, lock state and
    ''' barrica fields. The event handlers edit these rows in place. A row that is deleted here is
    ''' only marked Deleted, so every reader skips rows whose RowState is Deleted.
    ''' </summary>
    Protected mdtDepositos As DataTable
    Public Property Depositos() As DataTable
        Get
            Return mdtDepositos
        End Get
        Set(ByVal Value As DataTable)
            mdtDepositos = Value
        End Set
    End Property
    ''' <summary>
    ''' Holds the vinos in each depósito, keyed by IDDeposito, with IDVino, IDArticulo and Color. A
    ''' depósito can have any number of rows, including none.
    ''' </summary>
    Protected mdtVinos As DataTable
    Public Property Vinos() As DataTable
        Get
            Return mdtVinos
        End Get
        Set(ByVal Value As DataTable)
            mdtVinos = Value
        End Set
    End Property
    ''' <summary>
    ''' SetArticuloColor adds rows to this table positionally as (IDArticulo, Color), so those must
    ''' be its first two columns.
    ''' </summary>
    Protected mdtColores As DataTable
    Public Property Colores() As DataTable
        Get
            Return mdtColores
        End Get
        Set(ByVal Value As DataTable)
            mdtColores = Value
        End Set
    End Property
    ''' <summary>
    ''' The control owns this image: it is disposed whenever PathImage is set again, and
    ''' PaintPanel_Paint draws it.
    ''' </summary>
    Protected mCurrentImage As Image
    Protected mPathImage As String
    Public Property PathImage() As String
        Get
            Return mPathImage
        End Get
        Set(ByVal Value As String)
            mPathImage = Value

            ' Nothing is loaded at design time. An empty path or a missing file leaves the
            ' background blank. An image loaded with Image.FromFile keeps its file open until the
            ' image is disposed.
            If Not Me.DesignMode Then
                If Not mCurrentImage Is Nothing Then mCurrentImage.Dispose()
                mCurrentImage = Nothing
                If Length(mPathImage) > 0 Then
                    If IO.File.Exists(mPathImage) Then mCurrentImage = Image.FromFile(mPathImage)
                End If
            End If
        End Set

    End Property


    Protected mIDDiagrama As String
    Public Property IDDiagrama() As String
        Get
            Return mIDDiagrama
        End Get
        Set(ByVal Value As String)
            mIDDiagrama = Value
        End Set
    End Property


    Protected mDiseño As Guid
    Public Property Diseño() As Guid
        Get
            Return mDiseño
        End Get
        Set(ByVal Value As Guid)
            mDiseño = Value
        End Set
    End Property

    Protected mVariable As Business.Bodega.enumBdgVisualizacionDiagrama
    Public Property Variable() As enumBdgVisualizacionDiagrama
        Get
            Return mVariable
        End Get
        Set(ByVal Value As enumBdgVisualizacionDiagrama)
            mVariable = Value
        End Set
    End Property

    Protected mMostrarDetalleVariable As Boolean
    Public Property MostrarDetalleVariable() As Boolean
        Get
            Return mMostrarDetalleVariable
        End Get
        Set(ByVal Value As Boolean)
            mMostrarDetalleVariable = Value
        End Set
    End Property

#End Region

#Region "Zona de Pintado"
    ''' <summary>
    ''' Rebuilds every depósito control from the given table, or from Depositos when no table is
    ''' passed. Each row produces a Barrica when TipoDeposito is 1. Any other value produces a
    ''' Deposito when Diseño is Guid.Empty, or otherwise a DepositoExtraInfo that draws with Diseño
    ''' and Variable. Each result goes through AddCtrlDeposito.
    ''' </summary>
    Public Overridable Sub PintarDepositos(Optional ByVal dtDepositos As DataTable = Nothing)
        Dim oDep As DepositoBase
        Dim List As List(Of DataRow)

        ' The panel is not rebuilt while it is being disposed.
        If Me.Disposing Then Return

        If dtDepositos Is Nothing Then dtDepositos = mdtDepositos

        ' The old depósito controls are captured before Controls.Clear, because Clear only
        ' detaches the controls. Only the CtrlDepositoBase controls are disposed after that.
        Dim oCtrlsAnteriores() As CtrlDepositoBase = Me.Controls.OfType(Of CtrlDepositoBase)().ToArray()
        Me.Controls.Clear()
        For Each oCtrlAnterior As CtrlDepositoBase In oCtrlsAnteriores
            oCtrlAnterior.Dispose()
        Next
        ' The hover popup is added back even when the table is empty, so the mouse handlers can
        ' always hide it.
        Controls.Add(Me.FrmInfoVar)
        Me.FrmInfoVar.Hide()
        If dtDepositos Is Nothing OrElse dtDepositos.Rows.Count = 0 Then Return

        ' Deleted rows are skipped, because reading the fields of a row marked Deleted throws an
        ' exception.
        List = dtDepositos.AsEnumerable() _
                          .Where(Function(el) el.RowState <> DataRowState.Deleted) _
                          .Select(Function(el) el).ToList()

        If Not List Is Nothing AndAlso List.Count > 0 Then
            For Each oDef As DataRow In List
                ' Barrica rows also carry stacking and layout fields. A null Cima becomes 0
                ' through Nz, while a null in any other column makes its conversion fail.
                If CInt(oDef("TipoDeposito")) = 1 Then
                    oDep = New Barrica(CStr(oDef("IDDeposito")), ConvertToColor(oDef("Color")), CDbl(oDef("Capacidad")), CInt(oDef("X")), CInt(oDef("Y")), CInt(oDef("Ancho")), CInt(oDef("Alto")), CBool(oDef("Bloqueado")), CInt(oDef("Base")), CInt(oDef("Altura")), CInt(Nz(oDef("Cima"), 0)), CType(oDef("Disposicion"), DiposicionBarrica), CType(oDef("Llenado"), LlenadoBarrica), CType(oDef("Orientacion"), OrientacionBarrica), Me.GetVinos(CStr(oDef("IDDeposito"))))
                Else
                    Select Case Diseño
                        Case Guid.Empty
                            oDep = New Deposito(CStr(oDef("IDDeposito")), ConvertToColor(oDef("Color")), CDbl(oDef("Capacidad")), CInt(oDef("X")), CInt(oDef("Y")), CInt(oDef("Ancho")), CInt(oDef("Alto")), CBool(oDef("Bloqueado")), CStr(oDef("DescDeposito")), Me.GetVinos(CStr(oDef("IDDeposito"))))
                        Case Else
                            oDep = New DepositoExtraInfo(CStr(oDef("IDDeposito")), ConvertToColor(oDef("Color")), CDbl(oDef("Capacidad")), CInt(oDef("X")), CInt(oDef("Y")), CInt(oDef("Ancho")), CInt(oDef("Alto")), CBool(oDef("Bloqueado")), CStr(oDef("DescDeposito")), Me.Diseño, Me.Variable, Me.GetVinos(CStr(oDef("IDDeposito"))))
                    End Select
                End If
                ' The drawing object creates the actual WinForms control, and only that control is
                ' added to the panel.
                Me.AddCtrlDeposito(oDep.ControlDeposito)
            Next oDef

        End If
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' This is also used by MnuAddDeposito_Click. The MouseUp event is routed to
    ''' CtrlDeposito_MouseDown, so the information panel is updated when the mouse button is
    ''' released.
    ''' </summary>
    Public Overridable Sub AddCtrlDeposito(ByVal control As CtrlDepositoBase)
        Controls.Add(control)
        AddHandler control.DragDrop, AddressOf CtrlDeposito_DragDrop
        AddHandler control.MouseUp, AddressOf CtrlDeposito_MouseDown
        AddHandler control.SizeChanged, AddressOf CtrlDeposito_SizeChanged
        AddHandler control.LocationChanged, AddressOf CtrlDeposito_LocationChanged
        AddHandler control.MouseMoveCtrl, AddressOf CtrlDeposito_MouseMove
        AddHandler control.MouseLeaveCtrl, AddressOf CtrlDeposito_MouseLeave

        ' All depósitos share one context menu, so every menu handler finds its depósito through
        ' SourceControl.
        control.ContextMenu = MnuDeposito
        control.Visible = True
    End Sub

    ''' <summary>
    ''' Only the left button updates the information panel. Forzar is False here, so the side panel
    ''' is not forced open.
    ''' </summary>
    Protected Overridable Sub CtrlDeposito_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            Me.FrmInfoVar.Hide()
            MostrarInformacion(sender, False)
        End If
    End Sub
    ''' <summary>
    ''' The new size is written back to the row so the next save or repaint keeps it; a depósito
    ''' that has no row is only resized on screen.
    ''' </summary>
    Protected Sub CtrlDeposito_SizeChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim oCtrl As Control = DirectCast(sender, Control)
        Dim dr As DataRow = Me.GetInfoDeposito(oCtrl)
        If Not dr Is Nothing Then
            dr("Ancho") = oCtrl.Width
            dr("Alto") = oCtrl.Height
        End If
        Me.FrmInfoVar.Hide()
    End Sub
    ''' <summary>
    ''' X and Y are stored in unscrolled coordinates. AutoScrollPosition is negative while the panel
    ''' is scrolled, so with the panel scrolled 100 pixels right (X = -100) a control at Left 50 is
    ''' stored as X = 150. The row is written only when the value differs.
    ''' </summary>
    Protected Overridable Sub CtrlDeposito_LocationChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim oCtrl As Control = DirectCast(sender, Control)
        Dim dr As DataRow = Me.GetInfoDeposito(oCtrl)
        If Not dr Is Nothing Then
            If dr("X") <> oCtrl.Left - AutoScrollPosition.X Then dr("X") = oCtrl.Left - AutoScrollPosition.X
            If dr("Y") <> oCtrl.Top - AutoScrollPosition.Y Then dr("Y") = oCtrl.Top - AutoScrollPosition.Y
        End If
    End Sub
    ''' <summary>
    ''' The popup appears only when detail display is on, the depósito is locked, it has variables
    ''' and its own text is hidden. The popup's DepositoExtraInfo is built at a fixed small size
    ''' with the Variables view, and it is built only while the popup is empty;
    ''' CtrlDeposito_MouseLeave empties it again.
    ''' </summary>
    Protected Overridable Sub CtrlDeposito_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Me.MostrarDetalleVariable Then
            If TypeOf sender Is CtrlDepositoVariablesBase Then
                Dim oCtrl As CtrlDepositoVariablesBase = DirectCast(sender, CtrlDepositoVariablesBase)

                If oCtrl.Locked AndAlso Not oCtrl.Variables Is Nothing AndAlso oCtrl.Variables.Length > 0 AndAlso Not oCtrl.TextoVisible Then
                    Me.FrmInfoVar.Size = New Size(254, 175)
                    If Me.FrmInfoVar.PaintMain.Controls.Count = 0 Then
                        Dim oDep As DepositoExtraInfo = New DepositoExtraInfo(oCtrl.IDDeposito, ConvertToColor(oCtrl.Color), oCtrl.Capacidad, 10, 10, 50, 60, True, oCtrl.DescDeposito, Me.Diseño, enumBdgVisualizacionDiagrama.Variables, Me.GetVinos(oCtrl.IDDeposito))
                        Me.FrmInfoVar.Deposito = oDep.ControlDeposito
                    End If
                    ' The popup is placed just below the depósito's left edge, and BringToFront
                    ' keeps it above the neighbouring depósitos.
                    Me.FrmInfoVar.Location = New Point(oCtrl.Location.X, oCtrl.Location.Y + oCtrl.Height)
                    Me.FrmInfoVar.Show()
                    Me.FrmInfoVar.BringToFront()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clearing PaintMain makes the next hover build the popup again for whichever depósito is
    ''' under the cursor.
    ''' </summary>
    Protected Overridable Sub CtrlDeposito_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        If Not Me.FrmInfoVar Is Nothing Then
            Me.FrmInfoVar.PaintMain.Controls.Clear()
            Me.FrmInfoVar.Hide()
        End If
    End Sub

    'Realiza todo el proceso para llevar el tanque origen al destino, siempre y cuando no exista.
    Protected Overridable Sub CtrlDeposito_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        ' A drop carries one of two payloads. A DataOrigenDragDrop object comes from a pending
        ' entry. Anything else is read as a string naming the source depósito, and the drop is
        ' handled as a transfer between two depósitos.
        Dim oData As DataOrigenDragDrop
        oData = DirectCast(e.Data.GetData(GetType(DataOrigenDragDrop)), DataOrigenDragDrop)

        If oData Is Nothing Then
            'Si el origen del dragdrop no es una Entrada de Deposito Pendiente, es un trasiego

            Dim strOrigen As String
            Dim strDestino As String
            ' The source name is taken from the string data and the destination name from the
            ' control's Name, which is its IDDeposito. A depósito dropped onto itself only
            ' refreshes the information panel.
            strOrigen = CStr(e.Data.GetData(GetType(String)))
            strDestino = (DirectCast(sender, CtrlDepositoBase)).Name
            If strOrigen <> strDestino Then
                Dim oFrm As New frmCrearOperacion
                oFrm.IDDepositoOrigen = strOrigen
                oFrm.IDDepositoDestino = strDestino

                ' Si el usuario acepta la propuesta del soporte lo obtendremos a traves de un
                ' evento que gestiona el formulario contenedor
                If oFrm.ShowDialog() = DialogResult.OK Then
                    ' The host receives the header first, with CrearNuevaOperacion True, and only
                    ' then are the two depósitos sent into the grids.
                    RaiseEvent SetDatosOperacion(oFrm.ClaseOperacion, oFrm.TipoOperacion, oFrm.Fecha, True)
                    RealizarTrasiegoPlanificado(oFrm.ClaseOperacion, strOrigen, strDestino)
                Else
                    MostrarInformacion(sender, False)
                End If
            Else
                MostrarInformacion(sender, False)
            End If
        Else
            ' Only pending entries are handled. The assignment runs only when the payload asks for
            ' the process, the target has an ID and the user confirms; the information panel is
            ' refreshed in every case.
            If oData.Origen = OrigenDragDrop.EntradaDepositoPendiente Then
                Dim strIDDeposito As String = DirectCast(sender, CtrlDepositoBase).Name
                If Length(strIDDeposito) > 0 Then
                    If oData.EjecutarProceso Then
                        If ExpertisApp.GenerateMessage(String.Format("¿Desea llevar la entrada '{0}' al depósito '{1}'?", oData.NOrigen, strIDDeposito), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                            Me.AsignarEntradaDeposito(oData.ID, strIDDeposito)
                        End If
                    End If
                End If
            End If
            MostrarInformacion(sender, False)
        End If

    End Sub

    ''' <summary>
    ''' The origin send passes CrearNuevoRegistro True and the destination send passes False. The
    ''' origin send sets IDTipoOperacion to Nothing when it finishes, so the destination send raises
    ''' GetDatosOperacion again and opens frmCrearOperacion if the host still gives no type.
    ''' </summary>
    Protected Overridable Sub RealizarTrasiegoPlanificado(ByVal ClaseOperacion As BdgClaseOperacion, ByVal depositoOrigen As String, ByVal depositoDestino As String)
        RaiseEvent GetDatosOperacion(ClaseOperacion)
        Me.AccionEnviar(ClaseOperacion, enumTipoEnvio.Origen, depositoOrigen, True)
        Me.AccionEnviar(ClaseOperacion, enumTipoEnvio.Destino, depositoDestino, False)
    End Sub

    ''' <summary>
    ''' The assignment runs as a business task. RefrescarFormulario is raised only on success, so
    ''' the host reloads the diagram data; on failure the Mensaje returned by the task is shown.
    ''' </summary>
    Protected Overridable Sub AsignarEntradaDeposito(ByVal strIDEntrada As String, ByVal strIDDepositoDestino As String)
        Dim stParams As New Business.Bodega.BdgDiagramaDeposito.stAsignarEntradaADeposito
        With stParams
            .IDDeposito = strIDDepositoDestino
            .IDEntrada = strIDEntrada
        End With

        'Realizar la llamada al metodo del negocio que hace el proceso de asignación
        Dim ResprcAsignar As Business.Bodega.BdgDiagramaDeposito.stAsignarEntradaADepositoResult = _
                            ExpertisApp.ExecuteTask(Of Business.Bodega.BdgDiagramaDeposito.stAsignarEntradaADeposito, Business.Bodega.BdgDiagramaDeposito.stAsignarEntradaADepositoResult) _
                                           (New Task(Of Business.Bodega.BdgDiagramaDeposito.stAsignarEntradaADeposito, Business.Bodega.BdgDiagramaDeposito.stAsignarEntradaADepositoResult) _
                                                         (AddressOf Business.Bodega.BdgDiagramaDeposito.AsignarEntradaADeposito), stParams)

        'Mostrar al usuario el resultado del proceso
        If ResprcAsignar.Realizado Then
            ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            RaiseEvent RefrescarFormulario()
        Else
            ExpertisApp.GenerateMessage("Proceso ha fallado: " + ResprcAsignar.Mensaje, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Moving over the empty background hides the hover popup that a depósito showed.
    ''' </summary>
    Protected Overridable Sub PaintPanel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If Not Me.FrmInfoVar Is Nothing Then Me.FrmInfoVar.Hide()
    End Sub
    ''' <summary>
    ''' The background is drawn at AutoScrollPosition, so it scrolls together with the depósito
    ''' controls.
    ''' </summary>
    Protected Overridable Sub PaintPanel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        If mCurrentImage Is Nothing Then Exit Sub

        e.Graphics.DrawImage(mCurrentImage, AutoScrollPosition)
    End Sub
    Protected Overridable Sub PaintPanel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        Me.Focus()
    End Sub
    Protected Overridable Sub PaintPanel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        RaiseEvent OcultarPanelInfoExtra()
    End Sub

    ''' <summary>
    ''' A depósito control's Name is its IDDeposito, which is what links it to its row.
    ''' </summary>
    Protected Overridable Function GetInfoDeposito(ByVal oDep As Control) As DataRow
        Return Me.GetInfoDeposito(oDep.Name)
    End Function
    ''' <summary>
    ''' Returns the first row with this ID that is not marked Deleted, and Nothing when no row
    ''' matches, since a VB function with no Return gives its default. Depositos must already be
    ''' set.
    ''' </summary>
    Protected Overridable Function GetInfoDeposito(ByVal strIDDeposito As String) As DataRow
        Dim List As List(Of DataRow)
        List = mdtDepositos.AsEnumerable() _
                           .Where(Function(el) el.RowState <> DataRowState.Deleted AndAlso _
                                               Not el.IsNull("IDDeposito") AndAlso _
                                               el("IDDeposito") = strIDDeposito) _
                           .ToList()

        If Not List Is Nothing AndAlso List.Count > 0 Then
            Return List.Item(0)
        End If
    End Function
    ''' <summary>
    ''' Returns an array that may be empty when the depósito has no vinos, and Nothing when no Vinos
    ''' table has been set; GetVino treats Nothing as having no answer at all.
    ''' </summary>
    Protected Overridable Function GetVinos(ByVal IDDeposito As String) As DataRow()
        Dim drs() As DataRow
        If Not Me.mdtVinos Is Nothing Then
            drs = mdtVinos.AsEnumerable() _
                               .Where(Function(el) Not el.IsNull("IDDeposito") AndAlso el("IDDeposito") = IDDeposito) _
                               .Select(Function(el) el) _
                               .ToArray()
        Else

        End If
        Return drs
    End Function
    ''' <summary>
    ''' The variables panel is filled only for CtrlDeposito senders, but the "Detalle Vinos" panel
    ''' is selected for every sender. MostarDatosAnalisis then receives the depósito's ID, its
    ''' description and the IDVino of each of its vinos, or Nothing when it has none.
    ''' </summary>
    Protected Overridable Sub MostrarInformacion(ByVal sender As Object, ByVal Forzar As Boolean)
        Dim Vinos() As DataRow
        Dim ArrVinos() As System.Guid

        VariablesPaintPanel.Controls.Clear()

        If TypeOf sender Is CtrlDeposito Then
            Dim VariablesInfo As New CtrlVariables(sender)
            VariablesInfo.Locked = True
            VariablesInfo.Top = 10
            VariablesInfo.Left = 10
            VariablesPaintPanel.Controls.Add(VariablesInfo)

        End If
        VariablesPaintPanel.Refresh()
        RaiseEvent SeleccionarPanelInfoExtra("Detalle Vinos", Forzar)

        Dim IDDeposito As String = DirectCast(sender, Control).Name
        Dim Desc As String = String.Empty

        ' Any sender that is not a CtrlPilaBarricas is cast to CtrlDeposito to read its
        ' description.
        If TypeOf sender Is CtrlPilaBarricas Then
            Desc = CType(sender, CtrlPilaBarricas).DescDeposito
        Else
            Desc = CType(sender, CtrlDeposito).DescDeposito
        End If

        Vinos = Me.GetVinos(IDDeposito)
        If Not Vinos Is Nothing AndAlso Vinos.Length <> 0 Then
            ' The array is sized to the number of rows, so three vinos give ReDim ArrVinos(2) and
            ' indices 0 to 2.
            ReDim ArrVinos(Vinos.Length - 1)
            For i As Integer = 0 To Vinos.Length - 1
                ArrVinos(i) = CType(Vinos(i)("IDVino"), Guid)
            Next i
        End If
        RaiseEvent MostarDatosAnalisis(IDDeposito, Desc, ArrVinos)
    End Sub

    ''' <summary>
    ''' The lock check mark follows the source control's Locked state. The cursor is converted to
    ''' client coordinates to find the volume under it, and the colour item is enabled only when a
    ''' volume was hit.
    ''' </summary>
    Protected Overridable Sub MnuDeposito_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuDeposito.Popup
        MnuDepositoLocked.Checked = CType(MnuDeposito.SourceControl, MoveableControl).Locked

        If TypeOf MnuDeposito.SourceControl Is CtrlDepositoBase Then
            Dim oDeposito As CtrlDepositoBase = CType(MnuDeposito.SourceControl, CtrlDepositoBase)
            mVolumen = oDeposito.GetVolumenFromPoint(oDeposito.PointToClient(Cursor.Position))
            Me.MnuColorArticulo.Enabled = Not (Me.mVolumen Is Nothing)
        End If
    End Sub

    Protected Overridable Sub MnuDesgloseVinos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDesgloseVinos.Click
        Me.MostrarDesgloseVinos()
    End Sub

    ''' <summary>
    ''' Toggles the lock and stores it in Bloqueado, so PintarDepositos recreates the depósito with
    ''' the same state.
    ''' </summary>
    Protected Overridable Sub MnuDepositoLocked_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuDepositoLocked.Click
        Dim oDep As MoveableControl = CType(MnuDepositoLocked.GetContextMenu().SourceControl, MoveableControl)
        oDep.Locked = Not oDep.Locked
        Dim dr As DataRow = Me.GetInfoDeposito(oDep)
        If Not dr Is Nothing Then
            dr("Bloqueado") = oDep.Locked
        End If
    End Sub

    ''' <summary>
    ''' The colour is applied to the volume found when the menu opened. The first vino row whose
    ''' IDVino equals the volume ID supplies the article, and its colour becomes the article colour
    ''' in Colores. The depósito is then refreshed.
    ''' </summary>
    Protected Overridable Sub MnuColorArticulo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuColorArticulo.Click
        Dim oColorDialog As New ColorDialog
        Dim oCtrl As Control
        Dim dro As DataRow
        Dim Vinos() As DataRow

        If oColorDialog.ShowDialog() = DialogResult.OK Then
            oCtrl = MnuDepositoLocked.GetContextMenu().SourceControl
            If TypeOf oCtrl Is CtrlDepositoBase Then

                If Not Me.mVolumen Is Nothing Then

                    Me.mVolumen.Color = oColorDialog.Color
                    Vinos = Me.GetVinos(oCtrl.Name)
                    Dim i As Integer = 0
                    While i < Vinos.Length

                        dro = Vinos(i)
                        If Me.mVolumen.ID.Equals(dro("IDVino")) Then
                            Me.SetArticuloColor(CStr(dro("IDArticulo")), oColorDialog.Color, dro("Color"))
                            Exit While
                        End If
                        i += 1
                    End While


                End If

            End If

            oCtrl.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' An existing row for the article has its Color overwritten with the Win32 value, so red
    ''' becomes 255. Otherwise a row is added with the old colour, accepted, and then given the new
    ''' colour. That leaves the row in the Modified state with the old colour as its original
    ''' version.
    ''' </summary>
    Protected Overridable Sub SetArticuloColor(ByVal IDArticulo As String, ByVal oClr As Color, ByVal oClrOld As Object)
        Dim dtColores As DataTable
        Dim oDrColor As DataRow, oDrColorArtTmp As DataRow

        dtColores = Me.mdtColores

        For Each oDrColorArtTmp In dtColores.Rows
            If oDrColorArtTmp("IDArticulo") = IDArticulo Then
                oDrColorArtTmp("Color") = ColorTranslator.ToWin32(oClr)
                Return
            End If
        Next oDrColorArtTmp

        oDrColor = dtColores.Rows.Add(IDArticulo, oClrOld)
        oDrColor.AcceptChanges()
        oDrColor("Color") = ColorTranslator.ToWin32(oClr)
    End Sub

    ''' <summary>
    ''' A depósito with one vino opens BDGCOSTE filtered on that vino, closing any open instance
    ''' first so the filter applies. With several vinos the user picks one in frmSelectVino. With
    ''' none, nothing happens.
    ''' </summary>
    Protected Overridable Sub MnuDesgloseCostes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuDesgloseCostes.Click
        Dim drs() As DataRow
        'Aqui se supone que sólo habrá un vino, pero habrá que controlar que solo llegue una barrica.... y que si son varias, vean que vino quieren coger
        drs = Me.mdtVinos.Select(AdoFilterComposer.ComposeFilter("IDDeposito", FilterOperator.Equal, CType(MnuDesgloseCostes.GetContextMenu().SourceControl, Control).Name))
        Dim oFrm As frmSelectVino

        If Not drs Is Nothing AndAlso drs.Length <> 0 Then
            If drs.Length = 1 Then
                If ExpertisApp.IsFormOpen("BDGCOSTE") Then ExpertisApp.CloseForm("BDGCOSTE")
                ExpertisApp.OpenForm("BDGCOSTE", New GuidFilterItem("IDVino", FilterOperator.Equal, CType(drs(0)("IDVino"), Guid)), Nothing, Nothing)
            Else
                oFrm = New frmSelectVino

                'Con esto a enero 2010 aún no se soporta visualizar las relaciones de varios vinos con la misma entrada 
                With oFrm
                    .Fecha = Date.Now
                    .Deposito = CType(MnuDesgloseCostes.GetContextMenu().SourceControl, Control).Name
                    .FilterCriteria = New StringFilterItem("IDDeposito", CType(MnuDesgloseCostes.GetContextMenu().SourceControl, Control).Name)
                    If .ShowDialog() = DialogResult.OK Then
                        If ExpertisApp.IsFormOpen("BDGCOSTE") Then ExpertisApp.CloseForm("BDGCOSTE")
                        ExpertisApp.OpenForm("BDGCOSTE", New GuidFilterItem("IDVino", .Vino), Nothing, Nothing)
                    End If
                End With

            End If

        End If
    End Sub

    ''' <summary>
    ''' A depósito with no volumes is rejected with a warning. The vino is chosen as in the cost
    ''' breakdown, and cancelling the choice leaves IDVino as Guid.Empty, which skips the rest.
    ''' </summary>
    Protected Overridable Sub MnuCosteVendimia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuCosteVendimia.Click
        Dim oCtrl As CtrlDepositoBase

        oCtrl = CType(MnuDesgloseCostes.GetContextMenu().SourceControl, CtrlDepositoBase)

        If oCtrl.Volumenes Is Nothing OrElse oCtrl.Volumenes.Length = 0 Then
            ExpertisApp.GenerateMessage("El depósito está vacío", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim IDVino As New Guid
        Dim drs() As DataRow 'Vinos del depósito

        ' Seleccionamos los vinos del Depósito
        drs = Me.mdtVinos.Select(AdoFilterComposer.ComposeFilter("IDDeposito", FilterOperator.Equal, oCtrl.Name))

        ' Hay vinos y por lo tanto se puede proceder
        If Not drs Is Nothing AndAlso drs.Length <> 0 Then
            ' Si hay más de uno pedimos al usuario que indique sobre cuál quiere realizar la operación
            If drs.Length > 1 Then
                Dim oFrm As frmSelectVino

                oFrm = New frmSelectVino

                ' Con esto a enero 2010 aún no se soporta visualizar las relaciones de varios vinos con la misma entrada 
                With oFrm
                    .Fecha = Date.Now
                    .Deposito = oCtrl.Name
                    .FilterCriteria = New StringFilterItem("IDDeposito", oCtrl.Name)
                    If .ShowDialog() = DialogResult.OK Then
                        IDVino = .Vino
                    End If
                End With
            Else
                ' Si sólo hay uno lo seleccionamos automáticamente
                IDVino = CType(drs(0)("IDVino"), Guid)
            End If

            If Not IDVino.Equals(Guid.Empty) Then
                ' Si tenemos un vino pedimos la información necesaria para lanzar el coste
                Dim oFrmCosteVendimia As frmLanzarCosteVendimiaAgrup
                oFrmCosteVendimia = New frmLanzarCosteVendimiaAgrup
                With oFrmCosteVendimia
                    .ShowDialog()
                    ' The cost is created only when the form was not cancelled; the success
                    ' message follows the task call.
                    If Not .Cancel Then
                        Dim fParams As New BdgVinoMaterial.StCrearCosteVendimiaVino(.Fecha, .IDArticulo, .CosteUnitario, CStr(.Vendimia), IDVino)
                        ExpertisApp.ExecuteTask(Of BdgVinoMaterial.StCrearCosteVendimiaVino, Object)(New Task(Of BdgVinoMaterial.StCrearCosteVendimiaVino, Object)(AddressOf BdgVinoMaterial.CrearCosteVendimiaVino), fParams)
                        ExpertisApp.GenerateMessage("Operación realizada con éxito.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the harvest cost history for the depósito under the context menu.
    ''' </summary>
    Protected Overridable Sub MnuVerHistoricoCosteVendimia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuVerHistoricoCosteVendimia.Click

        Dim oCtrl As CtrlDepositoBase = CType(MnuDesgloseCostes.GetContextMenu().SourceControl, CtrlDepositoBase)
        Dim oFrmCosteVendimiaHist As New frmCosteVendimiaHist
        oFrmCosteVendimiaHist.IDDeposito = oCtrl.Name
        oFrmCosteVendimiaHist.ShowDialog()
    End Sub

    ''' <summary>
    ''' DataRow.Delete only marks a row Deleted, or removes it outright if it was newly added. The
    ''' control is removed from the panel, and a depósito without a row leaves the panel unchanged.
    ''' </summary>
    Protected Overridable Sub MnuDeleteDeposito_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MnuDeleteDeposito.Click
        Dim oCtrl As CtrlDepositoBase = CType(MnuDesgloseCostes.GetContextMenu().SourceControl, CtrlDepositoBase)
        Dim dr() As DataRow = Me.mdtDepositos.Select(AdoFilterComposer.ComposeStringFilter("IDDeposito", FilterOperator.Equal, oCtrl.Name))
        If dr.Length > 0 Then
            dr(0).Delete()
            Me.Controls.Remove(oCtrl)
        End If
    End Sub

    ''' <summary>
    ''' Opens the MNTODEPT form filtered on the depósito's ID.
    ''' </summary>
    Protected Overridable Sub MnuVerDeposito_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MnuVerDeposito.Click
        Dim oCtrl As CtrlDepositoBase = CType(MnuDesgloseCostes.GetContextMenu().SourceControl, CtrlDepositoBase)
        ExpertisApp.OpenForm("MNTODEPT", New FilterItem("IDDeposito", FilterOperator.Equal, oCtrl.Name), Nothing, Nothing)
    End Sub

    Protected Overridable Sub MostrarDesgloseVinos()
        Dim oCtrl As CtrlDepositoBase = CType(MnuDepositoLocked.GetContextMenu().SourceControl, CtrlDepositoBase)
        Dim IDDeposito As String = oCtrl.Name
        Me.MostrarDesgloseDeposito(IDDeposito)
    End Sub

    ''' <summary>
    ''' The breakdown dialog receives this depósito's vino rows, which may be Nothing when no Vinos
    ''' table has been set.
    ''' </summary>
    Protected Overridable Sub MostrarDesgloseDeposito(ByVal strIDDeposito As String)
        Dim oFrm As New frmDesgloseDeposito(Me.GetVinos(strIDDeposito))
        oFrm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Nothing happens when there are no vinos. A single vino opens the new analysis for that vino;
    ''' several open it with Guid.Empty and the depósito ID instead.
    ''' </summary>
    Protected Overridable Sub MnuLanzarAnalisis_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuLanzarAnalisis.Click
        If Me.mdtVinos Is Nothing OrElse Me.mdtVinos.Rows.Count = 0 Then Exit Sub

        Dim oCtrl As Control = MnuDesgloseCostes.GetContextMenu().SourceControl
        Dim List As List(Of DataRow)
        List = Me.mdtVinos.AsEnumerable() _
                          .Where(Function(el) Not el.IsNull("IDDeposito") AndAlso el("IDDeposito") = oCtrl.Name) _
                          .Select(Function(el) el) _
                          .ToList()

        If List Is Nothing OrElse List.Count = 0 Then Exit Sub
        If List.Count = 1 Then
            Dim IDVino As Guid = CType(List(0)("IDVino"), Guid)
            Dim oFrmAnalisis As New frmNuevoAnalisis
            oFrmAnalisis.AbrirFormulario(IDVino, "")
        Else
            Dim frmAnalisis As New frmNuevoAnalisis
            frmAnalisis.AbrirFormulario(System.Guid.Empty, oCtrl.Name)
        End If
    End Sub
    ''' <summary>
    ''' The menu caption is matched against DescTipoOperacion to get the operation type. A proposal
    ''' for a planned operation dated today is then built for this depósito and its chosen vino and
    ''' run through PrcPropuestaOperacion. Errors are listed, and the first proposal, if any, goes
    ''' to ProponerNuevaOperacion; a clean run sends the first created element to GoToRecord.
    ''' </summary>
    Public Overridable Sub AccionGeneracionOperacionesPrevista(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim tipoOperacion As String
        tipoOperacion = CType(sender, MenuItem).Text

        Dim List As List(Of DataRow)
        List = Me.mdtTipoOperacion.AsEnumerable() _
                          .Where(Function(el) Not el.IsNull("DescTipoOperacion") AndAlso el("DescTipoOperacion") = tipoOperacion) _
                          .Select(Function(el) el) _
                          .ToList()

        Dim blnCancel As Boolean
        Dim IDVino As Guid
        If Not (List Is Nothing) AndAlso (List.Count > 0) Then
            Dim oCtrl As Control = MnuDesgloseCostes.GetContextMenu().SourceControl
            ' A depósito without vinos is cancelled inside GetVino with its own message. A dialog
            ' the user closed, or a missing Vinos table, leaves IDVino empty, and the next check
            ' reports that.
            Me.GetVino(oCtrl.Name, IDVino, blnCancel, False)
            If Not blnCancel Then
                If IDVino.Equals(Guid.Empty) Then
                    ExpertisApp.GenerateMessage("No se ha seleccionado un Vino. Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    Dim Fecha As Date = Today
                    Dim lstDatosDepositos As New List(Of DataPropuestaDatosDepositos)
                    Dim lstDepositos As New List(Of DatosDeposito)
                    lstDepositos.Add(New DatosDeposito(oCtrl.Name, IDVino, True))
                    lstDatosDepositos.Add(New DataPropuestaDatosDepositos(CStr(List(0)("IDTipoOperacion")), Fecha, lstDepositos))
                    Dim datosPropuesta As New DataPrcPropuestaOperacion(enumBdgOrigenOperacion.Planificada, OrigenOperacion.Diagrama, lstDatosDepositos, True, True)

                    Me.Cursor = Cursors.WaitCursor
                    Dim oEngine As New DataEngine
                    Dim resultado As DataPrcPropuestaOperacionResultLog = CType(oEngine.RunProcess(GetType(PrcPropuestaOperacion), datosPropuesta), DataPrcPropuestaOperacionResultLog)
                    Me.Cursor = Cursors.Default

                    If Not resultado Is Nothing Then
                        If Not resultado.logPropuesta Is Nothing AndAlso Not resultado.logPropuesta.Errors Is Nothing AndAlso resultado.logPropuesta.Errors.Count() > 0 Then
                            Dim frmErrores As New Cyrinex.Expertis.Application.ERP.CommonClasses.frmMostrarErrores
                            frmErrores.Abrir(resultado.logPropuesta.Errors, ExpertisApp.Traslate("Se han producido los siguientes errores."), False)
                            If Not resultado.lstPropuestas Is Nothing AndAlso resultado.lstPropuestas.Count > 0 Then
                                RaiseEvent ProponerNuevaOperacion(BdgClaseOperacion.Planificacion, resultado.lstPropuestas(0))
                            End If
                        Else
                            If Not resultado.logPropuesta Is Nothing AndAlso Not resultado.logPropuesta.CreatedElements Is Nothing AndAlso resultado.logPropuesta.CreatedElements.Count() > 0 Then
                                RaiseEvent GoToRecord(BdgClaseOperacion.Planificacion, resultado.logPropuesta.CreatedElements(0).NElement)
                            End If
                        End If
                    Else
                        ExpertisApp.GenerateMessage("Ha ocurrido algún problema al generar la propuesta. No ha generado ningún resultado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' This is the same flow as AccionGeneracionOperacionesPrevista, but the proposal is built as
    ''' Real and both resulting events carry BdgClaseOperacion.Real.
    ''' </summary>
    Public Overridable Sub AccionGeneracionOperacionesReal(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim tipoOperacion As String
        tipoOperacion = CType(sender, MenuItem).Text

        Dim List As List(Of DataRow)
        List = Me.mdtTipoOperacion.AsEnumerable() _
                          .Where(Function(el) Not el.IsNull("DescTipoOperacion") AndAlso el("DescTipoOperacion") = tipoOperacion) _
                          .Select(Function(el) el) _
                          .ToList()

        Dim blnCancel As Boolean
        Dim IDVino As Guid
        If Not (List Is Nothing) AndAlso (List.Count > 0) Then
            Dim oCtrl As Control = MnuDesgloseCostes.GetContextMenu().SourceControl
            Me.GetVino(oCtrl.Name, IDVino, blnCancel, False)
            If Not blnCancel Then
                If IDVino.Equals(Guid.Empty) Then
                    ExpertisApp.GenerateMessage("No se ha seleccionado un Vino. Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    Dim Fecha As Date = Today
                    Dim lstDatosDepositos As New List(Of DataPropuestaDatosDepositos)
                    Dim lstDepositos As New List(Of DatosDeposito)
                    lstDepositos.Add(New DatosDeposito(oCtrl.Name, IDVino, True))
                    lstDatosDepositos.Add(New DataPropuestaDatosDepositos(CStr(List(0)("IDTipoOperacion")), Fecha, lstDepositos))
                    Dim datosPropuesta As New DataPrcPropuestaOperacion(enumBdgOrigenOperacion.Real, OrigenOperacion.Diagrama, lstDatosDepositos, True, True)

                    Me.Cursor = Cursors.WaitCursor
                    Dim oEngine As New DataEngine
                    Dim resultado As DataPrcPropuestaOperacionResultLog = CType(oEngine.RunProcess(GetType(PrcPropuestaOperacion), datosPropuesta), DataPrcPropuestaOperacionResultLog)
                    Me.Cursor = Cursors.Default

                    If Not resultado Is Nothing Then
                        If Not resultado.logPropuesta Is Nothing AndAlso Not resultado.logPropuesta.Errors Is Nothing AndAlso resultado.logPropuesta.Errors.Count() > 0 Then
                            Dim frmErrores As New Cyrinex.Expertis.Application.ERP.CommonClasses.frmMostrarErrores
                            frmErrores.Abrir(resultado.logPropuesta.Errors, ExpertisApp.Traslate("Se han producido los siguientes errores."), False)
                            If Not resultado.lstPropuestas Is Nothing AndAlso resultado.lstPropuestas.Count > 0 Then
                                RaiseEvent ProponerNuevaOperacion(BdgClaseOperacion.Real, resultado.lstPropuestas(0))
                            End If
                        Else
                            If Not resultado.logPropuesta Is Nothing AndAlso Not resultado.logPropuesta.CreatedElements Is Nothing AndAlso resultado.logPropuesta.CreatedElements.Count() > 0 Then
                                RaiseEvent GoToRecord(BdgClaseOperacion.Real, resultado.logPropuesta.CreatedElements(0).NElement)
                            End If
                        End If
                    Else
                        ExpertisApp.GenerateMessage("Ha ocurrido algún problema al generar la propuesta. No ha generado ningún resultado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            End If
        End If
    End Sub

#End Region

#Region "OTRAS ACCIONES"

    ''' <summary>
    ''' The four Enviar menu handlers below pass their operation class and side here, together with
    ''' the depósito under the context menu.
    ''' </summary>
    Public Overridable Sub AccionEnviarGenerica(ByVal ClaseOperacion As BdgClaseOperacion, ByVal tipo As enumTipoEnvio)
        Dim IDDeposito As String
        Dim oCtrl As Control

        oCtrl = CType(MnuDesgloseCostes.GetContextMenu().SourceControl, Control)

        IDDeposito = oCtrl.Name
        Me.AccionEnviar(ClaseOperacion, tipo, IDDeposito)
    End Sub
    Public Overridable Sub AccionEnviarOrigenPlan(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.AccionEnviarGenerica(BdgClaseOperacion.Planificacion, enumTipoEnvio.Origen)
    End Sub
    Public Overridable Sub AccionEnviarDestinoPlan(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.AccionEnviarGenerica(BdgClaseOperacion.Planificacion, enumTipoEnvio.Destino)
    End Sub
    Public Overridable Sub AccionEnviarOrigenReal(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.AccionEnviarGenerica(BdgClaseOperacion.Real, enumTipoEnvio.Origen)
    End Sub
    Public Overridable Sub AccionEnviarDestinoReal(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.AccionEnviarGenerica(BdgClaseOperacion.Real, enumTipoEnvio.Destino)
    End Sub
    ''' <summary>
    ''' The operation type is taken from the property, then from the host, then from
    ''' frmCrearOperacion, and the user's choice there can also change ClaseOperacion. A destination
    ''' may have no vino, but an origin must have one. The host is updated, the depósito is pushed
    ''' into the grids, and the matching configurator panel is shown.
    ''' </summary>
    Public Overridable Sub AccionEnviar(ByVal ClaseOperacion As BdgClaseOperacion, ByVal Tipo As enumTipoEnvio, ByVal IDDeposito As String, Optional ByVal CrearNuevoRegistro As Boolean = True)
        Dim oFrm As frmCrearOperacion
        Dim Canceled As Boolean
        Dim dg As DataDepositoAGrid
        Dim Vino As Guid
        Dim bolGrid As Boolean

        'Si no ha cargado los datos que se cargan en el creador de formularios, los seleccionamos
        If Nz(FechaOperacion, New Date) = New Date Then FechaOperacion = Date.Now
        'Damos la posibilidad de crear una operacion
        If Length(IDTipoOperacion) = 0 Then
            RaiseEvent GetDatosOperacion(ClaseOperacion)
        End If
        'Si no hay ningún tipo de operación seleccionado se lanza el formulario de creación de operaciones
        If Length(IDTipoOperacion) = 0 Then
            oFrm = New frmCrearOperacion
            oFrm.ClaseOperacion = ClaseOperacion
            Select Case Tipo
                Case enumTipoEnvio.Origen
                    oFrm.IDDepositoOrigen = IDDeposito
                Case enumTipoEnvio.Destino
                    oFrm.IDDepositoDestino = IDDeposito
            End Select
            If oFrm.ShowDialog() = DialogResult.OK Then
                IDTipoOperacion = oFrm.TipoOperacion
                FechaOperacion = oFrm.Fecha
                ClaseOperacion = oFrm.ClaseOperacion
            Else
                Exit Sub
            End If
        End If

        ' A form closed with OK but with no type still reaches this check and gets the warning at
        ' the end of the method.
        If Length(IDTipoOperacion) > 0 Then
            Me.GetVino(IDDeposito, Vino, Canceled, (Tipo = enumTipoEnvio.Destino))
            If Canceled Then Exit Sub

            If Tipo = enumTipoEnvio.Origen AndAlso Vino.Equals(Guid.Empty) Then
                ExpertisApp.GenerateMessage("No se ha seleccionado un Vino. Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If Nz(FechaOperacion, New Date) = New Date Then FechaOperacion = Date.Now

            RaiseEvent SetDatosOperacion(ClaseOperacion, IDTipoOperacion, FechaOperacion, CrearNuevoRegistro)
            RaiseEvent GetDatosOperacion(ClaseOperacion)

            ' Concatenating String.Empty turns a Nothing type into "".
            dg = New DataDepositoAGrid(ClaseOperacion, IDDeposito, IDTipoOperacion & String.Empty, CDate(Nz(FechaOperacion, New Date)), Tipo, Me.GridOrigen, Me.GridDestino, Nothing)
            bolGrid = EnviarDeposito_GraficoAGrid.DepositoAGrid(dg)

            ' The returned grid is kept only when the transfer succeeded, and only for the side
            ' that was sent.
            If bolGrid Then
                Select Case Tipo
                    Case enumTipoEnvio.Origen
                        Me.GridOrigen = dg.GridOrigenOp
                    Case enumTipoEnvio.Destino
                        Me.GridDestino = dg.GridDestinoOp
                End Select
            End If
            Select Case ClaseOperacion
                Case BdgClaseOperacion.Planificacion
                    RaiseEvent SeleccionarPanelInfoExtra("Configurador de Operaciones Planificadas", True)
                Case BdgClaseOperacion.Real
                    RaiseEvent SeleccionarPanelInfoExtra("Configurador de Operaciones Reales", True)
            End Select

            ' The type is cleared so the next send asks for it again.
            IDTipoOperacion = Nothing

        Else
            ExpertisApp.GenerateMessage("No se ha seleccionado un Tipo de Operación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' This runs the same vino selection and warnings as AccionEnviar but does nothing further with
    ''' the chosen vino.
    ''' </summary>
    Public Overridable Sub GetVinoEnviar(ByVal Tipo As enumTipoEnvio, ByVal IDDeposito As String)
        Dim blnCancel As Boolean
        Dim Vino As Guid

        Me.GetVino(IDDeposito, Vino, blnCancel, Tipo = enumTipoEnvio.Destino)
        If blnCancel Then Exit Sub
        If Tipo = enumTipoEnvio.Origen AndAlso Vino.Equals(Guid.Empty) Then
            ExpertisApp.GenerateMessage("No se ha seleccionado un Vino. Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The outcome depends on how many vino rows the depósito has. Nothing leaves both outputs
    ''' untouched. One row sets IDVino without asking. Several rows let the user choose and leave
    ''' IDVino untouched on cancel. None sets blnCancel with a warning unless AdmitirSinVino is
    ''' True. Callers pass variables that start as Guid.Empty and False.
    ''' </summary>
    Public Overridable Sub GetVino(ByVal IDDeposito As String, ByRef IDVino As Guid, ByRef blnCancel As Boolean, Optional ByVal AdmitirSinVino As Boolean = False)
        Dim dr As DataRow()

        dr = Me.GetVinos(IDDeposito)
        If dr Is Nothing Then Exit Sub

        If dr.Length = 1 Then
            IDVino = CType(dr(0)("IDVino"), Guid)
        ElseIf dr.Length > 1 Then
            'Si hay varios vinos se pide al usuario qué vino quiere usar
            Dim oFrmVinos As frmVinosDeposito
            Dim vinosAElegir() As Guid
            ' Example: two vino rows give ReDim vinosAElegir(1), so the array has two entries.
            ReDim vinosAElegir(dr.Length - 1)
            For i As Integer = 0 To dr.Length - 1
                vinosAElegir(i) = CType(dr(i)("IDVino"), Guid)
            Next i
            oFrmVinos = New frmVinosDeposito
            oFrmVinos.Vinos = vinosAElegir
            If oFrmVinos.ShowDialog() = DialogResult.OK Then IDVino = CType(oFrmVinos.Vino, Guid)
        Else
            If Not AdmitirSinVino Then
                ExpertisApp.GenerateMessage("El Depósito seleccionado no tiene Vino. Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                blnCancel = True
            End If
        End If
    End Sub

#End Region



    ''' <summary>
    ''' This works only inside a named diagram. General.AddDepositoDiagrama gets the Depositos and
    ''' Vinos tables, and a depósito it returns is wired like the painted ones.
    ''' </summary>
    Private Sub MnuAddDeposito_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuAddDeposito.Click
        Dim deposito As DepositoBase

        If Length(IDDiagrama) > 0 Then
            deposito = General.AddDepositoDiagrama(IDDiagrama, Depositos, Vinos)
            If Not deposito Is Nothing Then Me.AddCtrlDeposito(deposito.ControlDeposito())
        End If
    End Sub
End Class
