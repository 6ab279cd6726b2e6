' Drives a maintenance form for an obra (header record) together with its trabajos and the child
' grids for materials, labour, centres, expenses, miscellaneous items and trade operators. On load
' it reads the current operator and parameter defaults, registers one needed-data provider per
' child entity keyed on IDObra, fills enum lists, reads currency rounding, applies any incoming
' parameters and sets the starting tabs. After each navigation it picks a current trabajo, binds
' the detail controls to the trabajos provider once, and then disables the computed fields. Flags
' set in the record-state and navigating handlers decide whether the trabajos are repainted, and
' mIDObra holds the obra id between navigation, saving and refresh.
Imports Cyrinex.Expertis.Application.ERP.GlobalActions
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.General
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Partial Public Class BdgObraFinca
    Inherits SimpleMnto

#Region "Data"
#Region "Trabajos"

    ''' <summary>
    ''' Moves the trabajos provider to the given row; every detail control bound through AddBinding
    ''' follows that row, because all bindings point at ndTrabajos.
    ''' </summary>
    Private Sub GetDatosTrabajo(ByVal row As DataRow)

        ndTrabajos.Row = row

    End Sub

    Private Sub BindingDetalleTrabajo()
        ' MakeBinding keeps this to a single run. GetTrabajos calls it after every navigation, and
        ' adding a second binding for the same control property would make DataBindings.Add throw.
        If Not MakeBinding Then

            'Cabecera Trabajo
            AddBinding(AdvTipoTrabajo, "Text", "IDTipoTrabajo")
            AddBinding(AdvSubTipoTrabajo, "Text", "IDSubTipoTrabajo")
            AddBinding(AdvSubSubTipoTrabajo, "Text", "SubSubTipoTrabajo")
            AddBinding(txtCodTrabajo, "Text", "CodTrabajo")
            AddBinding(txtDescTrabajo, "Text", "DescTrabajo")
            AddBinding(cbxIDUDMedida, "Text", "IDUdMedida")
            AddBinding(txtQPrev, "Value", "QPrev")
            AddBinding(txtQPrevResponsable, "Value", "QPrevResponsable")
            AddBinding(txtQReal, "Value", "QReal")
            AddBinding(txtImpUnitario, "Value", "ImpPrevTrabajoA")
            AddBinding(txtMargenTrabajoFicha, "Value", "MargenPrevTrabajo")
            AddBinding(txtImpUnitarioVta, "Value", "ImpPrevTrabajoVentaA")
            AddBinding(chkInversion, "BindableValue", "Inversion")
            AddBinding(chkFacturable, "BindableValue", "Facturable")
            AddBinding(chkNoAcumular, "BindableValue", "NoAcumular")
            AddBinding(cbxTipoCoste, "Value", "TipoCosteDI")
            AddBinding(cbxTipoFacturacion, "Value", "TipoFacturacion")
            AddBinding(txtQCertificada, "Value", "QTotalCertificada")
            AddBinding(AdvIDArticulo, "Text", "IDArticulo")
            AddBinding(lblDescArticulo, "Text", "DescArticulo")
            AddBinding(cbxTipoLinea, "Value", "TipoLinea")
            AddBinding(cbxEstadoTrabajo, "Value", "Estado")
            AddBinding(cbxEstadoFacturaTrabajo, "Value", "EstadoFactura")

            'Tab control
            AddBinding(txtSecuencia, "Text", "Secuencia")
            AddBinding(txtDuracionPrev, "Value", "DuracionPrev")
            AddBinding(txtSolapeAnt, "Text", "Solape")
            AddBinding(txtNivelTrabajo, "Text", "Nivel")
            AddBinding(txtAvanceEstimado, "Value", "AvanceEstimado")
            AddBinding(txtAvanceCalculado, "Value", "AvanceCalculado")
            AddBinding(cbxFechaInicioTrabajo, "BindableValue", "FechaInicio")
            AddBinding(cbxFechaFinTrabajo, "BindableValue", "FechaFin")
            AddBinding(txtNumPedido, "Text", "NumeroPedido")
            AddBinding(cbxIDCentroGestion, "Value", "IDCentroGestion")
            AddBinding(txtTextoTrabajo, "Text", "Texto")
            ' AdvTrabajoPresup gets two bindings on different properties: Value carries the id and
            ' Text carries the code.
            AddBinding(AdvTrabajoPresup, "Value", "IDTrabajoPresup")
            AddBinding(AdvTrabajoPresup, "Text", "CodTrabajoPresup")

            'Portapapeles
            AddBinding(txtTrabajoGrid, "Text", "CodTrabajo")
            AddBinding(txtDescTrabajoGrid, "Text", "DescTrabajo")
            AddBinding(txtTrabajoPrev, "Text", "CodTrabajo")
            AddBinding(txtDescTrabajoPrev, "Text", "DescTrabajo")
            AddBinding(txtTrabajoControl, "Text", "CodTrabajo")
            AddBinding(txtDescTrabajoControl, "Text", "DescTrabajo")

            'Portapapeles Hitos
            AddBinding(txtTrabajoHitos, "Text", "CodTrabajo")
            AddBinding(txtDescTrabajoHitos, "Text", "DescTrabajo")

            'Portapapeles Tareas
            AddBinding(txtTrabajoTareas, "Text", "CodTrabajo")
            AddBinding(txtDescTrabajoTareas, "Text", "DescTrabajo")

            'Portapapeles Operarios x Trabajo
            AddBinding(txtTrabajoOperarios, "Text", "CodTrabajo")
            AddBinding(txtDescTrabajoOperarios, "Text", "DescTrabajo")

            'Prev de trabajo
            AddBinding(txtPrevistoTrabajo, "Value", "ImpPrevQTrabajoA")
            AddBinding(txtPrevistoVentaTrabajo, "Value", "ImpPrevQTrabajoVentaA")
            AddBinding(txtRealTrabajo, "Value", "ImpRealTrabajoA")
            AddBinding(txtFacturadoTrabajo, "Value", "ImpFactTrabajoA")

            ' QPrev is bound a second time here, so txtQPrev and txtQPrevTrabajo edit the same
            ' field of the current row.
            AddBinding(txtQPrevTrabajo, "Value", "QPrev")

            MakeBinding = True

        End If

    End Sub

    ''' <summary>
    ''' Each bound control is enabled as it is bound, so every control bound here becomes editable;
    ''' CamposNoEditables must run afterwards to disable the computed ones again.
    ''' </summary>
    Private Sub AddBinding(ByVal control As Control, _
                           ByVal propertyName As String, _
                           ByVal dataMember As String)

        control.Enabled = True
        control.DataBindings.Add(propertyName, ndTrabajos, dataMember)

    End Sub

