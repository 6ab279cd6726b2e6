Option Compare Text
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Negocio.ArticuloUnidadAB
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE

<Assembly: CLSCompliant(True)> 

Partial Public Class ProcesoOfertaCompra

#Region " Documentos "

#Region " Crear documento "

#Region " Crear nuevo contador "

    ''' <summary>
    ''' Loads the default counter configured for the OfertaCabecera entity and its IDOferta field
    ''' into the given row. AsignarContador calls it and then reads IDContador again to see whether
    ''' a default existed.
    ''' </summary>
    <Task()> Public Shared Sub AsignarContadorPredeterminado(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim d As New Contador.DatosDefaultCounterValue(data, GetType(OfertaCabecera).Name, "IDOferta", Nothing)
        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, d, services)
    End Sub

#End Region

    ''' <summary>
    ''' Establece el contador de la oferta
    ''' </summary>
    ''' <param name="Doc">Documento oferta</param>
    <Task()> Public Shared Sub AsignarContador(ByVal Doc As DocumentoOferta, ByVal services As ServiceProvider)

        ' Only new headers get a number, so saving an existing offer never renumbers it.
        If Doc.HeaderRow.RowState = DataRowState.Added Then
            If Length(Doc.HeaderRow("IdContador")) > 0 Then
                ' CounterValueID takes the next value from the selected counter and stores it as
                ' the offer's IDOferta.
                Doc.HeaderRow("IdOferta") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, Doc.HeaderRow("IDContador"), services)
            Else 'el contador no existe
                ' Fallback when no counter was chosen. The default counter is loaded into the row,
                ' and if IDContador is still empty the process stops with an error instead of
                ' saving an offer without a number.
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarContadorPredeterminado, Doc.HeaderRow, services)
                If Length(Doc.HeaderRow("IdContador")) > 0 Then
                    Doc.HeaderRow("IDOferta") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, Doc.HeaderRow("IDContador"), services)
                Else
                    ApplicationService.GenerateError("No se ha configurado contador predeterminado para la oferta.")
                End If
            End If
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Fills an empty IDCentroGestion with the management center tied to the session user. A value
    ''' already present is kept.
    ''' </summary>
    <Task()> Public Shared Sub AsignarCentroGestion(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IDCentroGestion")) = 0 Then

            Dim centroGestion As New UsuarioCentroGestion.UsuarioCentroGestionInfo
            centroGestion.gIDUsuario = AdminData.GetSessionInfo.UserID
            centroGestion = ProcessServer.ExecuteTask(Of UsuarioCentroGestion.UsuarioCentroGestionInfo, UsuarioCentroGestion.UsuarioCentroGestionInfo) _
                    (AddressOf UsuarioCentroGestion.ObtenerUsuarioCentroGestion, centroGestion, services)
            data("IDCentroGestion") = centroGestion.IDCentroGestion
        End If
    End Sub

    ''' <summary>
    ''' Header defaults. The date, state, origin and grouping fields are filled only when blank,
    ''' while the payment and shipping fields below are always overwritten.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)

        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarCentroGestion, data, services)

        If Length(data("FechaOferta")) = 0 Then data("FechaOferta") = Date.Today
        If Length(data("FechaEstado")) = 0 Then data("FechaEstado") = Date.Today
        If Length(data("Estado")) = 0 Then data("Estado") = enumOfertaCabecera.Pendiente
        If Length(data("IDOrigenOferta")) = 0 Then data("IDOrigenOferta") = enumOfertaOrigen.NoEspecificado
        ' A new offer groups under its own IDOferta. It is blank here unless the counter has
        ' already run.
        If Length(data("AgrupadorOferta")) = 0 Then data("AgrupadorOferta") = data("IDOferta")

        ' asignar valores predeterminados
        Dim defaultInfo As ParametroDatosEconomicos = services.GetService(Of ParametroDatosEconomicos)()

        ' These five fields come from ParametroDatosEconomicos in the service provider and replace
        ' whatever the row held.
        data("IDDiaPago") = defaultInfo.DiaPago
        data("IDFormaPago") = defaultInfo.FormaPago
        data("IDCondicionPago") = defaultInfo.CondicionPago
        data("IDFormaEnvio") = defaultInfo.FormaEnvio
        data("IDCondicionEnvio") = defaultInfo.CondicionEnvio

        If Length(data("IDOperario")) = 0 Then
            ' The operator linked to the current user is written only when the lookup returns a
            ' non-empty ID, so an empty result leaves the field unchanged.
            Dim IDoperario As String = ProcessServer.ExecuteTask(Of Object, String)(AddressOf Operario.ObtenerIDOperarioUsuario, Nothing, services)
            If Len(IDoperario) > 0 Then data("IDOperario") = IDoperario
        End If

    End Sub

    ''' <summary>
    ''' Recomputes the header Estado from the lines. A non-numeric state becomes Pendiente, and
    ''' Rechazada is never changed here. Otherwise one adjudicated line makes the offer Adjudicada.
    ''' No lines, or any line not yet sent or not yet confirmed, gives Pendiente. Lines that are all
    ''' sent and confirmed give Confirmada.
    ''' </summary>
    <Task()> Public Shared Sub TratarEstadoOferta(ByVal Doc As DocumentoOferta, ByVal services As ServiceProvider)
        If Not IsNumeric(Doc.HeaderRow("Estado")) Then
            Doc.HeaderRow("Estado") = enumOfertaCabecera.Pendiente
            Doc.HeaderRow("FechaEstado") = Date.Today
        ElseIf Doc.HeaderRow("Estado") <> enumOfertaCabecera.Rechazada Then
            'Comprobamos si alguna línea adjudicada
            Dim intEstado As Integer = -1
            Dim bolExistePteEnviar As Boolean, bolExistePteConfirmar As Boolean
            ' An offer with no line table or no rows counts as "pending send", so it ends up
            ' Pendiente.
            If Not Doc.dtLinea Is Nothing AndAlso Doc.dtLinea.Rows.Count > 0 Then
                Dim Row As DataRow
                For Each Row In Doc.dtLinea.Rows
                    If Not Row("Enviado") Then bolExistePteEnviar = True
                    If Not Row("Confirmado") Then bolExistePteConfirmar = True
                    ' The loop stops at the first adjudicated line because that result wins over
                    ' the pending flags. For example, lines (sent, not confirmed) and (sent,
                    ' confirmed, adjudicated) give Adjudicada. Two lines that are both sent and
                    ' confirmed give Confirmada.
                    If Row("Adjudicado") Then
                        intEstado = enumOfertaCabecera.Adjudicada
                        Exit For
                    End If
                Next
            Else
                bolExistePteEnviar = True
            End If

            If intEstado <> enumOfertaCabecera.Adjudicada Then
                If bolExistePteEnviar Or bolExistePteConfirmar Then
                    intEstado = enumOfertaCabecera.Pendiente
                Else
                    intEstado = enumOfertaCabecera.Confirmada
                End If
            End If
            ' FechaEstado moves to today only when the computed state differs, which keeps the
            ' date of the last real change.
            If intEstado <> Doc.HeaderRow("Estado") Then
                Doc.HeaderRow("Estado") = intEstado
                Doc.HeaderRow("FechaEstado") = Date.Today
            End If
        End If
    End Sub

    <Task()> Public Shared Sub EstablecerEnlaceConOrigen(ByVal Doc As DocumentoOferta, ByVal services As ServiceProvider)
        ' For maintenance offers, the IDMntoOTPrev from the header object is copied to the row.
        ' DirectCast throws if cabecera is not an OferCabCompraMantenimiento.
        If Doc.cabecera.Origen = OfertaCabecera.enumOrigenOfertaCompra.Mantenimiento Then
            Doc.HeaderRow("IDMntoOTPrev") = DirectCast(Doc.cabecera, OferCabCompraMantenimiento).IDMntoOTPrev
        End If
    End Sub

    ''' <summary>
    ''' Sets AgrupadorOferta and IDOrigenOferta from the header's origin. Origins not listed, and a
    ''' Solicitud header without IDSolicitud, leave both fields as they are.
    ''' </summary>
    <Task()> Public Shared Sub AsignarAgupador(ByVal Doc As DocumentoOferta, ByVal services As ServiceProvider)
        Select Case Doc.cabecera.Origen
            Case OfertaCabecera.enumOrigenOfertaCompra.NoEspecificado
                Doc.HeaderRow("AgrupadorOferta") = Doc.HeaderRow("IDOferta")
                Doc.HeaderRow("IDOrigenOferta") = enumofOrigen.Desconocido

            Case OfertaCabecera.enumOrigenOfertaCompra.Solicitud
                ' Length returns a number that is used as a Boolean here, so any non-empty
                ' IDSolicitud counts as True.
                If Length(Doc.cabecera.IDSolicitud) Then
                    Doc.HeaderRow("AgrupadorOferta") = Doc.cabecera.IDSolicitud
                    Doc.HeaderRow("IDOrigenOferta") = enumofOrigen.Solicitudes
                End If

            Case OfertaCabecera.enumOrigenOfertaCompra.OfertaCompras
                Dim LogProcessSol As LogProcess = services.GetService(Of LogProcess)()
                ' When the process log already lists created elements, this offer groups under the
                ' NElement of the first entry. Offers created in the same run therefore share one
                ' key. With no log or no entries, the offer groups under its own IDOferta.
                If Not IsNothing(LogProcessSol) AndAlso Not IsNothing(LogProcessSol.CreatedElements) AndAlso LogProcessSol.CreatedElements.Length > 0 Then
                    Doc.HeaderRow("AgrupadorOferta") = LogProcessSol.CreatedElements(0).NElement
                Else
                    Doc.HeaderRow("AgrupadorOferta") = Doc.HeaderRow("IDOferta")
                End If

                Doc.HeaderRow("IDOrigenOferta") = enumofOrigen.OfertaCompras
            Case OfertaCabecera.enumOrigenOfertaCompra.Mantenimiento
                Dim LogProcessMnto As LogProcess = services.GetService(Of LogProcess)()
                ' Same rule as the purchase-offer branch, read from the same LogProcess service.
                If Not IsNothing(LogProcessMnto) AndAlso Not IsNothing(LogProcessMnto.CreatedElements) AndAlso LogProcessMnto.CreatedElements.Length > 0 Then
                    Doc.HeaderRow("AgrupadorOferta") = LogProcessMnto.CreatedElements(0).NElement
                Else
                    Doc.HeaderRow("AgrupadorOferta") = Doc.HeaderRow("IDOferta")
                End If

                Doc.HeaderRow("IDOrigenOferta") = enumofOrigen.Mantenimiento

        End Select
    End Sub

    ''' <summary>
    ''' Adds one offer line for each supplier linked to the header article in ArticuloProveedor. It
    ''' runs only for a new header or when the article changed. OrElse keeps the Original-version
    ''' read away from Added rows, which have no original value. Under text comparison, a change
    ''' that differs only in letter case does not count.
    ''' </summary>
    <Task()> Public Shared Sub AñadirProveedores(ByVal Doc As DocumentoOferta, ByVal services As ServiceProvider)
        'Si cambia el artículo comprobamos los proveedores "homologados" al mismo
        If Doc.HeaderRow.RowState = DataRowState.Added OrElse _
           Doc.HeaderRow("IDArticulo") <> Doc.HeaderRow("IDArticulo", DataRowVersion.Original) Then

            If Length(Doc.HeaderRow("IDArticulo")) > 0 Then
                Dim oLinea As New OfertaLinea
                Dim f As New Filter
                f.Add(New StringFilterItem("IDArticulo", Doc.HeaderRow("IDArticulo")))
                Dim oBAP As New ArticuloProveedor
                Dim dtAP As DataTable = oBAP.Filter(f)
                If Not dtAP Is Nothing AndAlso dtAP.Rows.Count > 0 Then
                    ' The table from AddNew only provides new rows. Each row's values are copied
                    ' into Doc.dtLinea through ItemArray, so both tables need the same column
                    ' order.
                    Dim dt As DataTable = oLinea.AddNew
                    For Each drA As DataRow In dtAP.Rows
                        Dim drL As DataRow = dt.NewRow
                        ' Each line gets its own IDLineaoferta from AdminData.GetAutoNumeric.
                        drL("IDLineaoferta") = AdminData.GetAutoNumeric
                        drL("IDOferta") = Doc.HeaderRow("IDOferta")
                        drL("IDProveedor") = drA("IDProveedor")
                        drL("IDRefProv") = drA("RefProveedor")
                        drL("Enviado") = 0
                        ' The supplier's purchase unit is preferred, and the header unit is used
                        ' when the supplier link has none.
                        If Length(drA("IDUDCompra")) > 0 Then
                            drL("IDUDCompra") = drA("IDUDCompra")
                        Else
                            drL("IDUDCompra") = Doc.HeaderRow("IDUDCompra")
                        End If
                        Dim oData As New BusinessData
                        Dim ArtInfo As ArticuloInfo = services.GetService(Of EntityInfoCache(Of ArticuloInfo))().GetEntity(Doc.HeaderRow("IDArticulo"))
                        oData.Add("IDArticulo", Doc.HeaderRow("IDArticulo"))
                        oData.Add("IDUDInterna", ArtInfo.IDUDInterna)
                        oData.Add("QOferta", Doc.HeaderRow("QOferta"))
                        ' The IDUDCompra business rule gets the article, its internal unit and the
                        ' header quantity as context. The whole row is then replaced by the rule's
                        ' result, so the price, amount and flags are set after this call to keep
                        ' the rule from overriding them.
                        drL.ItemArray = oLinea.ApplyBusinessRule("IDUDCompra", drL("IDUDCompra"), drL, oData).ItemArray
                        drL("PrecioOfertado") = 0
                        drL("Importe") = 0
                        drL("Confirmado") = 0
                        drL("Adjudicado") = 0
                        drL("FechaEntr") = Doc.HeaderRow("FechaEntrega")
                        ' A new row is added from the copied values. drL itself stays detached
                        ' from Doc.dtLinea.
                        Doc.dtLinea.Rows.Add(drL.ItemArray)
                    Next
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Creates the offer lines. With a header supplier, a single line is built for that supplier.
    ''' Without one, the work goes to AñadirProveedores, which adds a line for every linked
    ''' supplier.
    ''' </summary>
    <Task()> Public Shared Sub CrearLinea(ByVal Doc As DocumentoOferta, ByVal services As ServiceProvider)
        'Proveedor:( "por defecto", último utilizado)
        '  - Sólo en nuevos
        If Length(Doc.cabecera.Proveedor) > 0 Then
            Dim olinea As New OfertaLinea
            ' The first row of the table from AddNewForm serves as the template for the single
            ' line.
            Dim drl As DataRow = olinea.AddNewForm.Rows(0)
            ' A missing or zero header price leaves the template's PrecioOfertado unchanged.
            If Not IsNothing(Doc.cabecera.Precio) AndAlso Doc.cabecera.Precio <> 0 Then drl("PrecioOfertado") = Doc.cabecera.Precio

            Dim ProvInfo As ProveedorInfo = services.GetService(Of EntityInfoCache(Of ProveedorInfo))().GetEntity(Doc.cabecera.Proveedor)

            drl("IDProveedor") = Doc.cabecera.Proveedor
            ' The supplier's payment method, condition and day replace the template values only
            ' when the supplier defines them.
            If Length(ProvInfo.IDFormaPago) > 0 Then
                drl("IDFormaPago") = ProvInfo.IDFormaPago
            End If
            If Length(ProvInfo.IDCondicionPago) > 0 Then
                drl("IDCondicionPago") = ProvInfo.IDCondicionPago
            End If
            If Length(ProvInfo.IDDiaPago) > 0 Then
                drl("IDDiaPago") = ProvInfo.IDDiaPago
            End If
            drl("IDOferta") = Doc.HeaderRow("IDOferta")
            drl("FechaEntr") = Doc.HeaderRow("FechaEntrega")
            drl("IDUdCompra") = Doc.HeaderRow("IDUdCompra")

            Dim ArtInfo As ArticuloInfo = services.GetService(Of EntityInfoCache(Of ArticuloInfo))().GetEntity(Doc.cabecera.IDArticulo)
            Dim oData As New BusinessData
            oData.Add("IDArticulo", Doc.HeaderRow("IDArticulo"))
            oData.Add("IDUDInterna", ArtInfo.IDUDInterna)
            ' This path takes the quantity from cabecera.Cantidad, while AñadirProveedores uses
            ' the header row's QOferta.
            oData.Add("QOferta", Doc.cabecera.Cantidad)
            ' The unit rule's full result replaces the row, as in AñadirProveedores, and the row
            ' is then copied into the line table.
            drl.ItemArray = olinea.ApplyBusinessRule("IDUDCompra", drl("IDUDCompra"), drl, oData).ItemArray

            Doc.dtLinea.Rows.Add(drl.ItemArray)
        Else
            ProcessServer.ExecuteTask(Of DocumentoOferta)(AddressOf AñadirProveedores, Doc, services)
        End If
    End Sub

    ''' <summary>
    ''' Copies specifications into Doc.dtEspecificacion under the same new-or-article-changed
    ''' condition as AñadirProveedores. A linked request line takes precedence, and its description
    ''' and value are copied. Otherwise the article's template supplies descriptions only, and Valor
    ''' is left unset.
    ''' </summary>
    <Task()> Public Shared Sub AñadirEspecificaciones(ByVal Doc As DocumentoOferta, ByVal services As ServiceProvider)
        If Doc.HeaderRow.RowState = DataRowState.Added OrElse _
           Doc.HeaderRow("IDArticulo") <> Doc.HeaderRow("IDArticulo", DataRowVersion.Original) Then

            If Length(Doc.HeaderRow("IDLineaSolicitud")) > 0 Then
                Dim f As New Filter
                f.Add(New NumberFilterItem("IDLineaSolicitud", Doc.HeaderRow("IDLineaSolicitud")))
                Dim oSolicEsp As New SolicitudEspecificacion
                Dim dtSolicEsp As DataTable = oSolicEsp.Filter(f)
                If Not dtSolicEsp Is Nothing AndAlso dtSolicEsp.Rows.Count > 0 Then
                    Dim dt As DataTable = (New OfertaEspecificacion).AddNew
                    For Each drS As DataRow In dtSolicEsp.Rows
                        Dim drO As DataRow = dt.NewRow
                        ' The generated number is written into the IDLineaoferta column of each
                        ' specification row.
                        drO("IDLineaoferta") = AdminData.GetAutoNumeric
                        drO("IDOferta") = Doc.HeaderRow("IDOferta")
                        drO("DescEspecificacion") = drS("DescEspecificacion")
                        drO("Valor") = drS("Valor")
                        Doc.dtEspecificacion.Rows.Add(drO.ItemArray)
                    Next
                End If
            ElseIf Length(Doc.HeaderRow("IDArticulo")) > 0 Then
                ' GetEspecificacionesArticulo returns Nothing for an empty article, which the
                ' check below handles.
                Dim dtPlantilla As DataTable = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf GetEspecificacionesArticulo, Doc.HeaderRow("IDArticulo"), services)
                If Not dtPlantilla Is Nothing AndAlso dtPlantilla.Rows.Count > 0 Then
                    Dim dt As DataTable = (New OfertaEspecificacion).AddNew
                    For Each drP As DataRow In dtPlantilla.Rows
                        Dim drO As DataRow = dt.NewRow
                        drO("IDLineaOferta") = AdminData.GetAutoNumeric
                        drO("IDOferta") = Doc.HeaderRow("IDOferta")
                        drO("DescEspecificacion") = drP("Descripcion")
                        Doc.dtEspecificacion.Rows.Add(drO.ItemArray)
                    Next
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the Plantilla rows for the article. An empty ID reaches the end of the function
    ''' without a Return, so the result is Nothing.
    ''' </summary>
    <Task()> Public Shared Function GetEspecificacionesArticulo(ByVal strIDArticulo As String, ByVal services As ServiceProvider) As DataTable
        If Len(strIDArticulo) > 0 Then
            Dim f As New Filter
            f.Add(New StringFilterItem("IDArticulo", strIDArticulo))
            Dim oPlant As New Plantilla
            Return oPlant.Filter(f)
        Else
        End If
    End Function

    ''' <summary>
    ''' Adds this offer's quantity to QTramitada on the linked request line and saves that line
    ''' right away through SolicitudCompraLinea.Update.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarSolicitud(ByVal Doc As DocumentoOferta, ByVal services As ServiceProvider)
        If Length(Doc.HeaderRow("IDLineaSolicitud")) > 0 Then
            Dim oSoLi As New SolicitudCompraLinea
            Dim dtSl As DataTable = oSoLi.SelOnPrimaryKey(Doc.HeaderRow("IDLineaSolicitud"))
            If Not dtSl Is Nothing AndAlso dtSl.Rows.Count > 0 Then

                Dim ArtInfo As ArticuloInfo = services.GetService(Of EntityInfoCache(Of ArticuloInfo))().GetEntity(Doc.HeaderRow("IDArticulo"))
                Dim frm As New ArticuloUnidadAB.DatosFactorConversion(Doc.HeaderRow("IDArticulo"), _
                                                                Doc.HeaderRow("IDUDCompra"), ArtInfo.IDUDInterna, True)
                ' The conversion factor is computed between the offer's purchase unit and the
                ' article's internal unit, with the final argument set to True.
                Dim intFactor As Double = ProcessServer.ExecuteTask(Of ArticuloUnidadAB.DatosFactorConversion, Double)(AddressOf FactorDeConversion, frm, services)

                ' The offered quantity is divided by the factor, for example QOferta 10 with
                ' factor 2 adds 5. A zero factor adds the raw quantity so the division never runs
                ' by zero.
                If intFactor <> 0 Then
                    dtSl.Rows(0)("QTramitada") += Doc.HeaderRow("QOferta") / intFactor
                Else
                    dtSl.Rows(0)("QTramitada") += Doc.HeaderRow("QOferta")
                End If

                ' Fraccionamientos inferiores a 1 

                If dtSl.Rows(0)("QTramitada") < 1 Then dtSl.Rows(0)("QTramitada") = 0


                ' Only a non-zero total marks the request line Tramitada. A zero total leaves
                ' Estado unchanged.
                If dtSl.Rows(0)("QTramitada") <> 0 Then dtSl.Rows(0)("Estado") = enumscEstado.Tramitada
                oSoLi.Update(dtSl)
            End If
        End If
    End Sub

    <Task()> Public Shared Function CrearDocumentoOferta(ByVal Ofer As OferCabCompra, ByVal services As ServiceProvider) As DocumentoOferta
        ' Wraps the offer header object in a new DocumentoOferta using the same service provider.
        Return New DocumentoOferta(Ofer, services)
    End Function

