' Adds the toolbar and grid actions of the manufacturing order form, together with the handlers
' they run. Each handler reads the current order row or the selected grid row and opens a related
' form, report or dialog filtered on that key. Setup methods bind enum lists to combos and grid
' columns, set the default order number for new detail rows, and switch the real-cost query on or
' off by state. The BODEGA compilation symbol adds winery operations, which also depend on the
' mGestionBodega flag and on mblnEsArticuloBodega, set by LoadInfoUbicacion. Option Compare Text
' makes string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.DB
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Calidad.IncidenciaInterna
Imports Cyrinex.Expertis.Business.Negocio

Partial Public Class MntoOrdenFabricacion
    Inherits SimpleMnto

#Region " Constantes "

#End Region

#Region " Locales "

#End Region

#Region " Propiedades "


#End Region

#Region " Propiedades de formulario "
    ''' <summary>
    ''' Declared WithEvents so that its events can be handled through Handles clauses.
    ''' </summary>
    Protected WithEvents madvUbicacion As Cyrinex.Expertis.Engine.UI.AdvancedSearch
#End Region

#Region " Métodos reescritos del formulario "
    ''' <summary>
    ''' Binds enum value lists to the origin type and operation type grid columns, the state and
    ''' priority combos, and the analysis state dropdown.
    ''' </summary>
    Protected Overridable Sub LoadEnums()

        EnumOnGrid(Me.grxOrigenes.Columns("TipoOrigen"), EnumValues(GetType(enumofoTipoOrigen)))
        EnumOnGrid(Me.grxOperaciones.Columns("TipoOperacion"), EnumValues(GetType(enumtrTipoOperacion)))

        Me.cboEstado.DataSource = EnumValues(GetType(enumofEstado))

        Me.cboPrioridad.DataSource = EnumValues(GetType(enumpvcPrioridad))

        ' Set after the DataSource is assigned so the default state matches an item of the bound
        ' list.
        Me.cboEstado.Value = enumofEstado.PorEmpezar

        ' The column's dropdown is cast to a GridEX and bound with an empty data member, so this
        ' cast fails if that column's dropdown is not a GridEX.
        CType(Me.grxOperaciones.Columns("EstadoAnalisis").DropDown, Janus.Windows.GridEX.GridEX).SetDataBinding(EnumValues(GetType(enumanaEstado)), String.Empty)

    End Sub

    ''' <summary>
    ''' The real-cost query is registered under the cnCONSULTAREALOF key, the same key
    ''' ActiveExecuteActions uses to find and enable the command.
    ''' </summary>
    Protected Overridable Sub LoadToolbarActions()
        Me.FormActions.Add("Generación OF Componentes.", New ActionProcedure(AddressOf AccionGenerarOFComponente), ExpertisApp.GetIcon("text_view.ico"))
        Me.AddSeparator()
        Me.FormActions.Add(cnCONSULTAREALOF, New ActionProcedure(AddressOf AccionConsultaRealOF), ExpertisApp.GetIcon("xCosteRealOF.ico"))
        Me.AddSeparator()
        Me.FormActions.Add("Abrir OF Padre", New ActionProcedure(AddressOf AccionAbrirOFPadre), ExpertisApp.GetIcon("xOrdenesFabricacion.ico"))
        Me.AddSeparator()
        Me.FormActions.Add("Generar control de proceso", New ActionProcedure(AddressOf AccionGenerarControlProceso), ExpertisApp.GetIcon("gear_preferences.ico"))
        ' The negative adjustment action depends only on this flag, while the winery generation
        ' action also needs the BODEGA symbol at compile time.
        If Me.mGestionBodega Then
            Me.AddSeparator()
#If BODEGA Then
            ' The winery's operation generation joins with the winery parts (064/005), which this program does not hold.
            Me.FormActions.Add(cnGENERAR_OP_BODEGA, New ActionProcedure(AddressOf AccionGenerarOpBodega), ExpertisApp.GetIcon("data_replace.ico"))
#End If
            Me.FormActions.Add("Ajuste negativo de O.F.", New ActionProcedure(AddressOf AccionAjusteNegativoOF), ExpertisApp.GetIcon("data_edit.ico"))
        End If
    End Sub

    Protected Overridable Sub LoadGridActions()
        With Me.grxOperaciones
            .Actions.Add("Abrir Seguimiento", New ActionProcedure(AddressOf AccionAbrirSeguimiento), ExpertisApp.GetIcon("xEstructuras1.ico"))
            .Actions.Add("Abrir Incidencia", New ActionProcedure(AddressOf AccionAbrirIncidencia), ExpertisApp.GetIcon("note_add.ico"))
            .Actions.Add("Abrir Centro Trabajo", New ActionProcedure(AddressOf AccionAbrirCentroTrabajo), ExpertisApp.GetIcon("xCentroTrabajo.ico"))
            .AddSeparator()
            .Actions.Add("Generar Incidencia", New ActionProcedure(AddressOf AccionGenerarIncidencia), ExpertisApp.GetIcon("note_add.ico"))
            .AddSeparator()
            .Actions.Add("Informe de Control de Inicio de Serie", New ActionProcedure(AddressOf AccionControlInicioSerie), ExpertisApp.GetIcon("printer2.ico"))
        End With

        With Me.grxMateriales
            .Actions.Add("Abrir Mantenimiento de Artículos", New ActionProcedure(AddressOf AccionAbrirMantenimientoArticulo), ExpertisApp.GetIcon("xArticulos.ico"))
        End With

        With Me.grxOrigenes
            .Actions.Add("Abrir Origen", New ActionProcedure(AddressOf AccionAbrirOrigen), ExpertisApp.GetIcon("server_to_client.ico"))
        End With

#If BODEGA Then
        ' Winery grid actions need both the BODEGA symbol and the mGestionBodega flag.
        If Me.mGestionBodega Then
            Me.GridOpPlanificadas.Actions.Add(cnABRIR_OP_PLANIF, New ActionProcedure(AddressOf AccionAbrirOpBodegaPlanif), ExpertisApp.GetIcon("data_edit.ico"))
            Me.GridOpReales.Actions.Add(cnABRIR_OP, New ActionProcedure(AddressOf AccionAbrirOpBodega), ExpertisApp.GetIcon("data_replace.ico"))
        End If
#End If
    End Sub

    ''' <summary>
    ''' The order is passed as IDOrden and NOrden parameters rather than as a filter, so the target
    ''' form opens unfiltered and reads them itself.
    ''' </summary>
    Protected Overridable Sub AccionGenerarOFComponente()
        Dim params As New Hashtable
        params.Add("IDOrden", CurrentRow("IDOrden"))
        params.Add("NOrden", CurrentRow("NOrden"))
        ExpertisApp.OpenForm("GENOFCOMP", , params)
    End Sub

    Protected Overridable Sub AccionConsultaRealOF()
        ExpertisApp.OpenForm("MOFCREAL", New FilterItem("IDOrden", CurrentRow("IDOrden")))
    End Sub

    ''' <summary>
    ''' OFOrigen holds the parent order's IDOrden. An empty or null value shows a message instead of
    ''' opening a form.
    ''' </summary>
    Protected Overridable Sub AccionAbrirOFPadre()
        If Length(CurrentRow("OFOrigen")) > 0 Then
            ExpertisApp.OpenForm("MORDFABR", New FilterItem("IDOrden", FilterOperator.Equal, CurrentRow("OFOrigen")))
        Else
            ExpertisApp.GenerateMessage("No hay Orden Fabricación de Origen.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub

    Protected Overridable Sub AccionGenerarControlProceso()
        ExpertisApp.OpenForm("MNTOCTRLPRO", New NumberFilterItem("IDOrden", CurrentRow("IDOrden")))
    End Sub

#If BODEGA Then
    ''' <summary>
    ''' Sends the order's pending quantity to winery operation generation. It runs only when
    ''' LoadInfoUbicacion has marked the article as a winery article.
    ''' </summary>
    Protected Sub AccionGenerarOpBodega()
        If Me.mblnEsArticuloBodega Then
            Dim dctArticulos As New Generic.Dictionary(Of Integer, Double)
            ' Pending quantity is QFabricar minus QFabricada, with nulls read as 0. For example,
            ' 100 to make and 40 made gives 60. The dictionary holds a single entry keyed by the
            ' order id.
            dctArticulos.Add(CInt(CurrentRow("IDOrden")), Nz(CurrentRow("QFabricar"), 0) - Nz(CurrentRow("QFabricada"), 0))

            Dim taskGenerar As New Bodega.GenerarOperacionDesdeOFs
            ' The form is requeried only when the task reports success.
            If taskGenerar.Execute(dctArticulos, True) Then
                Me.Requery.InvokeOnClick()
            End If
        Else
            ExpertisApp.GenerateMessage("El Artículo a fabricar no es un Artículo de Bodega.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
#End If

    ''' <summary>
    ''' Fills the adjustment dialog from the current order, then requeries the form only when the
    ''' dialog closes with OK.
    ''' </summary>
    Public Overridable Sub AccionAjusteNegativoOF()
        Dim frmAjuste As New frmAjusteNegativoOF
        frmAjuste.IDOrden = CurrentRow("IDOrden")
        frmAjuste.NOrden = CurrentRow("NOrden")
        ' Quantity made is taken from the numeric box on the form, not from the row.
        frmAjuste.QFabricada = NtbQFabricada.Value
        frmAjuste.IDArticulo = CurrentRow("IDArticulo")
        ' Appending String.Empty turns a null warehouse, lot or location into an empty string.
        frmAjuste.IDAlmacen = CurrentRow("IDAlmacen") & String.Empty
        frmAjuste.Lote = CurrentRow("Lote") & String.Empty
        frmAjuste.IDUbicacion = CurrentRow("IDUbicacion") & String.Empty
        ' Read from the article search's selected row, so an article must be selected there.
        frmAjuste.GestionStockPorLotes = Me.advArticulo.SelectedRow()("GestionStockPorLotes")

        If frmAjuste.ShowDialog = DialogResult.OK Then
            Me.Requery.InvokeOnClick()
        End If
    End Sub

    Protected Overridable Sub AccionAbrirMantenimientoArticulo()
        ExpertisApp.OpenForm("MARTICULO", New FilterItem("IDArticulo", FilterOperator.Equal, Me.grxMateriales.GetValue("IDComponente")))
    End Sub

    ''' <summary>
    ''' Tracking opens only for production operations that are not broken down and whose route and
    ''' order ids are both numeric. The form is filtered by order and receives the route id as a
    ''' parameter.
    ''' </summary>
    Protected Overridable Sub AccionAbrirSeguimiento()
        If Not Me.grxOperaciones.GetValue("Desglosado") And Me.grxOperaciones.GetValue("TipoOperacion") = enumtrTipoOperacion.Produccion Then
            If IsNumeric(Me.grxOperaciones.GetValue("IDOrdenRuta")) And IsNumeric(Me.grxOperaciones.GetValue("IDOrden")) Then

                Dim fnOrden As New Engine.Filter
                fnOrden.Add(New NumberFilterItem("IDOrden", Me.grxOperaciones.GetValue("IDOrden")))

                Dim parSeguimientoSub As New Hashtable

                parSeguimientoSub.Add("IDOrdenRuta", Me.grxOperaciones.GetValue("IDOrdenRuta"))

                ExpertisApp.OpenForm("SEGSUB", fnOrden, parSeguimientoSub)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the operation's internal incident only if the operation already has an IDIncidencia.
    ''' </summary>
    Protected Overridable Sub AccionAbrirIncidencia()
        If Length(Me.grxOperaciones.GetValue("IDIncidencia")) > 0 Then
            Dim fltIncidencia As New Filter
            fltIncidencia.Add(New StringFilterItem("IDIncidencia", Me.grxOperaciones.GetValue("IDIncidencia")))
            ExpertisApp.OpenForm("MCINCINT", fltIncidencia)
        End If
    End Sub

    ''' <summary>
    ''' If the operation already has an incident, that incident is opened instead of a second one
    ''' being created.
    ''' </summary>
    Protected Overridable Sub AccionGenerarIncidencia()
        If Length(Me.grxOperaciones.GetValue("IDIncidencia")) > 0 Then
            Me.AccionAbrirIncidencia()
            Exit Sub
        End If

        Dim datosIncidencia As New infoIncidenciaDatos
        datosIncidencia.IDOrdenRuta = Me.grxOperaciones.GetValue("IDOrdenRuta")
        datosIncidencia.IDOrden = Me.grxOperaciones.GetValue("IDOrden")

        ' Creation runs as a task from the operation's route and order ids and returns the new
        ' incident rows.
        Dim dtb As DataTable = ExpertisApp.ExecuteTask(Of infoIncidenciaDatos, DataTable)(AddressOf Business.Calidad.IncidenciaInterna.CrearIncidenciaInterna, datosIncidencia)

        If Not dtb Is Nothing AndAlso dtb.Rows.Count > 0 Then
            ' An open incident form is closed first so that it opens again on the new incident's
            ' filter.
            If ExpertisApp.IsFormOpen("MCINCINT") Then
                ExpertisApp.CloseForm("MCINCINT")
            End If
            ' Uses the first returned row's IDIncidencia. The refresh after it reloads the
            ' operation so its incident id appears in the grid.
            ExpertisApp.OpenForm("MCINCINT", New FilterItem("IDIncidencia", dtb.Rows(0)("IDIncidencia")))
            Me.RetrieveData(DataProviderActions.Refresh)
        End If
    End Sub

    ''' <summary>
    ''' Prints the series-start control report filtered on the current order. Without a current row
    ''' nothing happens.
    ''' </summary>
    Protected Overridable Sub AccionControlInicioSerie()
        If Not CurrentRow Is Nothing Then
            Dim rptInforme As New Report("OFCTRLISERIE")
            rptInforme.Filter.Add(New NumberFilterItem("IDOrden", CurrentRow("IDOrden")))
            ExpertisApp.OpenReport(rptInforme)
        End If
    End Sub

    ''' <summary>
    ''' Opens the work centre only when the operation has an IDCentro.
    ''' </summary>
    Protected Overridable Sub AccionAbrirCentroTrabajo()
        If Length(Me.grxOperaciones.GetValue("IDCentro")) > 0 Then
            ExpertisApp.OpenForm("MC", New FilterItem("IDCentro", FilterOperator.Equal, Me.grxOperaciones.GetValue("IDCentro")))
        End If
    End Sub

    ''' <summary>
    ''' Maps the origin type to a form and key field, always passing NOrigen as the key value. For
    ''' example, ofoPedido opens MPED filtered by NPedido equal to NOrigen. A type with no case here
    ''' does nothing.
    ''' </summary>
    Protected Overridable Sub AccionAbrirOrigen()

        Select Case CType(Me.grxOrigenes.GetValue("TipoOrigen"), enumofoTipoOrigen)
            Case enumofoTipoOrigen.ofoPedido
                ExpertisApp.OpenForm("MPED", New FilterItem("NPedido", FilterOperator.Equal, Me.grxOrigenes.GetValue("NOrigen")))
            Case enumofoTipoOrigen.ofoOrden
                ExpertisApp.OpenForm("MORDFABR", New FilterItem("NOrden", FilterOperator.Equal, Me.grxOrigenes.GetValue("NOrigen")))
            Case enumofoTipoOrigen.ofoObra
                ExpertisApp.OpenForm("MGEO", New FilterItem("NObra", FilterOperator.Equal, Me.grxOrigenes.GetValue("NOrigen")))
            Case enumofoTipoOrigen.ofoOT
                ExpertisApp.OpenForm("MNTOOT", New FilterItem("NROT", FilterOperator.Equal, Me.grxOrigenes.GetValue("NOrigen")))
            Case enumofoTipoOrigen.ofoProgramaFabricacion
                ExpertisApp.OpenForm("MNTPROGCOM", New FilterItem("IDPrograma", FilterOperator.Equal, Me.grxOrigenes.GetValue("NOrigen")))
            Case enumofoTipoOrigen.ofoPrevision
                ExpertisApp.OpenForm("MPREV", New FilterItem("IDPrevision", FilterOperator.Equal, Me.grxOrigenes.GetValue("NOrigen")))
            Case enumofoTipoOrigen.ofoAlmacen
                ExpertisApp.OpenForm("ALMA", New FilterItem("IDAlmacen", FilterOperator.Equal, Me.grxOrigenes.GetValue("NOrigen")))
            Case enumofoTipoOrigen.ofoSolicitudTrabajo
                ExpertisApp.OpenForm("SOLTRANS", New FilterItem("NSolicitud", FilterOperator.Equal, Me.grxOrigenes.GetValue("NOrigen")))
        End Select

    End Sub

    ''' <summary>
    ''' Closes any open planned-operation form before reopening it filtered on the selected planned
    ''' operation number.
    ''' </summary>
    Protected Overridable Sub AccionAbrirOpBodegaPlanif()
        Dim strForm As String = "BDGOPERCNPL"

        If ExpertisApp.IsFormOpen(strForm) Then
            ExpertisApp.CloseForm(strForm)
        End If

        ExpertisApp.OpenForm(strForm, New StringFilterItem("NOperacionPlan", Me.GridOpPlanificadas.GetValue("NOperacionPlan")))
    End Sub

    ''' <summary>
    ''' Same close-and-reopen pattern, filtered on the selected real operation number.
    ''' </summary>
    Protected Overridable Sub AccionAbrirOpBodega()
        Dim strForm As String = "BDGOPERCN"

        If ExpertisApp.IsFormOpen(strForm) Then
            ExpertisApp.CloseForm(strForm)
        End If

        ExpertisApp.OpenForm(strForm, New StringFilterItem("NOperacion", Me.GridOpReales.GetValue("NOperacion")))
    End Sub

    ''' <summary>
    ''' The command is disabled first and enabled again only for a Terminada order, so each call
    ''' recomputes the state from scratch.
    ''' </summary>
    Protected Overridable Sub ActiveExecuteActions()
        ExecuteActions.Commands(cnCONSULTAREALOF).Enabled = Janus.Windows.UI.InheritableBoolean.False
        If Me.cboEstado.Value = enumofEstado.Terminada Then
            ExecuteActions.Commands(cnCONSULTAREALOF).Enabled = Janus.Windows.UI.InheritableBoolean.True
        End If
    End Sub

    ''' <summary>
    ''' The combo is cleared and disabled up front. An order with no parent, or whose parent is not
    ''' found, therefore leaves it empty.
    ''' </summary>
    Protected Overridable Sub CargarOFOrigen()
        Me.CmbOFOrigen.DataSource = Nothing
        Me.CmbOFOrigen.Value = Nothing
        Me.CmbOFOrigen.Text = String.Empty
        Me.CmbOFOrigen.Enabled = False

        If Length(CurrentRow("OFOrigen")) > 0 Then
            Dim ofo As New Business.Produccion.OrdenFabricacion
            ' Loads the parent order by primary key, then shows its NOrden as text while keeping
            ' IDOrden as the value.
            Dim dtbOFO As DataTable = ofo.SelOnPrimaryKey(CurrentRow("OFOrigen"))
            If Not dtbOFO Is Nothing AndAlso dtbOFO.Rows.Count > 0 Then
                Me.CmbOFOrigen.DataSource = dtbOFO
                Me.CmbOFOrigen.Value = dtbOFO.Rows(0).Item("IDOrden")
                Me.CmbOFOrigen.Text = CType(dtbOFO.Rows(0).Item("NOrden"), String)
                Me.CmbOFOrigen.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' New rows in the materials, operations and tooling grids take the order number shown in
    ''' ctbNOrden, so this must run again whenever that number changes.
    ''' </summary>
    Protected Overridable Sub LoadDefaultValues()
        Me.grxMateriales.Columns("NOrden").DefaultValue = Me.ctbNOrden.Text
        Me.grxOperaciones.Columns("NOrden").DefaultValue = Me.ctbNOrden.Text
        Me.grxUtillaje.Columns("NOrden").DefaultValue = Me.ctbNOrden.Text
    End Sub

    ''' <summary>
    ''' Resets the winery article flag to False, so it stays False unless BODEGA is defined and the
    ''' order has an article.
    ''' </summary>
    Protected Overridable Sub LoadInfoUbicacion()
        mblnEsArticuloBodega = False

#If BODEGA Then
        If Length(Me.CurrentRow("IDArticulo")) > 0 Then
            ' The flag is set from a task that checks whether the order's article is a wine
            ' article. AccionGenerarOpBodega reads it.
            mblnEsArticuloBodega = ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf Business.Bodega.BdgVino.EsArticuloVino, CType(Me.CurrentRow("IDArticulo"), String))
        End If
#End If

    End Sub
#End Region


End Class