#End Region




#End Region

#Region "Eventos Form"
    ''' <summary>
    ''' Reloads the obra only while the form is in Selection state. RefreshObra itself does nothing
    ''' unless mblnRefresh is set.
    ''' </summary>
    Private Sub BdgObraFinca_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Me.RecordsState = Engine.UI.RecordsState.Selection Then
            RefreshObra()

        End If
    End Sub

#Region "Load Form"
    ''' <summary>
    ''' The order matters. LoadERPData sets mblnAplicarMultinivel, which LoadNedeedDataTrabajos
    ''' reads to pick its view. The providers must be registered before LoadFormParams may navigate.
    ''' Configure reads blnVerTrabajo, which LoadFormParams sets.
    ''' </summary>
    Private Sub BdgObraFinca_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadERPData()

        LoadNedeedData()

        LoadEnums()

        LoadMonedasInternas()

        LoadFormParams()

        Configure()

    End Sub

    Private Sub LoadERPData()

        Dim objOperario As Operario.DatosOperario
        ' Gets the operator linked to the current user through a task that takes no input. Its id
        ' and description are kept for later defaults.
        objOperario = ExpertisApp.ExecuteTask(Of Object, Operario.DatosOperario) _
              (AddressOf Operario.ObtenerOperarioUsuario, Nothing)

        mstrIDOperario = objOperario.IDOperario
        strDescOperario = objOperario.DescOperario

        ' Recuperamos la información de parámetros:
        Dim objP As New Parametro

        ' Default hour, unit of measure and the no-accumulate flag come from the parameter object
        ' and are kept in form fields.
        mstrIDHora = objP.HoraPred
        mstrIDUDMedida = objP.UdMedidaPred

        blnNoAcumular = objP.NoAcumularEnTrabajo

        ' Parámetro que indica si hay que mostrar todos los registros
        ' de la obra en el grid (tareas, materiales, operarios...) o
        ' sólo los de las obras hijas del nivel donde está situado el trabajo
        mblnAplicarMultinivel = objP.AplicarMultinivelEnObras

        Dim dt As DataTable
        ' Ponemos por defecto la hora y unidad de medida predefinidas
        If Length(mstrIDHora) > 0 Then
            Dim objBusiness As New Hora
            dt = objBusiness.SelOnPrimaryKey(mstrIDHora)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                mstrDescHora = dt.Rows(0)("DescHora")
            End If
        End If

    End Sub

#Region "Carga de la necesidad de datos"

    Private Sub LoadNedeedData()

        LoadNedeedDataTrabajos()

        LoadNedeedDataMateriales()

        LoadNedeedDataMOD()

        LoadNedeedDataCentros()

        LoadNedeedDataGastos()

        LoadNedeedDataVarios()

        LoadNedeedDataOficios()

    End Sub

    Private Sub LoadNedeedDataTrabajos()

        ' The trabajos provider relates to the header through IDObra with multiple rows. Its grid
        ' copies the entity and view names so grid and provider read the same source.
        ndTrabajos = New ProviderNeededData
        With ndTrabajos
            .Name = "Trabajos"
            .EntityName = "ObraTrabajo"
            Me.GridTrabajos.EntityName = .EntityName
            .PrimaryDataFields = New String() {"IDObra"}
            .SecondaryDataFields = New String() {"IDObra"}
            .RelationMode = RelationMode.Multiple
            ' With multilevel on, the multilevel view is used; otherwise the plain trabajos view.
            If mblnAplicarMultinivel = True Then
                .ViewName = "vFrmBdgObraTrabajosMultinivel"
            Else
                .ViewName = "vFrmBdgObraTrabajos"
            End If
            Me.GridTrabajos.ViewName = .ViewName
            ' Of the providers set up here, only ndTrabajos is given an update order (previous).
            .UpdateOrder = NeededData.eUpdateOrder.previous
            ' AddDataItem registers the provider with the form so it loads with each header
            ' record.
            AddDataItem(ndTrabajos)

        End With

    End Sub

    Private Sub LoadNedeedDataMateriales()

        ' Same pattern as the trabajos provider, but with a fixed view: keyed by IDObra with
        ' multiple rows, and the grid mirrors the entity and view names.
        ndMateriales = New ProviderNeededData
        With ndMateriales
            .Name = "Materiales"
            .EntityName = "ObraMaterial"
            Me.GridMaterialPrev.EntityName = .EntityName
            .PrimaryDataFields = New String() {"IDObra"}
            .SecondaryDataFields = New String() {"IDObra"}
            .RelationMode = RelationMode.Multiple
            .ViewName = "vFrmBdgObraMateriales"
            Me.GridMaterialPrev.ViewName = .ViewName
            AddDataItem(ndMateriales)

        End With

    End Sub

    Private Sub LoadNedeedDataMOD()

        ndMOD = New ProviderNeededData
        With ndMOD
            .Name = "MOD"
            .EntityName = "ObraMOD"
            Me.GridMODPrev.EntityName = .EntityName
            .PrimaryDataFields = New String() {"IDObra"}
            .SecondaryDataFields = New String() {"IDObra"}
            .RelationMode = RelationMode.Multiple
            .ViewName = "vFrmBdgObraMOD"
            Me.GridMODPrev.ViewName = .ViewName
            AddDataItem(ndMOD)

        End With

    End Sub

    Private Sub LoadNedeedDataCentros()

        ndCentros = New ProviderNeededData
        With ndCentros
            .Name = "Centros"
            .EntityName = "ObraCentro"
            Me.GridCentrosPrev.EntityName = .EntityName
            .PrimaryDataFields = New String() {"IDObra"}
            .SecondaryDataFields = New String() {"IDObra"}
            .RelationMode = RelationMode.Multiple
            .ViewName = "vFrmBdgObraCentro"
            Me.GridCentrosPrev.ViewName = .ViewName
            AddDataItem(ndCentros)

        End With

    End Sub

    Private Sub LoadNedeedDataGastos()

        ndGastos = New ProviderNeededData
        With ndGastos
            .Name = "Gastos"
            .EntityName = "ObraGasto"
            Me.GridGastosPrev.EntityName = .EntityName
            .PrimaryDataFields = New String() {"IDObra"}
            .SecondaryDataFields = New String() {"IDObra"}
            .RelationMode = RelationMode.Multiple
            .ViewName = "vFrmBdgObraGastos"
            Me.GridGastosPrev.ViewName = .ViewName
            AddDataItem(ndGastos)

        End With

    End Sub

    Private Sub LoadNedeedDataVarios()

        ndVarios = New ProviderNeededData
        With ndVarios
            .Name = "Varios"
            .EntityName = "ObraVarios"
            Me.GridVariosPrev.EntityName = .EntityName
            .PrimaryDataFields = New String() {"IDObra"}
            .SecondaryDataFields = New String() {"IDObra"}
            .RelationMode = RelationMode.Multiple
            .ViewName = "vFrmBdgObraVarios"
            Me.GridVariosPrev.ViewName = .ViewName
            AddDataItem(ndVarios)

        End With

    End Sub

    Private Sub LoadNedeedDataOficios()

        ' Oficios
        Me.ndOficios = New Cyrinex.Expertis.Engine.UI.ProviderNeededData()
        With Me.ndOficios
            .Name = "ObraTrabajoOperario"
            .EntityName = "ObraTrabajoOperario"
            Me.GridOperariosTrabajo.EntityName = .EntityName
            .PrimaryDataFields = New String() {"IDObra"}
            .SecondaryDataFields = New String() {"IDObra"}
            .RelationMode = Cyrinex.Expertis.Engine.RelationMode.Simple
            .ViewName = "vFrmBdgObrasTrabajoOperario"
            GridOperariosTrabajo.ViewName = .ViewName
            AddDataItem(Me.ndOficios)
        End With

    End Sub

#End Region

#Region "Carga de enumerados"

    Private Sub LoadEnums()

        LoadEnumsCabecera()

        LoadEnumsTrabajo()

        LoadEnumsPrevisto()

        LoadEnumsControl()

        LoadEnumsHitos()

        LoadEnumTareas()

    End Sub

    Private Sub LoadEnumsCabecera()
        'cabecera
        cbxEstado.DataSource = New EnumData("enumocEstado")


    End Sub

    Private Sub LoadEnumsTrabajo()
        'Tabs Trabajo
        cbxEstadoTrabajo.DataSource = New EnumData("enumotEstado")
        cbxEstadoFacturaTrabajo.DataSource = New EnumData("enumotEstadoFactura")
        cbxTipoFacturacion.DataSource = New EnumData("enumotTipoFacturacion")

        ' The "state different from" combo starts at value 3. GetTrabajos skips trabajos with that
        ' Estado when it chooses the first trabajo to show.
        cbxEstadoDistintoDE.DataSource = New EnumData("enumotEstado")
        cbxEstadoDistintoDE.Value = 3

        ' PopulateValueList fills each grid column's value list from the named enumeration, so
        ' stored codes show as their enum texts.
        EnumData.PopulateValueList("enumotEstado", GridTrabajos.Columns("Estado"))
        EnumData.PopulateValueList("enumotEstadoFactura", GridTrabajos.Columns("EstadoFactura"))
        EnumData.PopulateValueList("enumotTipoFacturacion", GridTrabajos.Columns("TipoFacturacion"))
        EnumData.PopulateValueList("enumtcdiTipoCoste", GridTrabajos.Columns("TipoCosteDI"))
        EnumData.PopulateValueList("enumTipoLineaTrabajo", GridTrabajos.Columns("TipoLinea"))

        cbxTipoCoste.DataSource = New EnumData("enumtcdiTipoCoste")
        cbxTipoLinea.DataSource = New EnumData("enumTipoLineaTrabajo")

    End Sub

    Private Sub LoadEnumsPrevisto()
        'Carga de enumerados dentro de los gris correspondientes

        EnumData.PopulateValueList("enumomEstado", GridMaterialPrev.Columns("Estado"))
        EnumData.PopulateValueList("enumomEstadoFactura", GridMaterialPrev.Columns("EstadoFactura"))
        EnumData.PopulateValueList("enumomTipoFacturacion", GridMaterialPrev.Columns("TipoFacturacion"))

        EnumData.PopulateValueList("enumomodEstado", GridMODPrev.Columns("Estado"))
        EnumData.PopulateValueList("enumomodEstadoFactura", GridMODPrev.Columns("EstadoFactura"))
        EnumData.PopulateValueList("enumomodTipoFacturacion", GridMODPrev.Columns("TipoFacturacion"))

        EnumData.PopulateValueList("enumocenEstado", GridCentrosPrev.Columns("Estado"))
        EnumData.PopulateValueList("enumocenEstadoFactura", GridCentrosPrev.Columns("EstadoFactura"))

        EnumData.PopulateValueList("enumogEstadoFactura", GridGastosPrev.Columns("EstadoFactura"))
        EnumData.PopulateValueList("enumogTipoFacturacion", GridGastosPrev.Columns("TipoFacturacion"))

        EnumData.PopulateValueList("enumovEstadoFactura", GridVariosPrev.Columns("EstadoFactura"))

    End Sub

    Private Sub LoadEnumsControl()
        EnumData.PopulateValueList("enumomcTipoMaterial", GridMaterialControl.Columns("TipoMaterial"))
        EnumData.PopulateValueList("enumomcActualizado", GridMaterialControl.Columns("Actualizado"))

    End Sub

    Private Sub LoadEnumsHitos()
        EnumData.PopulateValueList("enumotfTipoFactura", GridVencimientos.Columns("TipoFactura"))

    End Sub

    Private Sub LoadEnumTareas()
        EnumData.PopulateValueList("enumotaEstado", GridTareas.Columns("Estado"))
        EnumData.PopulateValueList("enumotaPrioridad", GridTareas.Columns("Prioridad"))
    End Sub

#End Region

    Private Sub LoadMonedasInternas()

        Dim objInfoMonedaA As MonedaInfo
        ' Reads the info for internal currency A and keeps its number of amount decimals in
        ' mintRedondeoA for rounding.
        objInfoMonedaA = ExpertisApp.ExecuteTask(Of Date, MonedaInfo) _
              (AddressOf Moneda.MonedaA, Nothing)

        mintRedondeoA = objInfoMonedaA.NDecimalesImporte

    End Sub

    Private Sub LoadFormParams()
        'Si proviene de un portapapeles o de otro form cargamos obra deseada
        If Not IsNothing(Params) Then
            Dim intObra As Integer
            Dim oFil As Filter
            ' Params is cast straight to Hashtable, so a caller must pass one; any other type
            ' makes CType throw.
            Dim ht As Hashtable = CType(Params, Hashtable)
            If ht.ContainsKey("IDObra") Then
                intObra = CType(ht("IDObra"), Integer)
            End If

            If ht.ContainsKey("VerTrabajo") Then
                blnVerTrabajo = CType(ht("VerTrabajo"), Boolean)
                ' If the VerTrabajo key is present but IDTrabajo is missing, CType(Nothing,
                ' Integer) gives 0, and GetTrabajos then ignores it because it needs an id above
                ' 0.
                intTrabajoActual = CType(ht("IDTrabajo"), Integer)

            ElseIf (Len(intObra) > 0) AndAlso (intObra <> 0) Then

                ' Builds an equality filter on IDObra and selects that obra, passing the current
                ' data along to GotoRecord.
                oFil = New Filter
                oFil.Clear()
                oFil.Add("IDObra", FilterOperator.Equal, intObra)
                GotoRecord(DataProviderActions.selection, oFil, CurrentData())
            End If

        End If

    End Sub

#Region "Configuración de controles al inicio"
    ''' <summary>
    ''' Sets the starting radio buttons and tabs: per-level trabajos, the Trabajos tab, its Control
    ''' subtab and a minimised tree. When a specific trabajo was requested, ControlesVerTrabajo then
    ''' maximises the tree.
    ''' </summary>
    Private Sub Configure()
        'Seleccionamos Tab Trabajos (pestaña en la que se mantiene uno de los trabajos grids)
        rbtPorNivelTrabajos.Checked = True
        'Seleccionamos tab trabajos perteneciente a la ficha de trabajo
        TabObras.TabPages("Trabajos").Selected = True
        TabTrabajos.TabPages("Control").Selected = True


        rbtMinimizarTree.Checked = True
        If blnVerTrabajo Then
            ControlesVerTrabajo()
        End If

    End Sub

    Private Sub ControlesVerTrabajo()
        TabObras.TabPages("Trabajos").Selected = True
        rbtMaximizarTree.Checked = True
    End Sub

