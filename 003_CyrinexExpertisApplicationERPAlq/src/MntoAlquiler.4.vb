' Partial form logic for maintaining a rental record (an obra), plus a detail block for its work
' orders (trabajos). The Load handler runs a fixed setup sequence: global parameters, registration
' of the child data item ndTrabajos keyed by IDObra, enum lists, currency, toolbar and grid
' actions, search objects, incoming form parameters, and then visual defaults. The work-order
' controls are bound once to ndTrabajos through AddBinding, and a MakeBinding flag stops repeat
' binding. Toolbar actions read IDObra and client data from CurrentRow and open other programs,
' passing the obra through a filter or a Hashtable of parameters. Option Compare Text makes the
' string equality tests below case-insensitive.
Option Compare Text

#Region "Imports"

Imports System.Windows.Forms

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.GlobalActions
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Application.ERP.Obras
Imports Cyrinex.Expertis.Application.ERP.XCalendar
Imports Cyrinex.Expertis.Business.GD.ConsultaDisponibilidadAlquiler


Imports Task = Cyrinex.Expertis.Engine.BE.BusinessProcesses.TaskAttribute
Imports Cyrinex.Expertis.Business.Financiero

#End Region

Partial Class MntoAlquiler
    Inherits SimpleMnto

    ''' <summary>
    ''' These three fields are declared WithEvents, so any Handles clauses on them only take effect
    ''' after instances are assigned, which for the two search fields happens in
    ''' LoadAdvancedSearchSettings.
    ''' </summary>
    Private WithEvents mNSerie As NSerieSeleccion
    Private WithEvents advEmpresaActividad As AdvancedSearch
    Private WithEvents advClienteDireccion As AdvancedSearch

#Region "Trabajos"

    ''' <summary>
    ''' Setting Row on ndTrabajos moves the bound work-order controls to that row, because every
    ''' binding made in BindingDetalleTrabajo uses ndTrabajos as its data source.
    ''' </summary>
    Private Sub GetDatosTrabajo(ByVal row As DataRow)
        ndTrabajos.Row = row
    End Sub
    Private Sub BindingDetalleTrabajo()
        ' WinForms throws if the same control property is bound twice, so MakeBinding makes this
        ' method safe to call again once the first pass has finished.
        If Not Me.MakeBinding Then
            AddBinding(Me.txtCodTrabajo, "Text", "CodTrabajo")
            AddBinding(Me.txtNivelTrabajo, "Text", "Nivel")


            AddBinding(Me.cbxFechaOrdenTrabajo, "BindableValue", "FechaOrden")

            AddBinding(Me.cbxFechaInicioTrabajo, "BindableValue", "FechaInicio")
            AddBinding(Me.cbxFechaPrevEntregaTrabajo, "BindableValue", "FechaPrevistaEntrega")
            AddBinding(Me.cbxFechaFinTrabajo, "BindableValue", "FechaFin")
            AddBinding(Me.txtPedidoCliente, "Text", "PedidoCliente")
            AddBinding(Me.AdvIDArticulo, "Text", "IDArticulo")
            AddBinding(Me.lblDescArticulo, "Text", "DescArticulo")
            AddBinding(Me.txtQPrev, "Value", "QPrev")
            AddBinding(Me.cbxIDUDMedida, "Text", "IDUdMedida")

            AddBinding(Me.cbxEstadoTrabajo, "Value", "Estado")
            AddBinding(Me.cbxTipoFacturacion, "Value", "TipoFacturacion")
            AddBinding(Me.chkTrabajoFacturable, "BindableValue", "Facturable")
            AddBinding(Me.cbxTipoFactAlquiler, "Value", "TipoFactAlquiler")

            AddBinding(Me.txtImporte, "Value", "ImpPrevTrabajoVentaA")

            ' AdvPersonaContacto is bound twice, Value to IDPersona and Text to Nombre, so it
            ' holds both the key and the display name of the contact.
            AddBinding(Me.AdvPersonaContacto, "Value", "IDPersona")
            AddBinding(Me.AdvPersonaContacto, "Text", "Nombre")
            AddBinding(Me.chkTraspasada, "BindableValue", "Traspasada")
            AddBinding(Me.cbxCentroGestionTrabajo, "Value", "IDCentroGestion")

            AddBinding(Me.txtTextoContacto, "Text", "TextoContacto")
            AddBinding(Me.txtTextoActividad, "Text", "TextoActividad")
            AddBinding(Me.cbxFechaActividad, "BindableValue", "FechaActividad")
            AddBinding(Me.txtHoraActividad, "Text", "HoraActividad")

            AddBinding(Me.txtDireccionTrabajo, "Text", "Direccion")
            AddBinding(Me.txtCPClienteTrabajo, "Text", "CodPostal")
            AddBinding(Me.txtPoblacionClienteTrabajo, "Text", "Poblacion")
            AddBinding(Me.txtProvinciaTrabajoCliente, "Text", "Provincia")

            AddBinding(Me.AdvOperarioTrabajo, "Text", "IDOperarioOS")

            AddBinding(Me.chkFianzaContabilizada, "BindableValue", "FianzaContabilizada")
            AddBinding(Me.chkFianzaCompensada, "BindableValue", "FianzaCompensada")
            AddBinding(Me.cbxFechaContabilizacion, "BindableValue", "FechaContabilizacion")
            AddBinding(Me.txtFianza, "Value", "Fianza")

            AddBinding(Me.txtTextoTrabajo, "Text", "Texto")
            AddBinding(Me.txtTextoExternoTrabajo, "Text", "TextoPublico")

            ' The same CodTrabajo and PedidoCliente fields are repeated on the controls of several
            ' tabs (grid, materials, incidents, milestones, operators), so each tab shows which
            ' work order it refers to; AddBinding disables these controls.
            AddBinding(Me.txtTrabajoGrid, "Text", "CodTrabajo")
            AddBinding(Me.txtDescTrabajoGrid, "Text", "PedidoCliente")
            AddBinding(Me.txtTrabajoMateriales, "Text", "CodTrabajo")
            AddBinding(Me.txtDescTrabajoMateriales, "Text", "PedidoCliente")
            AddBinding(Me.txtTrabajoIncidencias, "Text", "CodTrabajo")
            AddBinding(Me.txtDescTrabajoIncidencias, "Text", "PedidoCliente")
            AddBinding(Me.txtTrabajoHitos, "Text", "CodTrabajo")
            AddBinding(Me.txtDescTrabajoHitos, "Text", "PedidoCliente")
            AddBinding(Me.txtTrabajoOperarios, "Text", "CodTrabajo")
            AddBinding(Me.txtDescTrabajoOperarios, "Text", "PedidoCliente")

            Me.MakeBinding = True
        End If
    End Sub

    ''' <summary>
    ''' Binds one control property to a column of ndTrabajos and sets whether the control is
    ''' enabled. Because of Option Compare Text, "codtrabajo" also matches "CodTrabajo", so controls
    ''' bound to CodTrabajo or PedidoCliente are disabled and every other control is enabled. For
    ''' example, txtTrabajoHitos bound to "CodTrabajo" ends up disabled, while txtQPrev bound to
    ''' "QPrev" ends up enabled.
    ''' </summary>
    Private Sub AddBinding(ByVal control As Control, ByVal propertyName As String, ByVal dataMember As String)
        If dataMember = "codtrabajo" Or dataMember = "PedidoCliente" Then
            control.Enabled = False
        Else
            control.Enabled = True
        End If
        control.DataBindings.Add(propertyName, Me.ndTrabajos, dataMember)
    End Sub