#End Region

#Region " Validar documento "

    ''' <summary>
    ''' Validates the header table first and then the line table. A validation error from either
    ''' stops the save.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDocumento(ByVal Doc As DocumentoOferta, ByVal services As ServiceProvider)
        Dim oCab As New OfertaCabecera
        oCab.Validate(Doc.HeaderRow.Table)
        Dim olin As New OfertaLinea
        olin.Validate(Doc.dtLinea)
    End Sub

#End Region

#Region " Grabar documento "

    <Task()> Public Shared Sub GrabarDocumento(ByVal Doc As DocumentoOferta, ByVal services As ServiceProvider)
        ' Validation and the document update run inside one transaction. CommitTx is reached only
        ' when both finish without throwing.
        AdminData.BeginTx()
        ProcessServer.ExecuteTask(Of DocumentoOferta)(AddressOf ValidarDocumento, Doc, services)
        ProcessServer.ExecuteTask(Of DocumentoOferta)(AddressOf Comunes.UpdateDocument, Doc, services)
        AdminData.CommitTx(True)
    End Sub

#End Region

#Region " Proceso"

    ''' <summary>
    ''' Groups source rows by request line, so each IDLineaSolicitud yields its own group.
    ''' </summary>
    <Task()> Public Shared Function GetGroupColumns(ByVal data As DataTable, ByVal services As ServiceProvider) As DataColumn()
        Dim aGroupColumns(0) As DataColumn
        aGroupColumns(0) = data.Columns("IDLineaSolicitud")
        Return aGroupColumns
    End Function


    ''' <summary>
    ''' Groups by work and material line together, giving one group for each IDTrabajo and
    ''' IDLineaMaterial pair.
    ''' </summary>
    <Task()> Public Shared Function GetGroupColumnsMaterial(ByVal data As DataTable, ByVal services As ServiceProvider) As DataColumn()
        Dim aGroupColumns(1) As DataColumn
        aGroupColumns(0) = data.Columns("IDTrabajo")
        aGroupColumns(1) = data.Columns("IDLineaMaterial")
        Return aGroupColumns
    End Function
    ''' <summary>
    ''' Groups by work only, so all material of one IDTrabajo falls into one group.
    ''' </summary>
    <Task()> Public Shared Function GetGroupColumnsTrabajo(ByVal data As DataTable, ByVal services As ServiceProvider) As DataColumn()
        Dim aGroupColumns(0) As DataColumn
        aGroupColumns(0) = data.Columns("IDTrabajo")
        Return aGroupColumns
    End Function
    ''' <summary>
    ''' Builds offer headers from the project lines chosen on the form. Entries carrying
    ''' IDLineaMaterial are keyed by it, and the others by IDTrabajo. The view, filter column and
    ''' grouping columns follow the flag left by the last entry. Hashtable.Add throws on a repeated
    ''' key. Returns Nothing when no projects are given.
    ''' </summary>
    <Task()> Public Shared Function AgruparProy(ByVal data As DataPrcCreacionOfertaCompraProy, ByVal services As ServiceProvider) As OferCabCompra()
        If Not data.Proyectos Is Nothing AndAlso data.Proyectos.Length > 0 Then

            Dim lineMaterial As Boolean
            Dim dtTrabajo As DataTable
            Dim aDatosTrabajo As Hashtable = New Hashtable
            Dim MntoArray(data.Proyectos.Length - 1) As Object


            For i As Integer = 0 To data.Proyectos.Length - 1
                If Length(data.Proyectos(i).IDLineaMaterial) > 0 Then
                    ' The flag is True when the entry is keyed by IDTrabajo. It is overwritten on
                    ' every pass, so only the last entry's kind decides the mode.
                    lineMaterial = False
                    MntoArray(i) = data.Proyectos(i).IDLineaMaterial
                    aDatosTrabajo.Add(data.Proyectos(i).IDLineaMaterial, data.Proyectos(i))
                Else
                    lineMaterial = True
                    MntoArray(i) = data.Proyectos(i).IDTrabajo
                    aDatosTrabajo.Add(data.Proyectos(i).IDTrabajo, data.Proyectos(i))
                End If
            Next

            Dim strViewAgrupar As String
            If lineMaterial Then
                strViewAgrupar = "VFrmMntoObraGeneraCompraTrabajo"
            Else
                strViewAgrupar = "VFrmMntoObraGeneraCompra"
            End If

            If MntoArray.Length > 0 Then
                Dim filter As Filter
                filter = New Filter
                If lineMaterial Then
                    filter.Add(New InListFilterItem("IDTrabajo", MntoArray, FilterType.Numeric))
                Else
                    filter.Add(New InListFilterItem("IDLineaMaterial", MntoArray, FilterType.Numeric))
                End If
                ' Loads the source rows from the chosen view, restricted to the collected IDs.
                dtTrabajo = AdminData.GetData(strViewAgrupar, filter)

            End If

            ' CDate(Nothing) is the default DateTime value, so a delivery date entered on the form
            ' overrides FechaEntrega on every loaded row. AcceptChanges then leaves those rows
            ' marked unchanged.
            If Length(data.FechaEntrega) >= 0 AndAlso data.FechaEntrega <> CDate(Nothing) Then
                Dim rowTra() As DataRow = dtTrabajo.Select()
                For i As Integer = 0 To rowTra.Length - 1
                    rowTra(i).Item("FechaEntrega") = data.FechaEntrega
                Next
                dtTrabajo.AcceptChanges()
            End If
            Dim Agrupador As New GroupUserProy
            Dim columns() As DataColumn
            If lineMaterial Then
                columns = ProcessServer.ExecuteTask(Of DataTable, DataColumn())(AddressOf GetGroupColumnsTrabajo, dtTrabajo, services)
            Else
                columns = ProcessServer.ExecuteTask(Of DataTable, DataColumn())(AddressOf GetGroupColumnsMaterial, dtTrabajo, services)
            End If
            Dim groupHelper(0) As GroupHelper

            ' GroupHelper sends each row to GroupUserProy by its group-column values, and
            ' GroupUserProy collects the resulting OferCabCompra headers in Ofertas.
            groupHelper(0) = New GroupHelper(columns, Agrupador)

            For Each dr As DataRow In dtTrabajo.Rows
                groupHelper(0).Group(dr)
            Next

            For Each Ofer As OferCabCompra In Agrupador.Ofertas
                ' asigna centro de gestion si está definido y no se ha asignado al agrupar
                If Length(Ofer.IDOperario) = Nothing AndAlso Length(data.IDOperario) > 0 Then Ofer.IDOperario = data.IDOperario
                If Length(Ofer.IDCentroGestion) = Nothing AndAlso Length(data.IDCentroGestion) > 0 Then Ofer.IDCentroGestion = data.IDCentroGestion
                If Length(Ofer.FechaEntrega) = Nothing AndAlso Length(data.FechaEntrega) > 0 Then Ofer.FechaEntrega = data.FechaEntrega
                ' A response deadline on the form always replaces the header value.
                If Length(data.FechaTopeResp) > 0 Then Ofer.FechaTopeResp = data.FechaTopeResp
                ' copia la cantidad a tramitar desde el formulario de tramitación para cada proyecto
                If lineMaterial Then
                    ' The quantity typed for each project is found through the same key used when
                    ' filling aDatosTrabajo.
                    Ofer.Cantidad = DirectCast(aDatosTrabajo(Ofer.IDTrabajo), DataProy).Cantidad
                Else
                    Ofer.Cantidad = DirectCast(aDatosTrabajo(Ofer.IDLineaMaterial), DataProy).Cantidad
                End If

            Next
            Return Agrupador.Ofertas
        Else

        End If
    End Function

#End Region

#Region "Mantenimiento"

    ''' <summary>
    ''' Builds maintenance offer headers from the selected preventive work orders. Each IDOrigen is
    ''' stored as an IDMntoOTPrev, and their rows are loaded from vFrmMntoOTGeneraCompra. The rows
    ''' are grouped one IDMntoOTPrev at a time, in supplier order. Returns Nothing when no orders
    ''' are given or no rows are found.
    ''' </summary>
    <Task()> Public Shared Function AgruparMantenimiento(ByVal data As DataPrcCrearOfertaMantenimiento, ByVal services As ServiceProvider) As OferCabCompraMantenimiento()
        If Not data.Preventivos Is Nothing AndAlso data.Preventivos.Length > 0 Then
            Dim dtOrigenCompras As DataTable
            Dim aDatosOrigen As Hashtable = New Hashtable
            Dim filter As Filter
            Dim aTareaMnto(data.Preventivos.Length - 1) As Object
            For i As Integer = 0 To data.Preventivos.Length - 1
                aTareaMnto(i) = data.Preventivos(i).IDOrigen
                aDatosOrigen.Add(data.Preventivos(i).IDOrigen, data.Preventivos(i))
            Next
            filter = New Filter
            filter.Add(New InListFilterItem("IDMntoOTPrev", aTareaMnto, FilterType.Numeric))
            ' Cargamos las diferentes tareas que vamos a tratar
            dtOrigenCompras = New DataEngine().Filter("vFrmMntoOTGeneraCompra", filter)

            If dtOrigenCompras.Rows.Count > 0 Then
                Dim Agrupador As New GroupUserOfertaCompraMnto
                ' prepara las columnas para hacer la agrupacion
                Dim aGroupColumns() As DataColumn
                aGroupColumns = ProcessServer.ExecuteTask(Of DataTable, DataColumn())(AddressOf GetGroupColumnsMantenimiento, dtOrigenCompras, services)
                Dim groupHelper(0) As GroupHelper
                groupHelper(0) = New GroupHelper(aGroupColumns, Agrupador)
                ' Select with a Nothing filter returns all rows sorted by IDProveedor, so groups
                ' are fed in supplier order.
                For Each dr As DataRow In dtOrigenCompras.Select(Nothing, "IDProveedor")
                    groupHelper(0).Group(dr)
                Next
                For Each Ofer As OferCabCompraMantenimiento In Agrupador.Ofertas
                    ' Each header takes the quantity entered for its work order. Setting Origen to
                    ' Mantenimiento sends it down the maintenance branches of
                    ' EstablecerEnlaceConOrigen and AsignarAgupador.
                    Ofer.Cantidad = DirectCast(aDatosOrigen(Ofer.IDMntoOTPrev), DataOrigenCompras).Cantidad
                    Ofer.Origen = OfertaCabecera.enumOrigenOfertaCompra.Mantenimiento
                Next

                Return Agrupador.Ofertas

            Else

            End If
        Else

        End If
    End Function

    ''' <summary>
    ''' One group for each preventive maintenance work order (IDMntoOTPrev).
    ''' </summary>
    <Task()> Public Shared Function GetGroupColumnsMantenimiento(ByVal table As DataTable, ByVal services As ServiceProvider) As DataColumn()
        Dim aGroupColumns(0) As DataColumn
        aGroupColumns(0) = table.Columns("IDMntoOTPrev")
        Return aGroupColumns
    End Function

#End Region


End Class