#End Region
    ''' <summary>
    ''' Runs after GetTrabajos in Navigated, so it overrides the enabling done by AddBinding.
    ''' Computed totals, level and real quantity stay read-only and skipped by Tab. AdvTrabajoPresup
    ''' is editable only when the header row has an IDPresup, and its TabStop follows that.
    ''' </summary>
    Private Sub CamposNoEditables()
        Me.txtPrevistoTrabajo.Enabled = False
        Me.txtPrevistoTrabajo.TabStop = False

        Me.txtPrevistoVentaTrabajo.Enabled = False
        Me.txtPrevistoVentaTrabajo.TabStop = False
        Me.txtRealTrabajo.Enabled = False
        Me.txtRealTrabajo.TabStop = False
        Me.txtFacturadoTrabajo.Enabled = False
        Me.txtFacturadoTrabajo.TabStop = False
        Me.txtNivel.Enabled = False
        Me.txtNivel.TabStop = False
        Me.AdvTrabajoPresup.Enabled = Length(CurrentRow("IDPresup")) <> 0
        Me.AdvTrabajoPresup.TabStop = Me.AdvTrabajoPresup.Enabled
        Me.txtQReal.Enabled = False
        Me.txtQReal.TabStop = False
    End Sub

#End Region

#End Region

#Region "Métodos generales"

    ''' <summary>
    ''' Only acts when mblnRefresh is set. The default -1 means "reload the obra of the current
    ''' row". After reselecting, mIDObra goes back to -1.
    ''' </summary>
    Private Sub RefreshObra(Optional ByVal intObra As Integer = -1)

        If mblnRefresh Then
            If intObra = -1 Then intObra = CurrentRow.Item("IDObra")
            Dim oFil As New Filter
            oFil.Add(New NumberFilterItem("IDObra", intObra))
            Me.GotoRecord(DataProviderActions.selection, oFil, Nothing)
            mIDObra = -1
        End If

    End Sub

    Private Sub BdgObraFinca_SetPredefinedFilter(
            ByVal sender As Object,
            ByVal e As AdvSearchFilterEventArgs) _
        Handles Me.SetPredefinedFilter
        ' Every search on this form is limited to records with TipoMnto = 0.
        e.Filter.Add(New NumberFilterItem("TipoMnto", 0))

    End Sub

#End Region

#Region "Métodos Form"

#Region "Navigate"

    ''' <summary>
    ''' Picks the trabajo row to show after navigation. With no rows, the detail panel is disabled
    ''' and drTrabajos is cleared. With a requested trabajo id above 0, that row is used. Otherwise
    ''' the rows are sorted by Secuencia and the first whose Estado differs from the filter combo is
    ''' taken. Example: Secuencia 10 with Estado 3 and Secuencia 20 with Estado 1, combo 3 → the
    ''' Secuencia 20 row.
    ''' </summary>
    Private Sub GetTrabajos()
        dtTrabajos = ndTrabajos.Data

        If ndTrabajos.Data.Rows.Count = 0 Then
            Me.pnlFichaTrabajo.Enabled = False
            drTrabajos = Nothing
        Else
            Me.pnlFichaTrabajo.Enabled = True
            If blnVerTrabajo AndAlso intTrabajoActual > 0 Then
                drTrabajos = GetdrTrabajos(intTrabajoActual)
            Else
                Dim vwTrabajos As New DataView(ndTrabajos.Data)
                vwTrabajos.Sort = "Secuencia"
                If Length(cbxEstadoDistintoDE.Value) > 0 Then
                    ' The combo value is concatenated into the row filter, so it must be a number
                    ' valid in a DataView expression.
                    vwTrabajos.RowFilter = "Estado<>" & cbxEstadoDistintoDE.Value
                End If

                If vwTrabajos.Count > 0 Then
                    drTrabajos = vwTrabajos.Item(0).Row
                Else
                    ' All rows were filtered out, so the panel is disabled the same way as for an
                    ' empty table.
                    Me.pnlFichaTrabajo.Enabled = False
                    drTrabajos = Nothing
                End If
            End If
        End If

        ' Bindings are set up even when no trabajo was found, so the controls exist for later
        ' records.
        Me.BindingDetalleTrabajo()

    End Sub

    ''' <summary>
    ''' Filters dtTrabajos.DefaultView by IDTrabajo and returns the first match, or Nothing when
    ''' there is none. The filter stays on the table's DefaultView after return.
    ''' </summary>
    Private Function GetdrTrabajos(ByVal IDTrabajo As Integer) As DataRow
        Dim dv As DataView = dtTrabajos.DefaultView
        dv.RowFilter = "IDTrabajo=" & IDTrabajo
        If dv.Count > 0 Then
            Return dv.Item(0).Row
        End If
    End Function