#End Region

#Region "Eventos / Carga de Datos y parame / Carga de Acciones"


    ' Recargar Pantalla
    Private Sub MntoAlquiler_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The obra is reloaded from the data provider only when the form is in the SavedRecord
        ' state; in any other state the reload is skipped, and the form's current values stay as
        ' they are.
        If Me.RecordsState = RecordsState.SavedRecord Then
            Me.RefreshAlquiler()
        End If
    End Sub
    ''' <summary>
    ''' -1 is a sentinel meaning "reload the current obra". In that case IDObra is read from
    ''' CurrentRow, and CInt fails if that column is DBNull. A positive value instead navigates to
    ''' that obra through an equality filter on IDObra.
    ''' </summary>
    Private Sub RefreshAlquiler(Optional ByVal intObra As Integer = -1)
        If intObra = -1 Then
            intObra = CInt(Me.CurrentRow("IDObra"))
        End If
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDObra", intObra))
        MyBase.GotoRecord(DataProviderActions.Normal, f, Nothing)
    End Sub

    ' Carga los datos de Pantalla y de los NeedData
    Private Sub MntoAlquiler_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The order matters: LoadNedeedData registers ndTrabajos before any record is loaded, and
        ' LoadFormParams sets blnVerTrabajo, which Configure then reads to decide whether to open
        ' the work-order view.
        If Not Me.DesignMode Then
            Me.LoadERPData()
            Me.LoadNedeedData()
            Me.LoadEnums()
            Me.LoadMonedasInternas()
            Me.LoadToolBarActions()
            Me.LoadGridActions()
            Me.LoadAdvancedSearchSettings()
            Me.LoadFormParams()
            Me.Configure()
        End If
    End Sub

    ' Parámetros Generales
    Private Sub LoadERPData()
        ' Copies three general settings into form fields: the insurance article used for
        ' invoicing, whether rental transfer is automatic (forced to Boolean with CBool), and the
        ' deposit delivery-note type.
        Dim objParam As New Parametro
        Me.mstrIdArticuloFactura = objParam.ArticuloSeguroAlquiler
        Me.mbTransAutoAlquiler = CBool(objParam.TransAutoAlquiler)
        Me.mstrAlbaranDeposito = objParam.TipoAlbaranDeDeposito
    End Sub
    ' Neeed Data
    Private Sub LoadNedeedData()
        ' Sets up ndTrabajos as a child of the main record, linked by IDObra on both sides, so it
        ' loads the work orders of the obra being shown. GridTrabajos is given the same entity and
        ' view names, so grid and detail read the same data.
        Me.ndTrabajos.Name = "Trabajos"
        Me.ndTrabajos.EntityName = "ObraTrabajo"
        Me.GridTrabajos.EntityName = Me.ndTrabajos.EntityName
        Dim aFields() As String = {"IDObra"}
        Me.ndTrabajos.PrimaryDataFields = aFields
        Me.ndTrabajos.SecondaryDataFields = aFields

        Me.ndTrabajos.RelationMode = RelationMode.ChildMode
        Me.ndTrabajos.ViewName = "VFrmAlquilerTrabajos"
        Me.GridTrabajos.ViewName = Me.ndTrabajos.ViewName
        Me.ndTrabajos.UpdateOrder = -1
        ' All of the item's properties must be set before AddDataItem registers it with the form.
        Me.AddDataItem(Me.ndTrabajos)
    End Sub
    Private Sub LoadMonedasInternas()
        ' Runs Moneda.MonedaA as an application task with Nothing as its Date argument and keeps
        ' the returned MonedaInfo in mMonedaA.
        mMonedaA = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Nothing)
    End Sub

    Private Sub LoadToolBarActions()
        ' Each toolbar entry links a caption constant to a handler and an icon, and AddSeparator
        ' splits the entries into groups: addresses and contacts, client, returns and invoicing,
        ' follow-up and incidents, and calendar.
        Me.FormActions.Add(cnDIRECCIONENVIOFACTURA, New ActionProcedure(AddressOf AccionCrearDireccionEnvio), ExpertisApp.GetIcon("find_again.ico"))
        Me.FormActions.Add(cnPERSONASCONTACTO, New ActionProcedure(AddressOf AccionPersonasContacto), ExpertisApp.GetIcon("user1_add.ico"))
        Me.AddSeparator()

        Me.FormActions.Add(cnABRIRCLIENTE, New ActionProcedure(AddressOf AccionAbrirCliente), ExpertisApp.GetIcon("xClientes.ico"))
        Me.FormActions.Add(cnRIESGOCLIENTE, New ActionProcedure(AddressOf AccionCalcularRiesgo), ExpertisApp.GetIcon("scroll_warning.ico"))
        Me.FormActions.Add(cnCAMBIARCLIENTE, New ActionProcedure(AddressOf AccionCambiarCliente), ExpertisApp.GetIcon("users_back.ico"))
        Me.AddSeparator()

        Me.FormActions.Add(cnAVISOSRETORNO, New ActionProcedure(AddressOf AccionAbrirAvisosRetorno), ExpertisApp.GetIcon("chest_into.ico"))
        Me.FormActions.Add(cnRETORNOSMATERIAL, New ActionProcedure(AddressOf AccionRetornosMaterial), ExpertisApp.GetIcon("nut_and_bolt.ico"))
        Me.FormActions.Add(cnPREFACTURACION, New ActionProcedure(AddressOf AccionPreFacturacion), ExpertisApp.GetIcon("index.ico"))
        Me.FormActions.Add(cnFACTURACION, New ActionProcedure(AddressOf AccionFacturacion), ExpertisApp.GetIcon("xFacturacionProyectos.ico"))
        Me.AddSeparator()

        Me.FormActions.Add(cnSEGUIMIENTO, New ActionProcedure(AddressOf AccionSeguimientoAlquiler), ExpertisApp.GetIcon("xEstructuras1.ico"))
        Me.FormActions.Add(cnINCIDENCIASFACTURACION, New ActionProcedure(AddressOf AccionAbrirIncidenciasAlquiler), ExpertisApp.GetIcon("gear_preferences.ico"))
        Me.AddSeparator()

        ' Unlike the entries above, this caption is a literal string instead of a constant.
        Me.FormActions.Add("Ver Calendario Alquiler", New ActionProcedure(AddressOf VerCalendarioAlquiler), ExpertisApp.GetIcon("calendar_preferences.ico"))

    End Sub
    Private Sub LoadGridActions()
        ' These actions belong to individual grids, not to the form toolbar: the invoices grid
        ' gets one, and the material grid gets three (maturities, availability, structure import).
        Me.GridVencimientos.Actions.Add("Abrir Factura Venta", New ActionProcedure(AddressOf AccionAbrirFacturaVenta), ExpertisApp.GetIcon("xFacturaVenta.ico"))
        Me.GridMaterial.Actions.Add("Abrir Vencimientos Materiales", New ActionProcedure(AddressOf CargarFormVencimientos), ExpertisApp.GetIcon("clock_run.ico"))
        Me.GridMaterial.Actions.Add("Ver Disponibilidad", New ActionProcedure(AddressOf AccionVerDisponibilidad), ExpertisApp.GetIcon("help_earth.ico"))
        Me.GridMaterial.Actions.Add("Importar Estructura", New ActionProcedure(AddressOf AccionImportarEstructura), ExpertisApp.GetIcon("xEstructuras1.ico"))
    End Sub

    ' Carga los enums
    Private Sub LoadEnums()
        '***********************************************************
        ' Pestaña Cabecera
        '***********************************************************
        Me.cbxEstado.DataSource = New EnumData("enumocEstado")
        Me.cbxTipoSeguroImporte.DataSource = New EnumData("enumocSegurosTipoImporte")
        ' PopulateValueList fills a grid column's value list from the named enum, so the stored
        ' numeric codes appear as text. The same enum can feed several grids; otaTipoCalcSeg, for
        ' example, is used in both GridSeguros and GridSegurosExcesoContadores.
        EnumData.PopulateValueList("enumTipoFacturacionAlquiler", Me.GridSegurosArticulos.Columns("TipoFactAlquiler"))

        EnumData.PopulateValueList("otaTipoDtos", Me.GridSegurosDtos.Columns("TipoDato"))
        EnumData.PopulateValueList("otaTipoSeguros", Me.GridSeguros.Columns("TipoDato"))
        EnumData.PopulateValueList("otaTipoCalcSeg", Me.GridSeguros.Columns("TipoCalculoSeguro"))
        EnumData.PopulateValueList("TipoExcesosContadores", Me.GridSegurosExcesoContadores.Columns("TipoDato"))
        EnumData.PopulateValueList("otaTipoCalcSeg", Me.GridSegurosExcesoContadores.Columns("TipoCalculoSeguro"))

        '***********************************************************
        ' Pestaña Ordenes
        '***********************************************************
        Me.cbxEstadoDistintoDE.DataSource = New EnumData("enumotEstado")
        Me.cbxEstadoDistintoDE.Value = 3

        Me.cbxEstadoTrabajo.DataSource = New EnumData("enumotEstado")
        Me.cbxTipoFacturacion.DataSource = New EnumData("enumotTipoFacturacion")
        Me.cbxTipoFactAlquiler.DataSource = New EnumData("enumTipoFacturacionAlquiler")
        EnumData.PopulateValueList("enumotEstado", Me.GridTrabajos.Columns("Estado"))
        EnumData.PopulateValueList("enumotTipoFacturacion", Me.GridTrabajos.Columns("TipoFacturacion"))

        '***********************************************************
        ' Pestaña Incidencias
        '***********************************************************
        EnumData.PopulateValueList("enumiaAfectaFactura", Me.GridIncidencias.Columns("AfectaFactura"))

        '***********************************************************
        ' Pestaña Representantes
        '***********************************************************
        EnumData.PopulateValueList("enumOrepComision", Me.GridRepresentantes.Columns("Tipo"))

        '***********************************************************
        ' Pestaña Material
        '***********************************************************
        EnumData.PopulateValueList("enumomEstado", Me.GridMaterial.Columns("Estado"))
        EnumData.PopulateValueList("enumomEstadoFactura", Me.GridMaterial.Columns("EstadoFactura"))
        EnumData.PopulateValueList("enumomATipoFacturacionAlquiler", Me.GridMaterial.Columns("TipoFacturacion"))
        EnumData.PopulateValueList("enumTipoFacturacionAlquiler", Me.GridMaterial.Columns("TipoFactAlquiler"))

        EnumData.PopulateValueList("enumotfTipoFactura", Me.GridVencimientos.Columns("TipoFactura"))

    End Sub

    ' Carga las propiedades para búsquedas avanzadas
    Private Sub LoadAdvancedSearchSettings()
        ' Creating the instances here wires up the WithEvents fields. Each search is set to look
        ' up its entity through the table view of the same name.
        Me.advEmpresaActividad = New AdvancedSearch
        Me.advEmpresaActividad.EntityName = "EmpresaActividad"
        Me.advEmpresaActividad.ViewName = "tbEmpresaActividad"

        Me.advClienteDireccion = New AdvancedSearch
        Me.advClienteDireccion.EntityName = "ClienteDireccion"
        Me.advClienteDireccion.ViewName = "tbClienteDireccion"

    End Sub

    ' Realiza la configuración inicial visual del form
    Private Sub Configure()
        ' The blocked-state label text is translated, and the warning labels are turned red. The
        ' radio buttons and the material filter checkbox get their initial selections.
        Me.lblBloqueado.Text = ExpertisApp.Traslate(Me.lblBloqueado.Text)
        Me.lblBloqueado.ForeColor = Color.Red

        Me.lblFianzaObligatoria.ForeColor = Color.Red
        Me.lblTextoInfo.ForeColor = Color.Red
        Me.lblAsterisco.ForeColor = Color.Red
        Me.rbtPorOServicio.Checked = True
        Me.rbtMaterialOServicio.Checked = True
        Me.rbtIncidenciasOServicio.Checked = True
        Me.rbtHitosOServicio.Checked = True
        Me.rbtOperariosOServicio.Checked = True
        Me.rbtVerFicha.Checked = True
        Me.rbtMaximizarTree.Checked = True
        Me.chkFiltrarPorMaterial.Checked = True
        ' Both management-centre flags start out False each time the form is configured.
        Me.mblnCentroGestionTrabajo = False
        Me.mblnCentroGestion = False
        If Me.blnVerTrabajo Then
            ControlesVerTrabajo()
        End If

    End Sub
    Private Sub ControlesVerTrabajo()
        ' Opens the Ordenes tab and selects the view-card and maximised-tree options. The last two
        ' choices repeat what Configure has just set.
        Me.TabAlquiler.TabPages("Ordenes").Selected = True
        Me.rbtVerFicha.Checked = True
        Me.rbtMaximizarTree.Checked = True
    End Sub

    ' Carga los parámetros del form
    Private Sub LoadFormParams()
        ' Params has to be a Hashtable, because DirectCast throws for any other type. When there
        ' is no IDObra key, iIDObra stays 0 and no navigation takes place.
        If Not IsNothing(Me.Params) Then
            Dim h As Hashtable = DirectCast(Me.Params, Hashtable)
            Dim iIDObra As Integer
            ' Obra
            If h.ContainsKey("IDObra") Then
                iIDObra = CType(h("IDObra"), Integer)
            End If
            ' When VerTrabajo is present, this method only records the flag and the work order and
            ' does no navigation, even if IDObra is also given. A missing IDTrabajo key becomes 0.
            ' For example, {IDObra=25} navigates to obra 25, while {IDObra=25, VerTrabajo=True,
            ' IDTrabajo=7} only sets blnVerTrabajo and intTrabajoActual=7.
            If h.ContainsKey("VerTrabajo") Then
                Me.blnVerTrabajo = CType(h("VerTrabajo"), Boolean)
                Me.intTrabajoActual = CType(h("IDTrabajo"), Integer)
            Else
                If iIDObra > 0 Then
                    MyBase.GotoRecord(DataProviderActions.Normal, New NumberFilterItem("IDObra", iIDObra), MyBase.CurrentData())
                End If
            End If

        End If
    End Sub

    ' Crea una Dirección de Envío
    Private Sub AccionCrearDireccionEnvio()
        ' Nothing happens unless a client code has been entered. The dialog is given the client,
        ' the obra and the address type, so the new shipping address is created for this client in
        ' the context of this rental.
        If Length(Me.AdvIDCliente.Text) > 0 Then
            Dim objDireccion As New frmAddDireccion.AddDireccionInfo
            objDireccion.strIDCliente = Me.AdvIDCliente.Text
            objDireccion.strDescCliente = Me.ulDescCliente.Text
            objDireccion.strCifCliente = Me.txtCifCliente.Text
            objDireccion.TipoDireccion = enumcdTipoDireccion.ClienteEnvio

            ' NUEVO DIALOGO
            objDireccion.TipoAlquiler = frmAddDireccion.enumTipoAlquiler.Obra
            objDireccion.intIDObra = CType(Me.CurrentRow("IDObra"), Integer)
            objDireccion.strNObra = Me.txtNObra.Text


            Dim frmDireccion As New frmAddDireccion
            Dim intIDDireccion As Integer
            Dim strDescripcion As String = String.Empty
            frmDireccion.OpenAddDireccion(objDireccion, intIDDireccion, strDescripcion)
            ' A new address counts only if intIDDireccion is above 0 after the dialog. Its ID goes
            ' into the current row, and RecordsState changes to NewDetail, so the change is
            ' treated as pending and has to be saved.
            If intIDDireccion > 0 Then
                Me.CurrentRow("IDDireccion") = intIDDireccion
                Me.advIDAlmacen.Value = strDescripcion
                Me.RecordsState = RecordsState.NewDetail
            End If
        End If
    End Sub
    Private Sub AccionPersonasContacto()
        Dim intValidar As Integer
        ' Both the client and the obra must be non-empty before the contacts dialog opens, because
        ' their values are converted with CStr and CInt for the call.
        intValidar = If(Length(Me.CurrentRow("IDCliente")) > 0 AndAlso Length(Me.CurrentRow("IDObra")) > 0, 1, 0)
        If intValidar <> 0 Then
            Dim frmPersContacto As New FrmPersonaContacto
            frmPersContacto.AbrirPersonaContacto(FrmPersonaContacto.TipoContacto.Obra, CStr(Me.CurrentRow("IDCliente")), CInt(Me.CurrentRow("IDObra")), FrmPersonaContacto.TipoCliente.Cliente)
        End If
    End Sub

    ' Calcula el Riesgo
    Private Sub AccionCalcularRiesgo()
        ' Comprobar si el cliente tiene Riesgo
        If Nz(CurrentRow("Riesgo"), False) Then
            ' Cliente con Riesgo
            Dim objRiesgoCliente As New RiesgoCliente
            objRiesgoCliente.OpenForm(Me.AdvIDCliente.Text)
        Else
            ' Cliente Sin Riesgo
            ExpertisApp.GenerateMessage("El Cliente ' " & Me.AdvIDCliente.Text & " ' no tiene riesgo.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub AccionAbrirCliente()
        ' Opens the client maintenance program filtered by the client code as a string equality
        ' filter, and only when a code has been entered.
        If Length(Me.AdvIDCliente.Text) > 0 Then
            Dim f As New Filter
            f.Add("IDCliente", FilterOperator.Equal, Me.AdvIDCliente.Text, FilterType.String)
            ExpertisApp.OpenForm("MCLIENTE", f)
        End If
    End Sub

    Private Sub AccionSeguimientoAlquiler()
        'Abrir pantalla seguimiento alquiler
        Dim f As New Filter

        ' The obra is passed as a numeric equality filter, so the follow-up program opens
        ' positioned on this rental.
        f.Add("IDObra", FilterOperator.Equal, Me.CurrentRow("IDObra"), FilterType.Numeric)
        ExpertisApp.OpenForm("SEGALQUI", f)

    End Sub

    Private Sub AccionAbrirIncidenciasAlquiler()
        ' The incidents form is shown modally and disposed once it closes. Only then does the
        ' Requery button click reload the data, so changes made in the dialog are visible.
        Dim frmIncidenciasAlquiler As New frmIncidenciasAlquiler
        frmIncidenciasAlquiler.IDObra = CType(Me.CurrentRow("IDObra"), Integer)
        frmIncidenciasAlquiler.NObra = CType(Me.CurrentRow("NObra"), String)
        frmIncidenciasAlquiler.ShowDialog()
        frmIncidenciasAlquiler.Dispose()

        ' refrescar la pestaña
        Me.Requery.InvokeOnClick()
    End Sub
    Private Sub AccionAbrirAvisosRetorno()
        Dim ht As New Hashtable
        ' Here the obra travels only as a parameter in the Hashtable, and the filter argument is
        ' Nothing.
        ht("IDObra") = Me.CurrentRow("IDObra")
        ExpertisApp.OpenForm("AVISRET", Nothing, ht)
    End Sub
    Private Sub AccionRetornosMaterial()
        Dim ht As New System.Collections.Hashtable
        Dim fh As Filter
        ht("IDObra") = Me.CurrentRow("IDObra")
        ht("NObra") = Me.txtNObra.Text
        ' Any open instance of the returns program is closed first, so the form that opens next
        ' receives the current obra's parameters and does not stay on an earlier obra. fh is never
        ' assigned, so OpenForm gets no filter and reads the obra from the Hashtable.
        If ExpertisApp.IsFormOpen(ExpertisApp.FindProgram("RETFACTALQ").ProgramID) Then
            ExpertisApp.CloseForm(ExpertisApp.FindProgram("RETFACTALQ").ProgramID)
        End If
        ExpertisApp.OpenForm("RETFACTALQ", fh, ht)
    End Sub

    Private Sub AccionPreFacturacion()
        ' Pre-invoicing gets the same IDObra and NObra parameters with no filter. Unlike the
        ' returns action, it does not close an instance that is already open.
        Dim ht As New System.Collections.Hashtable
        Dim fh As Filter
        ht("IDObra") = Me.CurrentRow("IDObra")
        ht("NObra") = Me.txtNObra.Text

        ' Abrir la pantalla de consolidar obra.
        ExpertisApp.OpenForm("CONSOB", fh, ht)

    End Sub

    Private Sub AccionFacturacion()
        ' Invoicing opens the rental invoicing program with IDObra and NObra in the Hashtable, and
        ' the filter argument is again an unassigned, empty fh.
        Dim ht As New System.Collections.Hashtable
        Dim fh As Filter
        ht("IDObra") = Me.CurrentRow("IDObra")
        ht("NObra") = Me.txtNObra.Text
        ' abrimos la pantalla de facturar alquiler
        ExpertisApp.OpenForm("FACTALQUILER", fh, ht)

    End Sub
#End Region

End Class
