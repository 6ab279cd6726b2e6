' Sets up the project maintenance form when it loads. First it reads the user's management centre
' and the global parameters. Then it registers one detail data provider per project section, each
' linked to the header by IDObra, and gives each one's entity and view to its grid. Finally it
' builds the toolbar and the grid actions. The detail controls for a work item are bound to the
' Trabajos provider, so that provider must exist before BindingDetalleTrabajo runs. LoadERPData
' must run before the providers and the toolbar are built, because its flags choose the Trabajos
' view and whether the analytics action appears.
Option Compare Text

Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Comunes
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DDL
Imports Cyrinex.Expertis.Engine.Applications
Imports Cyrinex.Expertis.Engine.DAConstants
Imports Cyrinex.Expertis.Engine.DAConstants.Helper
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Contabilidad
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Compra
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.SEPA
Imports Cyrinex.Expertis.Business.RecursosHumanos
Imports Cyrinex.Expertis.Business.Politicas
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Security
Imports System.Xml
Imports Cyrinex.Expertis.Engine.Global
Imports Express = Cyrinex.Expertis.Engine.Expression
Imports Cyrinex.Expertis.Business.BusinessEnum


Partial Public Class MntoObras

  Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Datos generales del Trabajo "

  ''' <summary>
  ''' Declared WithEvents so that Handles clauses can attach to this search control's events.
  ''' </summary>
  Private WithEvents sctTipoIncremento As AdvancedSearch
#End Region

#Region " Direcciones de envío "

  ''' <summary>
  ''' Declared WithEvents so that the shipping-address search's events can be handled through
  ''' Handles clauses.
  ''' </summary>
  Private WithEvents AdvDireccionEnvio As AdvancedSearch

#End Region

  ''' <summary>
  ''' Every control in BindingDetalleTrabajo is bound to ndTrabajos. Pointing the provider at
  ''' another row is how a caller moves the whole work-detail panel to that row.
  ''' </summary>
  Protected Overridable Sub GetDatosTrabajo(ByVal row As DataRow)
    'Asignamos el ndTrabajos a la fila que corresponda del datatable
    ndTrabajos.Row = row
  End Sub

  ''' <summary>
  ''' Adds every work-detail binding in a single pass. The same CodTrabajo and DescTrabajo fields
  ''' are also bound to the header text boxes above each sub-grid, so those captions follow the
  ''' current work row.
  ''' </summary>
  Protected Overridable Sub BindingDetalleTrabajo()
    ' MakeBinding makes this run only once. WinForms throws an ArgumentException if the same
    ' property of a control is data-bound twice, so a second call without this guard would fail.
    If Not MakeBinding Then
      'Datos Generales
      Call AddBinding(AdvTipoTrabajo, "Text", "IDTipoTrabajo")
      Call AddBinding(AdvSubTipoTrabajo, "Text", "IDSubTipoTrabajo")
      Call AddBinding(AdvSubSubTipoTrabajo, "Text", "SubSubTipoTrabajo")
      Call AddBinding(txtCodTrabajo, "Text", "CodTrabajo")
      Call AddBinding(txtDescTrabajo, "Text", "DescTrabajo")
      Call AddBinding(cbxIDUDMedida, "Text", "IDUdMedida")
      Call AddBinding(ntxQUnidad, "Value", "QUnidad")
      Call AddBinding(txtQPrev, "Value", "QPrev")
      Call AddBinding(txtQPrevResponsable, "Value", "QPrevResponsable")
      Call AddBinding(txtQReal, "Value", "QReal")
      Call AddBinding(txtImpUnitario, "Value", "ImpPrevTrabajoA")
      Call AddBinding(txtMargenTrabajoFicha, "Value", "MargenPrevTrabajo")
      Call AddBinding(txtImpUnitarioVta, "Value", "ImpPrevTrabajoVentaA")
      Call AddBinding(chkFacturable, "BindableValue", "Facturable")
      Call AddBinding(chkNoAcumular, "BindableValue", "NoAcumular")
      Call AddBinding(cbxTipoCoste, "Value", "TipoCosteDI")
      Call AddBinding(cbxTipoFacturacion, "Value", "TipoFacturacion")
      Call AddBinding(txtQCertificada, "Value", "QTotalCertificada")
      Call AddBinding(AdvIDArticulo, "Text", "IDArticulo")

      Call AddBinding(cbxTipoLinea, "Value", "TipoLinea")
      Call AddBinding(cbxEstadoTrabajo, "Value", "Estado")
      Call AddBinding(txtSecuencia, "Text", "Secuencia")
      Call AddBinding(txtDuracionPrev, "Value", "DuracionPrev")
      Call AddBinding(txtSolapeAnt, "Text", "Solape")
      Call AddBinding(txtNivelTrabajo, "Text", "Nivel")
      Call AddBinding(txtAvanceEstimado, "Value", "AvanceEstimado")
      Call AddBinding(txtAvanceCalculado, "Value", "AvanceCalculado")
      Call AddBinding(cbxFechaInicioTrabajo, "BindableValue", "FechaInicio")
      Call AddBinding(cbxFechaFinTrabajo, "BindableValue", "FechaFin")
      Call AddBinding(txtNumPedido, "Text", "NumeroPedido")
      Call AddBinding(cbxIDCentroGestion, "Value", "IDCentroGestion")
      Call AddBinding(txtTextoTrabajo, "Text", "Texto")

      ' The search control is bound twice, on two different properties. Value carries the budget
      ' work ID and Text carries its code. Both calls go through AddBinding, so the control stays
      ' enabled.
      Call AddBinding(AdvTrabajoPresup, "Value", "IDTrabajoPresup")
      Call AddBinding(AdvTrabajoPresup, "Text", "CodTrabajoPresup")
      Call AddBinding(txtIncremento, "Value", "Incremento")

      Call AddBinding(chkPlanificarRecursosPorTareas, "BindableValue", "PlanificarRecursosPorTareas")

      'GridTrabajos
      Call AddBinding(txtTrabajoGrid, "Text", "CodTrabajo")
      Call AddBinding(txtDescTrabajoGrid, "Text", "DescTrabajo")

      Call AddBinding(txtTrabajoCompleto, "Text", "CodTrabajo")
      Call AddBinding(txtDescTrabajoCompleto, "Text", "DescTrabajo")

      'GridTrabajosPrev
      Call AddBinding(txtTrabajoPrev, "Text", "CodTrabajo")
      Call AddBinding(txtDescTrabajoPrev, "Text", "DescTrabajo")

      'GridTrabajosControl
      Call AddBinding(txtTrabajoControl, "Text", "CodTrabajo")
      Call AddBinding(txtDescTrabajoControl, "Text", "DescTrabajo")

      'GridTrabajosHitos
      Call AddBinding(txtTrabajoHitos, "Text", "CodTrabajo")
      Call AddBinding(txtDescTrabajoHitos, "Text", "DescTrabajo")

      'GridTareas
      Call AddBinding(txtTrabajoTareas, "Text", "CodTrabajo")
      Call AddBinding(txtDescTrabajoTareas, "Text", "DescTrabajo")

      'GridTrabajosOperarios
      Call AddBinding(txtTrabajoOperarios, "Text", "CodTrabajo")
      Call AddBinding(txtDescTrabajoOperarios, "Text", "DescTrabajo")

      'GridTrabajosAvance
      Call AddBinding(txtTrabajoAvance, "Text", "CodTrabajo")
      Call AddBinding(txtDescTrabajoAvance, "Text", "DescTrabajo")
      Call AddBinding(cbxFechaInicioTrabajoAvance, "BindableValue", "FechaInicio")
      Call AddBinding(cbxFechaFinTrabajoAvance, "BindableValue", "FechaFin")

      Call AddBinding(txtPrevistoTrabajo, "Value", "ImpPrevQTrabajoA")
      Call AddBinding(txtPrevistoVentaTrabajo, "Value", "ImpPrevQTrabajoVentaA")
      Call AddBinding(txtRealTrabajo, "Value", "ImpRealTrabajoA")
      Call AddBinding(txtFacturadoTrabajo, "Value", "ImpFactTrabajoA")
      ' The same QPrev field is also bound to txtQPrev above. The two controls show one value on
      ' different tabs.
      Call AddBinding(txtQPrevTrabajo, "Value", "QPrev")

      Call AddBinding(chkPeriodificable, "BindableValue", "Periodificable")
      Call AddBinding(ntxPeriodoPeriodificacion, "Value", "Periodo")
      Call AddBinding(cbxTipoPeriodoPeriodificacion, "Value", "TipoPeriodo")
      Call AddBinding(chkAplicarSobreUltimo, "BindableValue", "AplicarSobreUltimo")
      ' Set only after all bindings succeed. If one AddBinding call throws, a later call starts
      ' again and re-adds the bindings that already went through.
      MakeBinding = True
    End If
  End Sub

  ''' <summary>
  ''' Enables or disables the control, then binds the given property to a field of ndTrabajos.
  ''' Enabled is set on every call, so a control bound more than once takes the state from its last
  ''' call.
  ''' </summary>
  Protected Overridable Sub AddBinding(ByVal control As System.Windows.Forms.Control, _
                                   ByVal propertyName As String, _
                                   ByVal dataMember As String)
    ' Option Compare Text makes this comparison case-insensitive. "codtrabajo" therefore matches
    ' "CodTrabajo", and every control bound to the work code or work description is disabled,
    ' which makes those captions read-only.
    If dataMember = "codtrabajo" Or dataMember = "Desctrabajo" Then
      control.Enabled = False
    Else
      control.Enabled = True
    End If
    control.DataBindings.Add(propertyName, ndTrabajos, dataMember)
  End Sub

#Region " Carga del formulario "

  ''' <summary>
  ''' The steps run in dependency order. LoadERPData fills the flags that LoadNedeedDataTrabajos and
  ''' LoadToolBarActions read. The providers must be registered before grid actions and
  ''' configuration use them.
  ''' </summary>
  Protected Overridable Sub MntoObras_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' Skipped at design time so that the designer does not query the database or run the
    ' application tasks.
    If Not Me.DesignMode Then
      Call LoadERPData()
      Call LoadNedeedData()
      Call LoadToolBarActions()
      Call LoadGridActions()
      Call LoadEnums()
      Call LoadMonedasInternas()
      Call LoadFormParams()
      Call Configure()
      Call CreateFormatStyle()
    End If
  End Sub

  ''' <summary>
  ''' Caches per-user and global settings in module fields, which later load steps and the form's
  ''' actions read.
  ''' </summary>
  Protected Overridable Sub LoadERPData()
    Dim objUsuarioCGInfo As New UsuarioCentroGestion.UsuarioCentroGestionInfo
    ' The centre-of-management lookup runs through ExpertisApp.ExecuteTask. The info object is
    ' passed in and a filled one is returned, which replaces the local instance.
    objUsuarioCGInfo = ExpertisApp.ExecuteTask(Of UsuarioCentroGestion.UsuarioCentroGestionInfo, UsuarioCentroGestion.UsuarioCentroGestionInfo) _
                                            (AddressOf UsuarioCentroGestion.ObtenerUsuarioCentroGestion, objUsuarioCGInfo)
    mstrIDCGestion = objUsuarioCGInfo.IDCentroGestion

    ' A single Parametro instance supplies all the default values. The preferred hour type and
    ' unit of measure are kept for new lines, and the boolean flags switch features on or off in
    ' the steps that follow.
    Dim objp As New Parametro
    mstrIDHora = objp.HoraPred
    mstrIDUDMedida = objp.UdMedidaPred
    mblnGestionConstructoras = objp.GestionConstructoras
    blnNoAcumular = objp.NoAcumularEnTrabajo
    mblnAplicarMultinivel = objp.AplicarMultinivelEnObras
    mblnAnalitica = objp.CAnaliticPredet

    ' The hour description is looked up only when a default hour type is configured. If the
    ' primary-key query returns no row, mstrDescHora is left unchanged.
    If Length(mstrIDHora) > 0 Then
      Dim o As New Hora
      Dim dt As DataTable = o.SelOnPrimaryKey(mstrIDHora)
      If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
        mstrDescHora = CStr(dt.Rows(0)("DescHora"))
      End If
    End If
  End Sub

  ''' <summary>
  ''' Registers the nine detail providers, one per section. Each of them uses the same IDObra
  ''' master-detail pattern.
  ''' </summary>
  Protected Overridable Sub LoadNedeedData()
    Call LoadNedeedDataTrabajos()
    Call LoadNedeedDataMateriales()
    Call LoadNedeedDataMOD()
    Call LoadNedeedDataCentros()
    Call LoadNedeedDataGastos()
    Call LoadNedeedDataVarios()
    Call LoadNedeedDataMediciones()
    Call LoadNedeedDataTrabajoOperario()
    Call LoadNedeedDataAvance()
  End Sub

  ''' <summary>
  ''' Every provider is linked to the header through IDObra on both sides in Detail mode. This makes
  ''' its rows follow the project that is currently loaded.
  ''' </summary>
  Protected Overridable Sub LoadNedeedDataTrabajos()
    ' Trabajos
    ndTrabajos = New ProviderNeededData
    With ndTrabajos
      .Name = "Trabajos"
      .EntityName = "ObraTrabajo"
      ' The grid is given the same entity and view as the provider, so the grid and the bound
      ' detail controls work on the same data.
      GridTrabajos.EntityName = .EntityName
      Dim strCampos() As String = New String() {"IDObra"}
      .PrimaryDataFields = strCampos
      .SecondaryDataFields = strCampos
      .RelationMode = RelationMode.Detail
      ' With multilevel projects enabled, a separate view is read, for example to list work items
      ' at several levels. The flag comes from LoadERPData, so that method must run first.
      If mblnAplicarMultinivel Then
        .ViewName = "vFrmObraTrabajosMultinivel"
      Else
        .ViewName = "vFrmObraTrabajos"
      End If
      GridTrabajos.ViewName = .ViewName
      ' Trabajos is the only provider in this file that is given an UpdateOrder. The others keep
      ' whatever order AddDataItem assigns by default.
      .UpdateOrder = -1
    End With
    Call AddDataItem(ndTrabajos)
  End Sub

  ''' <summary>
  ''' Same pattern as the Trabajos provider, for planned materials. It has a fixed view and no
  ''' update order.
  ''' </summary>
  Protected Overridable Sub LoadNedeedDataMateriales()
    ndMateriales = New ProviderNeededData
    With ndMateriales
      .Name = "Materiales"
      .EntityName = "ObraMaterial"
      GridMaterialPrev.EntityName = .EntityName
      Dim strCampos() As String = New String() {"IDObra"}
      .PrimaryDataFields = strCampos
      .SecondaryDataFields = strCampos
      .RelationMode = RelationMode.Detail
      .ViewName = "vFrmObraMateriales"
      GridMaterialPrev.ViewName = .ViewName
    End With
    Call AddDataItem(ndMateriales)
  End Sub
  ''' <summary>
  ''' Planned direct labour lines, linked by IDObra and shown in GridMODPrev.
  ''' </summary>
  Protected Overridable Sub LoadNedeedDataMOD()
    ndMOD = New ProviderNeededData
    With ndMOD
      .Name = "MOD"
      .EntityName = "ObraMOD"
      GridMODPrev.EntityName = .EntityName
      Dim strCampos() As String = New String() {"IDObra"}
      .PrimaryDataFields = strCampos
      .SecondaryDataFields = strCampos
      .RelationMode = RelationMode.Detail
      .ViewName = "vFrmObraMOD"
      GridMODPrev.ViewName = .ViewName
    End With
    Call AddDataItem(ndMOD)
  End Sub
  ''' <summary>
  ''' Planned cost-centre lines, linked by IDObra and shown in GridCentrosPrev.
  ''' </summary>
  Protected Overridable Sub LoadNedeedDataCentros()
    ndCentros = New ProviderNeededData
    With ndCentros
      .Name = "Centros"
      .EntityName = "ObraCentro"
      GridCentrosPrev.EntityName = .EntityName
      Dim strCampos() As String = New String() {"IDObra"}
      .PrimaryDataFields = strCampos
      .SecondaryDataFields = strCampos
      .RelationMode = RelationMode.Detail
      .ViewName = "vFrmObraCentro"
      GridCentrosPrev.ViewName = .ViewName
    End With
    Call AddDataItem(ndCentros)
  End Sub
  ''' <summary>
  ''' Planned expense lines, linked by IDObra and shown in GridGastosPrev.
  ''' </summary>
  Protected Overridable Sub LoadNedeedDataGastos()
    ndGastos = New ProviderNeededData
    With ndGastos
      .Name = "Gastos"
      .EntityName = "ObraGasto"
      GridGastosPrev.EntityName = .EntityName
      Dim strCampos() As String = New String() {"IDObra"}
      .PrimaryDataFields = strCampos
      .SecondaryDataFields = strCampos
      .RelationMode = RelationMode.Detail
      .ViewName = "vFrmObraGastos"
      GridGastosPrev.ViewName = .ViewName
    End With
    Call AddDataItem(ndGastos)
  End Sub
  ''' <summary>
  ''' Planned miscellaneous lines, linked by IDObra and shown in GridVariosPrev.
  ''' </summary>
  Protected Overridable Sub LoadNedeedDataVarios()
    ndVarios = New ProviderNeededData
    With ndVarios
      .Name = "Varios"
      .EntityName = "ObraVarios"
      GridVariosPrev.EntityName = .EntityName
      Dim strCampos() As String = New String() {"IDObra"}
      .PrimaryDataFields = strCampos
      .SecondaryDataFields = strCampos
      .RelationMode = RelationMode.Detail
      .ViewName = "vFrmObraVarios"
      GridVariosPrev.ViewName = .ViewName
    End With
    Call AddDataItem(ndVarios)
  End Sub

  ''' <summary>
  ''' Measurement lines, linked by IDObra and shown in GridMediciones.
  ''' </summary>
  Protected Overridable Sub LoadNedeedDataMediciones()
    ndMediciones = New ProviderNeededData
    With ndMediciones
      .Name = "Mediciones"
      .EntityName = "ObraMedicion"
      GridMediciones.EntityName = .EntityName
      Dim strCampos() As String = New String() {"IDObra"}
      .PrimaryDataFields = strCampos
      .SecondaryDataFields = strCampos
      .RelationMode = RelationMode.Detail
      .ViewName = "vFrmObraMedicion"
      GridMediciones.ViewName = .ViewName
    End With
    Call AddDataItem(ndMediciones)
  End Sub

  ''' <summary>
  ''' Operator assignments per work item. Unlike the other providers, its Name is the same as its
  ''' entity name.
  ''' </summary>
  Protected Overridable Sub LoadNedeedDataTrabajoOperario()
    ndTrabajoOperario = New ProviderNeededData
    With ndTrabajoOperario
      ' Code that looks this provider up by name must use "ObraTrabajoOperario", not a short name
      ' like the other sections use.
      .Name = "ObraTrabajoOperario"
      .EntityName = "ObraTrabajoOperario"
      GridOperariosTrabajo.EntityName = .EntityName
      Dim strCampos() As String = New String() {"IDObra"}
      .PrimaryDataFields = strCampos
      .SecondaryDataFields = strCampos
      .RelationMode = RelationMode.Detail
      .ViewName = "vFrmObrasTrabajoOperario"
      GridOperariosTrabajo.ViewName = .ViewName
    End With
    Call AddDataItem(ndTrabajoOperario)
  End Sub

  ''' <summary>
  ''' Progress records per work item, linked by IDObra and shown in GridAvanceTrabajo.
  ''' </summary>
  Protected Overridable Sub LoadNedeedDataAvance()
    ndAvance = New ProviderNeededData
    With ndAvance
      .Name = "Avance"
      .EntityName = "ObraTrabajoAvance"
      GridAvanceTrabajo.EntityName = .EntityName
      Dim strCampos() As String = New String() {"IDObra"}
      .PrimaryDataFields = strCampos
      .SecondaryDataFields = strCampos
      .RelationMode = RelationMode.Detail
      .ViewName = "vFrmObraTrabajoAvance"
      GridAvanceTrabajo.ViewName = .ViewName
    End With
    Call AddDataItem(ndAvance)
  End Sub

  ''' <summary>
  ''' Adds the toolbar actions in display order. AddSeparator calls split them into groups: budget,
  ''' structure, copies, addresses, external scheduling, analytics, periodification, certification,
  ''' tasks, calendar, purchasing and invoicing, recalculation, and XML import.
  ''' </summary>
  Protected Overridable Sub LoadToolBarActions()
    Me.FormActions.Add(cnABRIRPRESUPUESTO, New ActionProcedure(AddressOf AccionAbrirPresupuesto), ExpertisApp.GetIcon("xPresupuestos.ico"))
    Me.FormActions.Add("Generar Trabajos no existentes", New ActionProcedure(AddressOf AccionCopiarTiposTrabajos), ExpertisApp.GetIcon("xCopiaTipoTrabajo.ico"))

    Me.AddSeparator()
    Me.FormActions.Add("Estructura Proyecto", New ActionProcedure(AddressOf AccionEstructuraObra), ExpertisApp.GetIcon("xEstructuras1.ico"))
    Me.AddSeparator()
    ' All three copy variants share one icon and differ only by their label constant and handler.
    Me.FormActions.Add(cnCOPIAROBRA, New ActionProcedure(AddressOf AccionCopiarObra), ExpertisApp.GetIcon("cube_molecule_add.ico"))
    Me.FormActions.Add(cnCOPIAROBRACONTROL, New ActionProcedure(AddressOf AccionCopiarObraParaControl), ExpertisApp.GetIcon("cube_molecule_add.ico"))
    Me.FormActions.Add(cnCOPIAROBRAFACTURACION, New ActionProcedure(AddressOf AccionCopiarObraParaFacturacion), ExpertisApp.GetIcon("cube_molecule_add.ico"))


    Me.AddSeparator()
    Me.FormActions.Add("Direcciones de Envío", New ActionProcedure(AddressOf AccionAbrirDireccionesEnvio), ExpertisApp.GetIcon("find_again.ico"))
    Me.AddSeparator()
    Me.FormActions.Add("Enviar a Microsoft Project", New ActionProcedure(AddressOf CargarMsProject), ExpertisApp.GetIcon("xMSProject.ico"))

    ' The analytics action appears only when analytic accounting is enabled by default in the
    ' parameters. This flag is read in LoadERPData, so it must already be set when this method
    ' runs.
    If mblnAnalitica Then
      Me.AddSeparator()
      Me.FormActions.Add("Analítica por Proyecto", New ActionProcedure(AddressOf AccionAnaliticaPorObra), ExpertisApp.GetIcon("folders.ico"))
    End If


    Me.AddSeparator()
    Me.FormActions.Add("Generar Trabajos Periodificados", New ActionProcedure(AddressOf AccionGenerarTrabajosPeriodificados), ExpertisApp.GetIcon("gear_time.ico"))
    Me.FormActions.Add("Generar Vencimientos Periodificados", New ActionProcedure(AddressOf AccionGenerarHitosPeriodificados), ExpertisApp.GetIcon("clock_refresh.ico"))

    Me.AddSeparator()
    Me.FormActions.Add("Nueva Certificación", New ActionProcedure(AddressOf AccionCertificacion), ExpertisApp.GetIcon("book_blue_add.ico"))

    Me.AddSeparator()
    Me.FormActions.Add("Incluir Tareas Predefinidas", New ActionProcedure(AddressOf AccionIncluirTareas), ExpertisApp.GetIcon("xTareas.ico"))
    Me.FormActions.Add("Calendario Tareas", New ActionProcedure(AddressOf CargarCalendarioTareas), ExpertisApp.GetIcon("calendar.ico"))


    Me.AddSeparator()
    Me.FormActions.Add("Calendario Proyecto", New ActionProcedure(AddressOf CargarCalendario), ExpertisApp.GetIcon("calendar_preferences.ico"))

    Me.AddSeparator()
    Me.FormActions.Add("Generar Compra", New ActionProcedure(AddressOf AccionGenerarCompra), ExpertisApp.GetIcon("xComprasObra.ico"))
    Me.FormActions.Add(cnEXPEDICION, New ActionProcedure(AddressOf AccionExpedicion), ExpertisApp.GetIcon("xMaterialesObra.ico"))
    Me.FormActions.Add(cnFACTURACION, New ActionProcedure(AddressOf AccionFacturacion), ExpertisApp.GetIcon("xFacturacionProyectos.ico"))

    Me.AddSeparator()
    Me.FormActions.Add("Recalcular Proyecto", New ActionProcedure(AddressOf AccionRecalcularObra), ExpertisApp.GetIcon("calculator.ico"))
    Me.AddSeparator()
    Me.FormActions.Add("Incorporar Fichero XML SOLID", New ActionProcedure(AddressOf AccionIncorporarFicheroXMLSolid), ExpertisApp.GetIcon("text_code_colored.ico"))

  End Sub

  ''' <summary>
  ''' Sets up the actions for each grid group, one per tab family. It runs after LoadNedeedData, so
  ''' the grids already have their entity and view names.
  ''' </summary>
  Protected Overridable Sub LoadGridActions()
    Call LoadGridTrabajos()
    Call LoadGridPrevistos()
    Call LoadGridControl()
    Call LoadGridVencimientos()
    Call LoadGridCertificacion()
  End Sub

#End Region

End Class