#End Region

#Region "Navegación y actualización"

    ''' <summary>
    ''' Only records that a state change happened; the next Navigating event reads it and clears it.
    ''' </summary>
    Private Sub BdgObraFinca_RecordStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordStateChanged
        blnRecordStateChanged = True
    End Sub

    Private Sub BdgObraFinca_Navigating(ByVal sender As Object, ByVal e As NavigatingEventArgs) Handles Me.Navigating

        Select Case e.Action

            Case DataProviderActions.selection
                ' For a selection, trabajos are repainted only if blnRefreshArbol allows it when
                ' the record state has just changed; otherwise they are always repainted. Example:
                ' state changed and blnRefreshArbol False gives no repaint.
                blnPintarTrabajos = CBool(IIf(blnRecordStateChanged, blnRefreshArbol, True))

            ' Data-changing actions and their undos always repaint the trabajos; any other action
            ' never does.
            Case DataProviderActions.update, DataProviderActions.insert, DataProviderActions.delete, _
                 DataProviderActions.undoDelete, DataProviderActions.undoEdit
                blnPintarTrabajos = True

            Case Else
                blnPintarTrabajos = False
        End Select

        ' Comienza a funcionar pulsar el botón Deshacer Cambios en la pestaña Planif
        ' y salta una excepción
        blnRecordStateChanged = False

    End Sub

    Private Sub BdgObraFinca_Navigated(ByVal sender As Object, ByVal e As NavigatedEventArgs) Handles Me.Navigated

        ' Nothing runs without a current header row. A null IDObra becomes -1 through Nz.
        If Not CurrentRow Is Nothing Then

            mIDObra = Nz(CurrentRow("IDObra"), -1)

            ' GetTrabajos binds and enables the detail controls before CamposNoEditables disables
            ' some of them; reversing these calls would leave computed fields editable.
            Me.GetTrabajos()

            EjercicioPredeterminado()

            CamposNoEditables()

            ArbolTrabajos()

            ' Calls the tab click handler directly so the contents of the selected tab are loaded
            ' for the new obra.
            TabObras_Click(TabObras, New System.EventArgs())

        End If

    End Sub

    Private Sub BdgObraFinca_RecordAddingUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
        Handles Me.RecordAdding, Me.RecordUpdating

        'Asignamos vacíos estas propiedades para que no actualice ninguna, se actualiza por el 
        ' proceso actualizar, el programa de base de datos, la ObraTrabajo
        Me.GridTrabajos.EntityName = ""
        Me.GridMaterialPrev.EntityName = ""
        Me.GridMODPrev.EntityName = ""
        Me.GridCentrosPrev.EntityName = ""
        Me.GridGastosPrev.EntityName = ""
        Me.GridVariosPrev.EntityName = ""
        Me.GridOperariosTrabajo.EntityName = ""

        ' Keeps the obra id of the record being saved, or -1 when there is no current row, for use
        ' after the save.
        If Not CurrentRow Is Nothing Then
            mIDObra = Nz(CurrentRow("IDObra"), -1)
        Else
            mIDObra = -1
        End If

    End Sub


#End Region

#End Region

End Class
