' Sets up a commercial-offer maintenance form: on load, outside design mode, it reads system
' parameters, registers the form actions, fills enum lists, configures the grids and line-ordering
' helpers, and hides controls according to the SaaS and concept-management flags. The flags
' mblnExpertisSAAS and mblnConceptoObligatorio are set in CargarDatosERP and then read by
' CargarAcciones, ConfigControlesSaaS and ConfigConceptos, so the load order matters. The project,
' duplicate and new-version actions act only when RecordsState is DataAvailable, pass the current
' IDOfertaComercial to business tasks through ExpertisApp.ExecuteTask, and then react to what
' those tasks return. CrearEstructura and CrearRuta copy a budget's materials and operations into
' an article's structure and route.
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports system.Type
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Comercial
Imports Cyrinex.Expertis.Engine.Classes
Partial Public Class MntoOfertas
   Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto


#Region " Código generado por el Diseñador de Windows Forms "

#End Region

#Region "Declaraciones"
#End Region

#Region " Metodos generador "

    ''' <summary>
    ''' Must run before CargarAcciones, ConfigControlesSaaS and ConfigConceptos, because those read
    ''' the two flags set here; the user combo is filled by a task that receives an empty Filter.
    ''' </summary>
    Protected Overridable Sub CargarDatosERP()
        ' Cargo el nombre de los Usuarios en bbdd
        cboIDUsuario.DataSource = ExpertisApp.ExecuteTask(Of Filter, DataTable)(AddressOf DatosSistema.DevuelveUsuariosBD, New Filter)
        'Cargo los parámetros de la aplicación
        mblnExpertisSAAS = New Cyrinex.Expertis.Business.General.Parametro().ExpertisSAAS()
        mblnConceptoObligatorio = (New Cyrinex.Expertis.Business.General.Parametro).GestionDeConceptosEnOfertasComerciales()
    End Sub

    ''' <summary>
    ''' Builds the form's action menu; the entries depend on the ExpertisERP parameter, read here,
    ''' and on mblnExpertisSAAS, which CargarDatosERP must already have set, with separators
    ''' splitting the groups.
    ''' </summary>
    Protected Overridable Sub CargarAcciones()
        ' Acción de nueva versión	
        FormActions.Add("Nueva Versión", New ActionProcedure(AddressOf AccionNuevaVersion), _
                        ExpertisApp.GetIcon("contract.ico"))
        ' Acción de Duplicar Oferta	
        FormActions.Add("Duplicar", New ActionProcedure(AddressOf AccionDuplicar), _
                        ExpertisApp.GetIcon("copy.ico"))
        AddSeparator()
        ' Abrir la ventana para añadir o modificar direcciones de envío
        FormActions.Add("Direcciones de Envío", New ActionProcedure(AddressOf AccionAbrirDireccionesEnvio), _
                        ExpertisApp.GetIcon("find_again.ico"))
        AddSeparator()
        ' ExpertisERP is asked of a fresh Parametro instance each time rather than kept in a
        ' field, so the three client actions appear only when it returns True.
        If (New Cyrinex.Expertis.Business.General.Parametro).ExpertisERP Then
            FormActions.Add("Convertir Cuenta en Cliente", New ActionProcedure(AddressOf AccionConvertirEmpresaACliente), _
                            ExpertisApp.GetIcon("xClientes.ico"))
            AddSeparator()
            FormActions.Add("Actualizar Cliente", New ActionProcedure(AddressOf AccionActualizarCliente), _
                            ExpertisApp.GetIcon("xClientes.ico"))
            FormActions.Add("Información Cliente", New ActionProcedure(AddressOf AccionInformacionCliente), _
                            ExpertisApp.GetIcon("xClientes.ico"))
        End If
        ' With mblnExpertisSAAS True, the purchase and sales order actions and both of their
        ' separators are skipped, so the mail action follows the client or address group directly.
        If Not mblnExpertisSAAS Then
            AddSeparator()
            FormActions.Add("Lanzar Pedido Compra", New ActionProcedure(AddressOf AccionCrearPedidoCompra), _
                            ExpertisApp.GetIcon("xPedidoCompra.ico"))
            FormActions.Add("Lanzar Pedido Venta", New ActionProcedure(AddressOf AccionCrearPedidoVenta), _
                            ExpertisApp.GetIcon("xPedidosVenta.ico"))
            AddSeparator()
        End If
        FormActions.Add("Enviar Oferta por E-Mail", New ActionProcedure(AddressOf AccionEnviarMailOferta), _
                        ExpertisApp.GetIcon("mail_forward.ico"))
        AddSeparator()
        FormActions.Add("Crear Proyecto de Oferta", New ActionProcedure(AddressOf AccionCrearProyectoOferta), _
                        ExpertisApp.GetIcon("xProyectos.ico"))
    End Sub

    ''' <summary>
    ''' Shows the wait cursor, and does nothing more unless a record is loaded; the cursor is set
    ''' back to default at the end on every path through the checks.
    ''' </summary>
    Protected Overridable Sub AccionCrearProyectoOferta()
        'Cambiamos el cursor al esperar
        Me.Cursor = Cursors.WaitCursor
        'Miramos si la oferta no está en modo edición, es decir, no para solo visualización
        If Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.DataAvailable Then
            ' mPropiedadesEstadoOferta.LanzarAccion reflects whether the offer's current state
            ' allows actions; when False only a warning is shown.
            If Not mPropiedadesEstadoOferta.LanzarAccion Then
                Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage( _
                    "El estado de la Oferta No permite lanzar esta acción", _
                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                ' The business task receives the offer ID and returns the new project's IDObra; a
                ' value of zero or less means nothing was created, so no prompt is shown.
                Dim IdObra As Integer = ExpertisApp.ExecuteTask(Of Integer, Integer)( _
                    AddressOf OfertaComercialCabecera.GenerarObraDesdeOfertaComercial, _
                    Me.CurrentRow("IDOfertaComercial"))
                If IdObra > 0 Then
                    If ExpertisApp.GenerateMessage( _
                        "Se ha creado un proyecto a partir de la Oferta ¿Desea abrir su Mantenimiento?", _
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes _
                            Then
                        ' Opens the "MGEO" form filtered on the new IDObra, only when the user
                        ' answers Yes.
                        ExpertisApp.OpenForm("MGEO", New NumberFilterItem("IDObra", IdObra))
                    End If
                End If
            End If
        End If
        'Volvemos a restaurar el puntero a su estado normal.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Binds enum value lists to status columns: "enumocdEstadoCliente" feeds the client status
    ''' column in all four grids, and "enumocdEstadoCompraVenta" feeds both purchase and sales
    ''' status in the budget and article grids.
    ''' </summary>
    Protected Overridable Sub CargarEnumerados()
        'NOTA: Todo lo que no sea columnas con carga, se carga en el XML de configuración
        'Tarifas
        EnumData.PopulateValueList("enumocdEstadoCliente", Me.grxTarifa.Columns("EstadoCliente"))
        'Dtos
        EnumData.PopulateValueList("enumocdEstadoCliente", Me.grxDto.Columns("EstadoCliente"))
        'Presupuesto
        EnumData.PopulateValueList("enumocdEstadoCompraVenta", Me.grxPresupuesto.Columns("EstadoCompra"))
        EnumData.PopulateValueList("enumocdEstadoCompraVenta", Me.grxPresupuesto.Columns("EstadoVenta"))
        EnumData.PopulateValueList("enumocdEstadoCliente", Me.grxPresupuesto.Columns("EstadoCliente"))
        'Artículos
        EnumData.PopulateValueList("enumocdEstadoCompraVenta", Me.grxArticulo.Columns("EstadoCompra"))
        EnumData.PopulateValueList("enumocdEstadoCompraVenta", Me.grxArticulo.Columns("EstadoVenta"))
        EnumData.PopulateValueList("enumocdEstadoCliente", Me.grxArticulo.Columns("EstadoCliente"))
    End Sub

    ''' <summary>
    ''' Gives new concept rows zero amounts, zero margin and Acumular False, and adds row actions
    ''' plus a linked breakdown grid to the budget and article grids.
    ''' </summary>
    Protected Overridable Sub CargarPropiedadesGrid()
        'Conceptos
        grxConcepto.Columns("ImpCosteOferta").DefaultValue = 0
        grxConcepto.Columns("ImpCosteOfertaA").DefaultValue = 0
        grxConcepto.Columns("ImpOfertaVenta").DefaultValue = 0
        grxConcepto.Columns("ImpOfertaVentaA").DefaultValue = 0
        grxConcepto.Columns("MargenOfertaTrabajo").DefaultValue = 0
        grxConcepto.Columns("Acciones").DefaultValue = 0
        grxConcepto.Columns("Acumular").DefaultValue = False
        'Presupuestos
        grxPresupuesto.Actions.Add( _
            "Abrir Presupuesto", _
            New ActionProcedure(AddressOf AbrirPresupuesto))
        ' Desglose ties grxPresupPrecio to grxPresupuesto as its breakdown grid; grxArticuloPrecio
        ' plays the same role for articles below.
        grxPresupuesto.Desglose = grxPresupPrecio
        'Artículos
        grxArticulo.Actions.Add("Abrir Ficha Artículo", New ActionProcedure(AddressOf AbrirArticulo), ExpertisApp.GetIcon("xArticulos.ico"))
        grxArticulo.Desglose = grxArticuloPrecio
        grxArticulo.Actions.Add _
            ("Abrir Evaluación", _
             New ActionProcedure(AddressOf AbrirEvaluacion), _
                ExpertisApp.GetIcon("xConfigEvaluador.ico"))
    End Sub

    ''' <summary>
    ''' In SaaS mode six tabs and the offer-type header controls are hidden; the combo and its
    ''' description copy the label's visibility, so the three always change together.
    ''' </summary>
    Protected Overridable Sub ConfigControlesSaaS()
        'Nos debemos encargar de ocultar o mostrar aquellos controles que sean distintos según la BBDD escogida
        'Controles de los tabPage
        TabPageConcepto.TabVisible = Not mblnExpertisSAAS
        TabPageDtos.TabVisible = Not mblnExpertisSAAS
        TabPageTarifa.TabVisible = Not mblnExpertisSAAS
        TabPageSimulaciones.TabVisible = Not mblnExpertisSAAS
        TabPageDocumentos.TabVisible = Not mblnExpertisSAAS
        TabPageSeguimiento.TabVisible = Not mblnExpertisSAAS
        'Controles de la cabecera
        lblTipoOferta.Visible = Not mblnExpertisSAAS
        cboTipoOferta.Visible = lblTipoOferta.Visible
        ulDescTipoOferta.Visible = lblTipoOferta.Visible
    End Sub

    ''' <summary>
    ''' Must run after ConfigControlesSaaS: the concept tab is only ever hidden here, never shown
    ''' again, since the flag is applied only while the tab is still visible. Example: SaaS True
    ''' leaves it hidden whatever the concept flag; SaaS False with concepts not mandatory hides it.
    ''' </summary>
    Protected Overridable Sub ConfigConceptos()
        'Si los conceptos no son obligatorios ocultamos la pestaña de conceptos
        If TabPageConcepto.TabVisible Then TabPageConcepto.TabVisible = mblnConceptoObligatorio
        'Ponemos la columna de Concepto como no visible para que el usuario la vea sólo cuando haya
        'migrado a gestión por conceptos
        grxDto.Columns("IDConcepto").Visible = mblnConceptoObligatorio
        grxTarifa.Columns("IDConcepto").Visible = mblnConceptoObligatorio
        grxPresupuesto.Columns("IDConcepto").Visible = mblnConceptoObligatorio
        grxArticulo.Columns("IDConcepto").Visible = mblnConceptoObligatorio

        'Controles de desglose --> Ampliación
        grxDesglose.Columns("IDConcepto").Visible = mblnConceptoObligatorio
        grxDesglose.Columns("DescConcepto").Visible = mblnConceptoObligatorio
        grxDesglose.Columns("VentaCurso").Visible = Not mblnExpertisSAAS
        grxDesglose.Columns("AlbaranPendiente").Visible = Not mblnExpertisSAAS
        grxDesglose.Columns("Desviacion").Visible = Not mblnExpertisSAAS
        grxDesglose.Columns("CosteEstimado").Visible = Not mblnExpertisSAAS
        grxDesglose.Columns("CosteReal").Visible = Not mblnExpertisSAAS
        grxDesglose.Columns("MargenEstimado").Visible = Not mblnExpertisSAAS
        grxDesglose.Columns("MargenReal").Visible = Not mblnExpertisSAAS
        grxDesglose.Columns("TotalRow").Visible = Not mblnExpertisSAAS
    End Sub

    ''' <summary>
    ''' Fetches the MonedaA currency valid today and appends its abbreviation to six breakdown
    ''' captions; for example, an abbreviation "EUR" makes "Coste Real EUR".
    ''' </summary>
    Protected Overridable Sub AsignarAbreviaturaMonedaA()
        Dim objMonedaA As MonedaInfo = ExpertisApp.ExecuteTask(Of DateTime, MonedaInfo)( _
                AddressOf Moneda.MonedaA, DateTime.Today)
        grxDesglose.Columns("FacturacionPrevista").Caption = "Facturación Prev. " + objMonedaA.Abreviatura
        grxDesglose.Columns("VentaCurso").Caption = "Venta Curso " + objMonedaA.Abreviatura
        grxDesglose.Columns("AlbaranPendiente").Caption = "Albarán Pdte. " + objMonedaA.Abreviatura
        grxDesglose.Columns("FacturacionReal").Caption = "Facturación Real " + objMonedaA.Abreviatura
        grxDesglose.Columns("CosteEstimado").Caption = "Coste Estimado " + objMonedaA.Abreviatura
        grxDesglose.Columns("CosteReal").Caption = "Coste Real " + objMonedaA.Abreviatura
    End Sub

    ''' <summary>
    ''' The format shows thousands separators, at least one integer digit and up to eight optional
    ''' decimals, so 1234.5 displays as "1,234.5" and 2 as "2".
    ''' </summary>
    Protected Overridable Sub LoadDecimalesControlesCambio()
        Dim NumberFormat As String = "#,##0.########"
        Me.ntxCambioA.FormatString = NumberFormat
        Me.ntxCambioB.FormatString = NumberFormat
    End Sub

    ''' <summary>
    ''' Copies budget idPresupuesto's material lines into the article's structure Estructura, tied
    ''' to route Ruta; when the budget has no material lines nothing at all is written.
    ''' </summary>
    Protected Overridable Sub CrearEstructura(ByVal IdArticulo As String, ByVal Estructura As String, ByVal Ruta As String, ByVal idPresupuesto As Int32)
        'copiamos la estructura del presupuesto al articulo en la Ruta Seleccionada
        'COMPONENTES
        Dim dtComponentes As DataTable
        Dim objComponente As New PresupuestoCosteMaterial
        dtComponentes = objComponente.Filter(New NumberFilterItem("IdPresupuesto", idPresupuesto))
        If Not dtComponentes Is Nothing AndAlso dtComponentes.Rows.Count > 0 Then


            'Buscamos primero si existe la Estructura en el Artículo Seleccionado
            Dim objArtEstructura As New ArticuloEstructura
            Dim objEstructura As New Estructura
            Dim fltArtEstructura As New Filter
            Dim dtArtEstructura, dtEstructura As DataTable
            Dim rowEstructura As DataRow
            fltArtEstructura.Add(New StringFilterItem("IdArticulo", IdArticulo))
            fltArtEstructura.Add(New StringFilterItem("IdEstructura", Estructura))
            ' Looks up the article-structure header by article and structure code to decide
            ' between updating it and creating it.
            dtArtEstructura = objArtEstructura.Filter(fltArtEstructura)
            'Si la Estructura Existe Modificamos la Ruta, sino la creamos
            If Not dtArtEstructura Is Nothing AndAlso dtArtEstructura.Rows.Count > 0 Then
                ' Only the first matching header gets the new route; the component rows below are
                ' added in either case.
                dtArtEstructura.Rows(0).Item("IdRuta") = Ruta
                objArtEstructura.Update(dtArtEstructura)
            Else
                Dim formEstructura As DataTable = objArtEstructura.AddNewForm
                ' If AddNewForm returns no row, no header is created, but the component rows are
                ' still added further down.
                If formEstructura.Rows.Count > 0 Then
                    formEstructura.Rows(0).Item("IDArticulo") = IdArticulo
                    formEstructura.Rows(0).Item("IDEstructura") = Estructura
                    formEstructura.Rows(0).Item("DescEstructura") = "COMPONENTES"
                    formEstructura.Rows(0).Item("IdRuta") = Ruta
                    formEstructura.Rows(0).Item("Principal") = 1
                    objArtEstructura.Update(formEstructura)
                End If
            End If

            ' UdMedidaPred is the default production unit; when it is empty the
            ' IDUdMedidaProduccion column keeps the new row's default.
            Dim objParam As New Cyrinex.Expertis.Business.General.Parametro
            Dim pred As String = objParam.UdMedidaPred
            dtEstructura = objEstructura.AddNew
            ' Each material line becomes one structure row: its Cantidad fills both Cantidad and
            ' CantidadProduccion, merma is copied and Factor is fixed at 1.
            For Each row As DataRow In dtComponentes.Rows
                rowEstructura = dtEstructura.NewRow
                rowEstructura("IDArticulo") = IdArticulo
                rowEstructura("IDEstructura") = Estructura
                rowEstructura("IDComponente") = row("IDComponente")
                rowEstructura("Cantidad") = row("Cantidad")
                rowEstructura("CantidadProduccion") = row("Cantidad")
                rowEstructura("merma") = row("merma")
                rowEstructura("Factor") = 1
                If pred.Length > 0 Then
                    rowEstructura("IDUdMedidaProduccion") = pred
                End If
                dtEstructura.Rows.Add(rowEstructura)
            Next
            ' A single Update persists every component row added in the loop.
            objEstructura.Update(dtEstructura)
        End If
    End Sub

    ''' <summary>
    ''' Copies budget idPresupuesto's operations into the article's route Ruta; unlike
    ''' CrearEstructura, an existing route header is left exactly as it is, and no budget operations
    ''' means nothing is written.
    ''' </summary>
    Protected Overridable Sub CrearRuta(ByVal IdArticulo As String, ByVal Ruta As String, ByVal idPresupuesto As Int32)
        Dim dtRuta As DataTable
        Dim objOperaciones As New PresupuestoCosteOperacion
        dtRuta = objOperaciones.Filter(New NumberFilterItem("IdPresupuesto", idPresupuesto))
        If Not dtRuta Is Nothing AndAlso dtRuta.Rows.Count > 0 Then
            'Buscamos primero si existe la Ruta en el Artículo Seleccionado
            Dim objArtRuta As New ArticuloRuta
            Dim objRuta As New Ruta
            Dim fltArtRuta As New Filter
            Dim dtArtRuta, dtDatosRuta As DataTable
            Dim rowRuta As DataRow
            fltArtRuta.Add(New StringFilterItem("IdArticulo", IdArticulo))
            fltArtRuta.Add(New StringFilterItem("IdRuta", Ruta))
            dtArtRuta = objArtRuta.Filter(fltArtRuta)
            'Si no Existe la creamos, sino la dejamos
            If dtArtRuta Is Nothing OrElse dtArtRuta.Rows.Count <= 0 Then
                Dim formRuta As DataTable = objArtRuta.AddNewForm
                formRuta.Rows(0).Item("IDArticulo") = IdArticulo
                formRuta.Rows(0).Item("IDRuta") = Ruta
                formRuta.Rows(0).Item("DescRuta") = "Ruta Principal"
                formRuta.Rows(0).Item("Principal") = 1

                objArtRuta.Update(formRuta)
            End If

            Dim dtArt As DataTable
            Dim objArticulo As New Articulo
            Dim udInternaObra As String = String.Empty
            ' The article's internal unit becomes each operation's production unit; if the article
            ' is not found the text stays empty and IDUdProduccion is not set.
            dtArt = objArticulo.SelOnPrimaryKey(IdArticulo)
            If Not dtArt Is Nothing AndAlso dtArt.Rows.Count > 0 Then
                udInternaObra = CStr(dtArt.Rows(0).Item("IDUdInterna"))
            End If

            dtDatosRuta = objRuta.AddNew
            ' Each budget operation becomes one route row, copying sequence, type, operation,
            ' centre, times with their units and the man and production factors.
            For Each row As DataRow In dtRuta.Rows
                rowRuta = dtDatosRuta.NewRow
                rowRuta("IdArticulo") = IdArticulo
                rowRuta("IdRuta") = Ruta
                rowRuta("secuencia") = row("Secuencia")
                rowRuta("TipoOperacion") = row("TipoOperacion")
                rowRuta("IDOperacion") = row("IDOperacion")
                rowRuta("DescOperacion") = row("DescOperacion")
                rowRuta("IDCentro") = row("IDCentro")
                rowRuta("FactorHombre") = row("FactorHombre")
                rowRuta("TiempoPrep") = row("TiempoPrep")
                rowRuta("UdTiempoPrep") = row("UdTiempoPrep")
                rowRuta("TiempoEjecUnit") = row("TiempoEjecUnit")
                rowRuta("UdTiempoEjec") = row("UdTiempoEjec")
                rowRuta("FactorProduccion") = row("FactorProduccion")
                If udInternaObra.Length > 0 Then
                    rowRuta("IDUdProduccion") = udInternaObra
                End If
                dtDatosRuta.Rows.Add(rowRuta)
            Next
            ' A single Update persists all route operations added in the loop.
            objRuta.Update(dtDatosRuta)
        End If
    End Sub

    ''' <summary>
    ''' Asks the business layer to duplicate the current offer; when rows come back it reports the
    ''' new NumOferta and moves the form to the returned offer with GotoRecord GoLast.
    ''' </summary>
    Public Overridable Sub AccionDuplicar()
        If Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.DataAvailable Then
            Dim dtDuplicado As DataTable = _
                Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Integer, DataTable)( _
                AddressOf OfertaComercialCabecera.Duplicar, _
                Me.CurrentRow.Item("IDOfertaComercial"))
            If Not dtDuplicado Is Nothing AndAlso dtDuplicado.Rows.Count > 0 Then
                ' The "|" mark in the text takes the extra argument, here the new offer number.
                Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage( _
                "Se ha generado la oferta Nº |", MessageBoxButtons.OK, MessageBoxIcon.Information, _
                dtDuplicado.Rows(0).Item("NumOferta"))
                Me.GotoRecord(DataProviderActions.GoLast, Nothing, dtDuplicado)
            End If
        End If
    End Sub

    'Acción para crear las oferatas de una versión mayor
    Protected Overridable Sub AccionNuevaVersion()
        ' Same flow as AccionDuplicar, but the task creates a higher revision of the current
        ' offer.
        If Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.DataAvailable Then
            Dim dtNuevaVersion As DataTable = _
                Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Integer, DataTable)( _
                AddressOf OfertaComercialCabecera.NuevaVersion, _
                Me.CurrentRow.Item("IDOfertaComercial"))
            If Not dtNuevaVersion Is Nothing AndAlso dtNuevaVersion.Rows.Count > 0 Then
                ' The two "|" marks take the arguments in order, so RevOferta 2 and NumOferta 150
                ' read "Se ha generado la revisión 2 de la oferta Nº 150".
                Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage( _
                "Se ha generado la revisión | de la oferta Nº |", MessageBoxButtons.OK, MessageBoxIcon.Information, _
                dtNuevaVersion.Rows(0).Item("RevOferta"), dtNuevaVersion.Rows(0).Item("NumOferta"))
                Me.GotoRecord(DataProviderActions.GoLast, Nothing, dtNuevaVersion)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The search window is created once and reused; its SetPredefinedFilter and SelectionChanged
    ''' events are handled by the two methods below.
    ''' </summary>
    Protected Overridable Sub AccionAbrirDireccionesEnvio()
        If AdvDireccionEnvio Is Nothing Then AdvDireccionEnvio = New Cyrinex.Expertis.Engine.UI.AdvancedSearch
        AdvDireccionEnvio.EntityName = "ClienteDireccion"
        AdvDireccionEnvio.ViewName = "tbClienteDireccion"
        AdvDireccionEnvio.Open()
    End Sub

    ''' <summary>
    ''' Restricts the search to shipping addresses (Envio True) of the offer's client; with no
    ''' client a NoRowsFilterItem makes the search return nothing.
    ''' </summary>
    Protected Overridable Sub BusquedaDireccion_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvDireccionEnvio.SetPredefinedFilter
        If Length(Me.CurrentRow.Item("IDCliente")) > 0 Then
            e.Filter.Add("IDCliente", FilterOperator.Equal, Me.CurrentRow.Item("IDCliente"))
            e.Filter.Add("Envio", FilterOperator.Equal, True)
        Else
            e.Filter.Add(New NoRowsFilterItem)
        End If
    End Sub

    ''' <summary>
    ''' Uses the first selected row: only the address ID is stored in the current record, while
    ''' email and postal fields just fill text boxes, with &amp; String.Empty turning nulls into
    ''' empty text.
    ''' </summary>
    Protected Overridable Sub BusquedaDireccion_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvDireccionEnvio.SelectionChanged
        Me.CurrentRow.Item("IDDireccionCliente") = AdvDireccionEnvio.SelectedRow.Rows(0).Item("IDDireccion")
        Me.txtEmail.Text = AdvDireccionEnvio.SelectedRow.Rows(0).Item("Email") & String.Empty
        Me.txtDireccion.Text = AdvDireccionEnvio.SelectedRow.Rows(0).Item("Direccion") & String.Empty
        Me.txtCodPostal.Text = AdvDireccionEnvio.SelectedRow.Rows(0).Item("CodPostal") & String.Empty
        Me.txtPoblacion.Text = AdvDireccionEnvio.SelectedRow.Rows(0).Item("Poblacion") & String.Empty
        Me.txtProvincia.Text = AdvDireccionEnvio.SelectedRow.Rows(0).Item("Provincia") & String.Empty
    End Sub


#End Region

#Region "Control de Eventos"
    ''' <summary>
    ''' The DesignMode check keeps data loading out of the designer; CargarDatosERP runs first
    ''' because later steps read its flags.
    ''' </summary>
    Protected Overridable Sub MntoOfertas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            'Carga de Datos del Sistema
            CargarDatosERP()
            'Cargar acciones
            CargarAcciones()
            'Carga de enumerados
            CargarEnumerados()
            'Propiedades de las Grids
            CargarPropiedadesGrid()
            ' Loads every offer state, through an empty Filter, into the budget grid's "Estados
            ' Comerciales" dropdown.
            Dim dtEstados As DataTable = New OfertaComercialEstado().Filter(New Filter)
            DirectCast(grxPresupuesto.DropDowns("Estados Comerciales"), Janus.Windows.GridEX.GridEX).SetDataBinding(dtEstados, Nothing)
            'Carga de propiedades de los ordenadores
            mOrdenadorLineas.CampoAOrdenar = "Orden"
            mOrdenadorLineas.CampoClave = "IDLineaOfertaComercial"
            mOrdenadorLineas.Grid = Me.grxConcepto
            mOrdenadorTarifas.CampoAOrdenar = "OrdenTarifa"
            mOrdenadorTarifas.CampoClave = "IDLineaOfertaDetalle"
            mOrdenadorTarifas.Grid = Me.grxTarifa

            'Preparamos los control para presentar los totales en dos monedas
            lblAbreviatura1Moneda.Text = Nothing
            lblAbreviatura2Moneda.Text = Nothing

            'Configuramos los controles que son distintos en versión de SaaS para ocultarlos
            ConfigControlesSaaS()

            'Ocultamos los controles solo si los Conceptos No son obligatorios y sí estamos en SaaS
            ConfigConceptos()

            'ReferenciarTotales
            AsignarAbreviaturaMonedaA()

            'Cargamos los decimales de los controles de cambio
            LoadDecimalesControlesCambio()
        End If
    End Sub
#End Region

End Class
