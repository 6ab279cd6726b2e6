' Sets up the screen for maintaining a budget and its seven detail grids: works, materials, MOD,
' centres, expenses, miscellaneous and measurements. Option Compare Text makes string comparisons
' in this file case-insensitive. On Load it reads the user's management centre and parameter
' defaults, then creates the detail data providers keyed by IDPresup. After that it registers
' toolbar and grid actions, fills enum lists, stores currency rounding, and sets the initial
' control state. The works provider ndTrabajos is shared state: BindingDetalleTrabajo binds the
' work-detail controls to it, and GetDatosTrabajo moves its current row.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.Enumeraciones
Imports Cyrinex.Expertis.Engine.UI
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.ECO
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Obras
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Business.LOGISTICA

Partial Public Class MntoObraPresup
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    ''' <summary>
    ''' Declared WithEvents so that handlers in this class can attach to its events with a Handles
    ''' clause.
    ''' </summary>
    Protected WithEvents sctTipoIncremento As AdvancedSearch
    Protected WithEvents AdvDireccionEnvio As AdvancedSearch
    ''' <summary>
    ''' Sets the current row of the works provider, which is the data source for every control bound
    ''' by BindingDetalleTrabajo and AddBinding.
    ''' </summary>
    Protected Overridable Sub GetDatosTrabajo(ByVal row As DataRow)
        ndTrabajos.Row = row
    End Sub

    ''' <summary>
    ''' The MakeBinding flag makes this run only once per form. WinForms throws an ArgumentException
    ''' if a second binding is added to the same control property, so calling it again without the
    ''' guard would fail. Every binding targets ndTrabajos, so that provider must already exist
    ''' (LoadNedeedDataTrabajos).
    ''' </summary>
    Protected Overridable Sub BindingDetalleTrabajo()
        If Me.MakeBinding = False Then
            AddBinding(Advtipotrabajo, "Text", "IDTipoTrabajo")
            AddBinding(Advsubtipotrabajo, "Text", "IDSubTipoTrabajo")
            AddBinding(AdvSubSubTipoTrabajo, "Text", "SubSubTipoTrabajo")
            AddBinding(txtCodTrabajo, "Text", "CodTrabajo")
            AddBinding(txtDescTrabajo, "Text", "DescTrabajo")
            AddBinding(cbxIDUDMedida, "Text", "IDUdMedida")
            ' Numeric controls bind their Value property, while code and text fields bind Text.
            AddBinding(txtQPresup, "Value", "QPresup")
            AddBinding(ntxQUnidad, "Value", "QUnidad")
            AddBinding(txtImpUnitario, "Value", "ImpPresupTrabajoA")
            AddBinding(txtMargenTrabajoFicha, "Value", "MargenTrabajo")
            AddBinding(txtImpUnitarioVta, "Value", "ImpPresupTrabajoVentaA")
            AddBinding(cbxTipoCoste, "Value", "TipoCosteDI")
            AddBinding(cbxTipoLinea, "Value", "TipoLinea")
            ' The check box and the date combos bind BindableValue rather than Checked or Text.
            AddBinding(Me.chkNoAcumular, "BindableValue", "NoAcumular")
            AddBinding(AdvIDArticulo, "Text", "IDArticulo")
            AddBinding(txtSecuencia, "Text", "Secuencia")
            AddBinding(txtDuracionPresup, "Value", "DuracionPresup")
            AddBinding(txtSolapeAnt, "Text", "Solape")
            AddBinding(txtNivelTrabajo, "Text", "Nivel")
            AddBinding(cbxFechaInicioTrabajo, "BindableValue", "FechaInicio")
            AddBinding(cbxFechaFinTrabajo, "BindableValue", "FechaFin")
            AddBinding(txtNumPedido, "Text", "NumeroPedido")
            AddBinding(cbxIDCentroGestion, "Value", "IDCentroGestion")

            AddBinding(txtTextoTrabajo, "Text", "Texto")
            AddBinding(txtIncremento, "Value", "Incremento")

            'Añadidos en el control contenedor
            AddBinding(txtTrabajoGrid, "Text", "CodTrabajo")
            ' The same CodTrabajo and DescTrabajo fields are bound into each tab's header. Every
            ' tab therefore shows the work that is current in ndTrabajos.
            AddBinding(txtDescTrabajoGrid, "Text", "DescTrabajo")

            ' Header of the full-detail view, bound to the same code and description as the grid
            ' header.
            AddBinding(txtTrabajoCompleto, "Text", "CodTrabajo")
            AddBinding(txtDescTrabajoCompleto, "Text", "DescTrabajo")

            AddBinding(txtTrabajoMat, "Text", "CodTrabajo")
            AddBinding(txtDescTrabajoMat, "Text", "DescTrabajo")
            AddBinding(txtTrabajoMod, "Text", "CodTrabajo")
            AddBinding(txtDescTrabajoMod, "Text", "DescTrabajo")
            AddBinding(txtTrabajoCentros, "Text", "CodTrabajo")
            AddBinding(txtDescTrabajoCentros, "Text", "DescTrabajo")
            AddBinding(txtTrabajoGastos, "Text", "CodTrabajo")
            AddBinding(txtDescTrabajoGastos, "Text", "DescTrabajo")
            AddBinding(txtTrabajoVarios, "Text", "CodTrabajo")
            AddBinding(txtDescTrabajoVarios, "Text", "DescTrabajo")
            AddBinding(txtTrabajoMedicion, "Text", "CodTrabajo")
            AddBinding(txtDescTrabajoMediciones, "Text", "DescTrabajo")
            ' Totals for the work appear only here, while QPresup is repeated below on each cost
            ' tab.
            AddBinding(txtPresupTrabajo, "Value", "ImpPresupQTrabajoA")
            AddBinding(txtPresupVentaTrabajo, "Value", "ImpPresupQTrabajoVentaA")
            AddBinding(txtQPresupTrabajoMat, "Value", "QPresup")
            AddBinding(txtQPresupTrabajoMod, "Value", "QPresup")
            AddBinding(txtQPresupTrabajoCentros, "Value", "QPresup")
            AddBinding(txtQPresupTrabajoGastos, "Value", "QPresup")
            AddBinding(txtQPresupTrabajoVarios, "Value", "QPresup")
            AddBinding(txtQPresupTrabajoMediciones, "Value", "QPresup")
            ' Set only after all bindings succeed; an exception part way through leaves the flag
            ' False.
            MakeBinding = True
        End If

    End Sub

    ''' <summary>
    ''' Enables the control before binding, so any control bound here ends up enabled whatever its
    ''' designer setting was. The data source is fixed to ndTrabajos, so this helper cannot bind to
    ''' the other providers.
    ''' </summary>
    Protected Overridable Sub AddBinding(ByVal control As Control, ByVal propertyName As String, ByVal dataMember As String)
        control.Enabled = True

        control.DataBindings.Add(propertyName, ndTrabajos, dataMember)

    End Sub

    ''' <summary>
    ''' DesignMode is checked so that the designer, which instantiates the form, does not run data
    ''' loading. The order matters. LoadERPData sets mblnAplicarMultinivel and
    ''' mblnGestionConstructoras, which are read later by LoadNedeedDataTrabajos and Configure. The
    ''' grids receive their actions and enum lists after the providers are created.
    ''' </summary>
    Protected Overridable Sub MntoObraPresup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            LoadERPData()

            LoadNedeedData()
            LoadToolBarActions()
            LoadGridActions()

            LoadEnums()

            LoadMonedasInternas()

            Configure()

            LoadPermisos()

        End If

    End Sub


    ''' <summary>
    ''' Fills the module fields that later steps depend on: management centre, default hour code and
    ''' unit, and three flags read during setup.
    ''' </summary>
    Protected Overridable Sub LoadERPData()
        Dim userCGInfo As New UsuarioCentroGestion.UsuarioCentroGestionInfo
        ' ExecuteTask receives the newly created info object as its argument and returns the
        ' filled result, which replaces it.
        userCGInfo = ExpertisApp.ExecuteTask(Of UsuarioCentroGestion.UsuarioCentroGestionInfo, UsuarioCentroGestion.UsuarioCentroGestionInfo) _
            (AddressOf UsuarioCentroGestion.ObtenerUsuarioCentroGestion, userCGInfo)
        mstrIDCGestion = userCGInfo.IDCentroGestion

        Dim pParametro As New Parametro
        mstrIDHora = pParametro.HoraPred
        mstrIDUDMedida = pParametro.UdMedidaPred
        mblnGestionConstructoras = pParametro.GestionConstructoras
        blnNoAcumular = pParametro.NoAcumularEnTrabajo
        mblnAplicarMultinivel = pParametro.AplicarMultinivelEnObras


        Dim dts As DataTable

        ' The hour description is looked up only when Length reports a non-empty default hour
        ' code. Only the first row returned is read. If nothing is found, mstrDescHora keeps its
        ' previous value.
        If Length(mstrIDHora) > 0 Then
            dts = (New Hora).SelOnPrimaryKey(mstrIDHora)
            If Not dts Is Nothing AndAlso dts.Rows.Count > 0 Then
                mstrDescHora = dts.Rows(0)("DescHora")
            End If
        End If
    End Sub


#Region " Inicialización "

    ''' <summary>
    ''' Each call creates one provider and registers it with AddDataItem. Every detail entity is
    ''' linked to the budget through IDPresup.
    ''' </summary>
    Protected Overridable Sub LoadNedeedData()
        LoadNedeedDataTrabajos()
        LoadNedeedDataMateriales()
        LoadNedeedDataMOD()
        LoadNedeedDataCentros()
        LoadNedeedDataGastos()
        LoadNedeedDataVarios()
        LoadNedeedDataMediciones()
    End Sub

    ''' <summary>
    ''' The grid takes its entity and view names from the provider, so the two stay in step.
    ''' </summary>
    Protected Overridable Sub LoadNedeedDataTrabajos()
        ' Datos Trabajos
        ndTrabajos = New Engine.UI.ProviderNeededData
        ndTrabajos.Name = "Trabajos"
        ndTrabajos.EntityName = "ObraTrabajoPresup"
        GridTrabajos.EntityName = ndTrabajos.EntityName
        ' The same single-field array is used for both sides of the relation, so detail rows join
        ' the master on IDPresup = IDPresup.
        Dim strCampos As String() = New String() {"IDPresup"}
        ndTrabajos.PrimaryDataFields = strCampos
        ndTrabajos.SecondaryDataFields = strCampos
        ndTrabajos.RelationMode = RelationMode.OneMasterToOneDetail
        ' The multi-level view is chosen from the parameter read in LoadERPData. If that method
        ' has not run, the flag is still False and the flat view is used.
        If mblnAplicarMultinivel = True Then
            ndTrabajos.ViewName = "VFrmObraPresupTrabajosMultinivel"
        Else
            ndTrabajos.ViewName = "vFrmObraPresupTrabajos"
        End If
        GridTrabajos.ViewName = ndTrabajos.ViewName
        ' UpdateOrder is set only on the works provider; the other providers leave it unchanged.
        ndTrabajos.UpdateOrder = -1

        Me.AddDataItem(ndTrabajos)

    End Sub

    ''' <summary>
    ''' Same pattern as the works provider, with a fixed view.
    ''' </summary>
    Protected Overridable Sub LoadNedeedDataMateriales()
        ' Datos Materiales
        ndMateriales = New Engine.UI.ProviderNeededData
        ndMateriales.Name = "Materiales"
        ndMateriales.EntityName = "ObraPresupMaterial"
        GridMateriales.EntityName = ndMateriales.EntityName
        Dim strCampos As String() = New String() {"IDPresup"}
        ndMateriales.PrimaryDataFields = strCampos
        ndMateriales.SecondaryDataFields = strCampos
        ndMateriales.RelationMode = RelationMode.OneMasterToOneDetail
        ndMateriales.ViewName = "vFrmObraPresupMateriales"
        GridMateriales.ViewName = ndMateriales.ViewName
        Me.AddDataItem(ndMateriales)

    End Sub

    ''' <summary>
    ''' Same pattern for the MOD entity.
    ''' </summary>
    Protected Overridable Sub LoadNedeedDataMOD()
        ' Datos MOD
        ndMOD = New Engine.UI.ProviderNeededData
        ndMOD.Name = "MOD"
        ndMOD.EntityName = "ObraPresupMOD"
        GridMOD.EntityName = ndMOD.EntityName
        Dim strCampos As String() = New String() {"IDPresup"}
        ndMOD.PrimaryDataFields = strCampos
        ndMOD.SecondaryDataFields = strCampos
        ndMOD.RelationMode = RelationMode.OneMasterToOneDetail
        ndMOD.ViewName = "vFrmObraPresupMOD"
        GridMOD.ViewName = ndMOD.ViewName
        Me.AddDataItem(ndMOD)


    End Sub

    ''' <summary>
    ''' Same pattern for centres.
    ''' </summary>
    Protected Overridable Sub LoadNedeedDataCentros()
        ' Datos Centros
        ndCentros = New Engine.UI.ProviderNeededData
        ndCentros.Name = "Centros"
        ndCentros.EntityName = "ObraPresupCentro"
        GridCentros.EntityName = ndCentros.EntityName
        Dim strCampos As String() = New String() {"IDPresup"}
        ndCentros.PrimaryDataFields = strCampos
        ndCentros.SecondaryDataFields = strCampos
        ndCentros.RelationMode = RelationMode.OneMasterToOneDetail
        ndCentros.ViewName = "vFrmObraPresupCentro"
        GridCentros.ViewName = ndCentros.ViewName
        Me.AddDataItem(ndCentros)

    End Sub

    ''' <summary>
    ''' Same pattern for expenses.
    ''' </summary>
    Protected Overridable Sub LoadNedeedDataGastos()
        ' Datos Gastos
        ndGastos = New Engine.UI.ProviderNeededData
        ndGastos.Name = "Gastos"
        ndGastos.EntityName = "ObraPresupGasto"
        GridGastos.EntityName = ndGastos.EntityName
        Dim strCampos As String() = New String() {"IDPresup"}
        ndGastos.PrimaryDataFields = strCampos
        ndGastos.SecondaryDataFields = strCampos
        ndGastos.RelationMode = RelationMode.OneMasterToOneDetail
        ndGastos.ViewName = "vFrmObraPresupGasto"
        GridGastos.ViewName = ndGastos.ViewName
        Me.AddDataItem(ndGastos)

    End Sub

    ''' <summary>
    ''' Same pattern for miscellaneous lines.
    ''' </summary>
    Protected Overridable Sub LoadNedeedDataVarios()
        ' Datos Varios
        ndVarios = New Engine.UI.ProviderNeededData
        ndVarios.Name = "Varios"
        ndVarios.EntityName = "ObraPresupVarios"
        GridVarios.EntityName = ndVarios.EntityName
        Dim strCampos As String() = New String() {"IDPresup"}
        ndVarios.PrimaryDataFields = strCampos
        ndVarios.SecondaryDataFields = strCampos
        ndVarios.RelationMode = RelationMode.OneMasterToOneDetail
        ndVarios.ViewName = "vFrmObraPresupVarios"
        GridVarios.ViewName = ndVarios.ViewName
        Me.AddDataItem(ndVarios)

    End Sub

    ''' <summary>
    ''' The measurements provider is always created. Its tab is only hidden by
    ''' ControlesConstructoras when the constructoras flag is off.
    ''' </summary>
    Protected Overridable Sub LoadNedeedDataMediciones()
        ' Datos Mediciones
        ndMediciones = New Engine.UI.ProviderNeededData
        ndMediciones.Name = "Mediciones"
        ndMediciones.EntityName = "ObraPresupMedicion"
        GridMediciones.EntityName = ndMediciones.EntityName
        Dim strCampos As String() = New String() {"IDPresup"}
        ndMediciones.PrimaryDataFields = strCampos
        ndMediciones.SecondaryDataFields = strCampos
        ndMediciones.RelationMode = RelationMode.OneMasterToOneDetail
        ndMediciones.ViewName = "vFrmObraPresupMedicion"
        GridMediciones.ViewName = ndMediciones.ViewName
        Me.AddDataItem(ndMediciones)

    End Sub

    ''' <summary>
    ''' Actions are added in display order, with AddSeparator splitting them into groups. Several
    ''' captions come from class constants (cnPRESUPENOBRA, cnADDPRESUPENOBRA, cnBC3,
    ''' cnABRIRPROYECTO). The send-to-Project entry is the only one added without an icon.
    ''' </summary>
    Protected Overridable Sub LoadToolBarActions()

        FormActions.Add("Nueva Revisión Presupuesto", New ActionProcedure(AddressOf AccionNuevaRevision), ExpertisApp.GetIcon("xPresupuestos.ico"))
        AddSeparator()
        FormActions.Add("Estructura Presupuesto", New ActionProcedure(AddressOf AccionEstructuraPresupuesto), ExpertisApp.GetIcon("xEstructuras1.ico"))

        AddSeparator()
        FormActions.Add("Enviar a Microsoft Project", New ActionProcedure(AddressOf CargarMsProject))
        AddSeparator()
        FormActions.Add("Copiar Presupuesto", New ActionProcedure(AddressOf AccionCopiarPresupuesto), ExpertisApp.GetIcon("address_bookAdd.ico"))
        'Generar Obra...
        FormActions.Add(MntoObraPresup.cnPRESUPENOBRA, New ActionProcedure(AddressOf AccionGenerarObra), ExpertisApp.GetIcon("cube_molecule_preferences.ico"))
        ' Add Presupuesto en Obra
        FormActions.Add(MntoObraPresup.cnADDPRESUPENOBRA, New ActionProcedure(AddressOf AccionAddPresupuestoEnObra), ExpertisApp.GetIcon("cube_molecule_add.ico"))
        ' Recalcular Presupuesto 
        FormActions.Add("Recalcular Presupuesto", New ActionProcedure(AddressOf AccionRecalcularPresupuesto), ExpertisApp.GetIcon("calculator.ico"))
        AddSeparator()
        'DireccionesEnvio
        FormActions.Add("Direcciones de Envío", New ActionProcedure(AddressOf AccionAbrirDireccionesEnvio), ExpertisApp.GetIcon("find_again.ico"))
        AddSeparator()
        'Importar BC3
        FormActions.Add(cnBC3, New ActionProcedure(AddressOf AccionImportarBC3), ExpertisApp.GetIcon("text_ok.ico"))
        AddSeparator()
        ' Añadido para la apertura del proyecto relacionado
        FormActions.Add(cnABRIRPROYECTO, New ActionProcedure(AddressOf AccionAbrirObra), ExpertisApp.GetIcon("xProyectos.ico"))
    End Sub


    ''' <summary>
    ''' Only the works and materials grids receive their own actions.
    ''' </summary>
    Protected Overridable Sub LoadGridActions()
        LoadGridTrabajos()
        LoadGridMateriales()
    End Sub

    ''' <summary>
    ''' The new-work action uses the cnNUEVOTRABAJO constant as its caption; the other two use
    ''' literal captions.
    ''' </summary>
    Protected Overridable Sub LoadGridTrabajos()
        ' Acciones de datos Trabajos
        GridTrabajos.Actions.Add(cnNUEVOTRABAJO, New ActionProcedure(AddressOf AccionNuevoTrabajo), ExpertisApp.GetIcon("xPrepExpediciones.ico"))
        GridTrabajos.AddSeparator()
        GridTrabajos.Actions.Add("Ver Desglose Trabajo", New ActionProcedure(AddressOf AccionDesgloseTrabajo), ExpertisApp.GetIcon("xTesoreria.ico"))
        GridTrabajos.Actions.Add("Ver Ficha Trabajo", New ActionProcedure(AddressOf AccionVerFicha), ExpertisApp.GetIcon("window.ico"))

    End Sub

    ''' <summary>
    ''' Both material actions take their captions from class constants.
    ''' </summary>
    Protected Overridable Sub LoadGridMateriales()
        ' Acciones de datos Materiales      
        GridMateriales.Actions.Add(cnABRIRMATERIAL, New ActionProcedure(AddressOf AccionAbrirMaterial), ExpertisApp.GetIcon("xArticulos.ico"))
        GridMateriales.Actions.Add(cnIMPORTARESTRUCTURA, New ActionProcedure(AddressOf AccionImportarEstructura), ExpertisApp.GetIcon("xEstructuras1.ico"))
    End Sub

    ''' <summary>
    ''' Grid columns get value lists, and the two detail combos get EnumData sources of the same
    ''' enums. The grid and its form therefore show the same cost-type and line-type values.
    ''' TipoIncremento uses the yes/no enum in three grids, even when ControlesConstructoras hides
    ''' those columns.
    ''' </summary>
    Protected Overridable Sub LoadEnums()
        ' TipoCoste
        EnumData.PopulateValueList("enumtcdiTipoCoste", GridTrabajos.Columns("TipoCosteDI"))
        EnumData.PopulateValueList("enumTipoLineaTrabajo", GridTrabajos.Columns("TipoLinea"))
        EnumData.PopulateValueList("enumSiNo", GridMateriales.Columns("TipoIncremento"))
        EnumData.PopulateValueList("enumSiNo", GridMOD.Columns("TipoIncremento"))
        EnumData.PopulateValueList("enumSiNo", GridCentros.Columns("TipoIncremento"))
        ' Combo apartado Costes de Producción
        cbxTipoCoste.DataSource = New EnumData("enumtcdiTipoCoste")
        ' Combo que da el tipo de Línea del Trabajo
        cbxTipoLinea.DataSource = New EnumData("enumTipoLineaTrabajo")
    End Sub


    ''' <summary>
    ''' Both currencies are requested for today's date through ExecuteTask. Currency A's price and
    ''' amount decimal counts are stored into shared fields of ObraPresupGeneral, so they apply
    ''' beyond this form instance.
    ''' </summary>
    Protected Overridable Sub LoadMonedasInternas()
        Dim objMonedaAInfo As MonedaInfo
        objMonedaAInfo = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Today.Date)

        Dim objMonedaBInfo As MonedaInfo
        objMonedaBInfo = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaB, Today.Date)

        ObraPresupGeneral.mintRedondeoPrecA = objMonedaAInfo.NDecimalesPrecio
        ObraPresupGeneral.mintRedondeoA = objMonedaAInfo.NDecimalesImporte

    End Sub

    ''' <summary>
    ''' Sets the default choice of each radio group, the grid view and the minimised tree, and turns
    ''' on percentage display. It then applies the constructoras visibility rules.
    ''' </summary>
    Protected Overridable Sub Configure()

        rbtPresupTrabajos.Checked = True
        rbtPresupMat.Checked = True
        rbtPresupMod.Checked = True
        rbtPresupCentros.Checked = True
        rbtPresupGastos.Checked = True
        rbtPresupVarios.Checked = True
        rbtPresupMedicion.Checked = True
        rbtVerGrid.Checked = True
        rbtMinimizarTree.Checked = True
        chkVerPorcentajes.Checked = True

        ControlesConstructoras()

    End Sub

    ''' <summary>
    ''' One flag drives all of these: when mblnGestionConstructoras is False, the measurements tab
    ''' is hidden. The Secuencia and TipoIncremento columns in the materials, MOD and centres grids
    ''' are hidden as well. The flag is read in LoadERPData, which must run first.
    ''' </summary>
    Protected Overridable Sub ControlesConstructoras()

        TabPageMediciones.TabVisible = mblnGestionConstructoras

        GridMateriales.Columns("Secuencia").Visible = mblnGestionConstructoras
        GridMateriales.Columns("TipoIncremento").Visible = mblnGestionConstructoras
        GridMOD.Columns("Secuencia").Visible = mblnGestionConstructoras
        GridMOD.Columns("TipoIncremento").Visible = mblnGestionConstructoras
        GridCentros.Columns("Secuencia").Visible = mblnGestionConstructoras
        GridCentros.Columns("TipoIncremento").Visible = mblnGestionConstructoras

    End Sub


#End Region


End Class
