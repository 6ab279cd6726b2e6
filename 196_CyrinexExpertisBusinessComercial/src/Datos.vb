Option Compare Text
Option Strict Off
Option Explicit On
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports System
Imports Cyrinex.Expertis.Business.Negocio.ProcesoComercial
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Business.General

Public Class Datos

#Region "Moneda"

    ''' <summary>
    ''' Context values win only when the context carries an IDMoneda. Otherwise everything comes
    ''' from the cached offer header, keyed by the current row's IDOfertaComercial.
    ''' </summary>
    <Task()>
    Public Shared Function GetDatosMonedaOferta(ByVal data As BusinessRuleData, ByVal services As ServiceProvider) As MonedaInfo
        Dim idMoneda As String = String.Empty
        Dim cambioA As Double = 0
        Dim cambioB As Double = 0

        If data.Context.ContainsKey("IDMoneda") AndAlso Length(data.Context("IDMoneda")) > 0 Then
            ' hay moneda
            idMoneda = CStr(data.Context("IDMoneda"))
            ' CambioA and CambioB are read from the context only together with IDMoneda, so
            ' both must be supplied with it.
            cambioA = CDbl(data.Context("CambioA"))
            cambioB = CDbl(data.Context("CambioB"))
        Else
            ' No hay moneda recuperamos la informacion de su oferta
            Dim oOfertaCache As EntityInfoCache(Of OfertaComercialCabeceraInfo) = services.GetService(Of EntityInfoCache(Of OfertaComercialCabeceraInfo))()
            Dim oOfertaInfo As OfertaComercialCabeceraInfo = oOfertaCache.GetEntity(data.Current("IDOfertaComercial"))
            idMoneda = oOfertaInfo.IDMoneda
            cambioA = oOfertaInfo.CambioA
            cambioB = oOfertaInfo.CambioB
        End If

        ' Recuperamos el objeto moneda relacionado con la oferta 
        Dim oMonedaCache As MonedaCache = services.GetService(Of MonedaCache)
        Dim oMoneda As MonedaInfo = oMonedaCache.GetMoneda(idMoneda)
        ' Asignamos los valores para que cuando se recalculen los importes los cambios sean los manejados por la oferta
        oMoneda.CambioA = cambioA
        oMoneda.CambioB = cambioB

        Return oMoneda
    End Function

#End Region

    <Serializable()> _
    Public Class DataFTipoOferta
        Public IDOfertaComercial As Integer
        Public IDTipoOferta As String

        ''' <summary>
        ''' Pass only IDOfertaComercial to make fTipoOferta take the type from the offer header.
        ''' </summary>
        Sub New(ByVal IDOfertaComercial As Integer, Optional ByVal IDTipoOferta As String = "")
            Me.IDOfertaComercial = IDOfertaComercial
            Me.IDTipoOferta = IDTipoOferta
        End Sub

        Sub New()
        End Sub

    End Class

    ''' <summary>
    ''' Returns 0, the Double default, when the client, the article or the VAT type is missing;
    ''' no error is raised here.
    ''' </summary>
    <Task()> Public Shared Function fIVACliente(ByVal datacae As DataCliArtEmp, ByVal services As ServiceProvider) As Double
        If Length(datacae.IDCliente) > 0 And Length(datacae.IDArticulo) > 0 Then
            Dim dataArt As New ProcesoComercial.DataIvaArticuloCliente(datacae.IDCliente, datacae.IDArticulo, 0)
            Dim idtiva As String = ProcessServer.ExecuteTask(Of ProcesoComercial.DataIvaArticuloCliente, String)(AddressOf GetIva, dataArt, services)

            If Len(idtiva) > 0 Then
                Return ProcessServer.ExecuteTask(Of String, Double)(AddressOf TipoIva.GetFactorIva, idtiva, services)
            Else
                ' Dejo pasar de momento sin mostrar mensaje que me pedían, 
                '   el mensaje tiene que salir cundo se intente imprimir la factura y no tenga iva
            End If
        Else
            ' Dejo pasar de momento sin mostrar mensaje que me pedían, 
            '   el mensaje tiene que salir cundo se intente imprimir la factura y no tenga iva
        End If
    End Function

    <Task()> Public Shared Function fCliente(ByVal oferta As DataRow, ByVal services As ServiceProvider) As String
        Dim idcliente As String = String.Empty
        ' An offer may lack a client when it has a company; an empty string is then returned
        ' instead of an error.
        If Length(oferta("IDCliente")) = 0 And Length(oferta("IDEmpresa")) = 0 Then
            ApplicationService.GenerateError("Cliente y Empresa no pueden estar vacíos a la vez.")
        Else
            idcliente = oferta("IDCliente") & String.Empty
        End If
        Return idcliente
    End Function

    ''' <summary>
    ''' Returns Nothing when there is no article or no client can be resolved.
    ''' </summary>
    <Task()> Public Shared Function fRefCliente(ByVal data As DataCliArtEmp, ByVal services As ServiceProvider) As DataTable
        Dim dtRefCliente As DataTable = Nothing
        If Len(data.IDArticulo) > 0 Then
            If Len(data.IDCliente) = 0 And Len(data.IDEmpresa) > 0 Then
                Dim oDataEmp As New EmpresaCategoria.DataEmpresaCategoria(data.IDEmpresa, GetType(Cliente).Name)
                ' The resolved client is written back into data, so the caller's object keeps
                ' it after the call.
                data.IDCliente = ProcessServer.ExecuteTask(Of EmpresaCategoria.DataEmpresaCategoria, String)(AddressOf EmpresaCategoria.GetValorEntidad, oDataEmp, services)
            End If
            If Len(data.IDCliente) > 0 Then
                Dim oFilterCliArt As New Filter
                oFilterCliArt.Add(New StringFilterItem("IDCliente", data.IDCliente))
                oFilterCliArt.Add(New StringFilterItem("IDArticulo", data.IDArticulo))
                dtRefCliente = (New ArticuloCliente).Filter(oFilterCliArt, Nothing, Nothing)
            End If
        End If
        Return dtRefCliente
    End Function

    ''' <summary>
    ''' An explicit IDTipoOferta takes precedence over the type stored on the offer.
    ''' </summary>
    <Task()> Public Shared Function fTipoOferta(ByVal data As DataFTipoOferta, ByVal services As ServiceProvider) As PropiedadesTipoOferta
        Dim isTipoOfertaID As String = String.Empty

        'Por el momento es un string vacio o si se envia el TipoOferta el identificador
        If Length(data.IDTipoOferta) > 0 Then
            isTipoOfertaID = data.IDTipoOferta
            'Si no se tiene siquiera el Identificador del tipo hay que verlo por OfertaComercial
        ElseIf data.IDOfertaComercial > 0 Then
            Dim oOfertaCache As EntityInfoCache(Of OfertaComercialCabeceraInfo) = services.GetService(Of EntityInfoCache(Of OfertaComercialCabeceraInfo))()
            Dim oOfertaInfo As OfertaComercialCabeceraInfo = oOfertaCache.GetEntity(data.IDOfertaComercial)
            'Obteniendolo del Info
            If Length(oOfertaInfo.IDTipoOferta) > 0 Then
                isTipoOfertaID = oOfertaInfo.IDTipoOferta
            End If
        End If

        'Recuperamos los datos del tipo de oferta con oBrTipoOferta
        Dim oBrTipoOferta As OfertaComercialTipo = New OfertaComercialTipo
        ' With no type found, the lookup still runs with an empty key. When no row comes back,
        ' the permissions keep the new object's values.
        Dim dt As DataTable = oBrTipoOferta.SelOnPrimaryKey(isTipoOfertaID)

        'Asignamos los valores en el objeto de salida
        Dim oPrTipoOferta As New PropiedadesTipoOferta
        If dt.Rows.Count > 0 Then
            oPrTipoOferta.PermiteActualizarCliente = dt.Rows(0)("ActualizarCliente")
            oPrTipoOferta.PermiteLanzarCompra = dt.Rows(0)("LanzarCompra")
            oPrTipoOferta.PermiteLanzarVenta = dt.Rows(0)("LanzarVenta")
        End If
        Return oPrTipoOferta
    End Function

    ''' <summary>
    ''' The returned object is left unfilled when the id is not positive, the offer is not
    ''' found, or its state has no row.
    ''' </summary>
    <Task()> Public Shared Function fEstadoOferta(ByVal IDOfertaComercial As Integer, ByVal services As ServiceProvider) As PropiedadesEstadoOferta
        Dim oPrEstadoOferta As New PropiedadesEstadoOferta
        If IDOfertaComercial > 0 Then
            'Recuperara la Oferta Comercial con el servicio, cuento habra podido obtener el Estado vamos al Obtener
            Dim oOfertaCache As EntityInfoCache(Of OfertaComercialCabeceraInfo) = services.GetService(Of EntityInfoCache(Of OfertaComercialCabeceraInfo))()
            Dim oOfertaInfo As OfertaComercialCabeceraInfo = oOfertaCache.GetEntity(IDOfertaComercial)

            'Para mantenerme a salvo controlo que traiga algo
            If Not oOfertaInfo Is Nothing Then
                'Traemos los datos del Estado de la Oferta con oBrOfertaEstado
                Dim oBrOfertaEstado As New OfertaComercialEstado
                Dim dt As DataTable = oBrOfertaEstado.SelOnPrimaryKey(oOfertaInfo.IDEstadoOferta)

                'Devolvemos los datos en el Objeto
                If dt.Rows.Count > 0 Then
                    oPrEstadoOferta.ModificarOferta = dt.Rows(0)("ModificarOferta")
                    oPrEstadoOferta.LanzarAccion = dt.Rows(0)("LanzarAccion")
                    oPrEstadoOferta.Sistema = dt.Rows(0)("Sistema")
                End If
            End If
        End If
        Return oPrEstadoOferta
    End Function

#Region "AyB, VentaAyB, MargenAyB"

    <Task()> Public Shared Sub CalcularImportesAyB(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' The currency has to be resolved first so the A and B amounts are recalculated with
        ' the offer's rates rather than the currency's own.
        Dim oMoneda As MonedaInfo = ProcessServer.ExecuteTask(Of BusinessRuleData, MonedaInfo)(AddressOf GetDatosMonedaOferta, data, services)
        Dim oValoresAyB As New ValoresAyB(data.Current, oMoneda.ID, oMoneda.CambioA, oMoneda.CambioB)
        ProcessServer.ExecuteTask(Of ValoresAyB, IPropertyAccessor)(AddressOf NegocioGeneral.MantenimientoValoresAyB, oValoresAyB, services)

        ' Asignación de precioventa cuando existe en la fuente de datos
        If data.Current.ContainsKey("PrecioVentaA") AndAlso data.Current.ContainsKey("PrecioA") Then
            data.Current("PrecioVentaA") = data.Current("PrecioA")
        End If
        If data.Current.ContainsKey("PrecioVentaB") AndAlso data.Current.ContainsKey("PrecioB") Then
            data.Current("PrecioVentaB") = data.Current("PrecioB")
        End If
        ' Rounded to two decimals, for example 12.3456 becomes 12.35.
        data.Current("MargenOfertaTrabajo") = xRound(CDbl(data.Current("MargenOfertaTrabajo")), 2)
        '' Se está ocultando el campo QEstimadaConsumo en las ofertas de trabajo (ofertas de proveedor), por lo que siempre es cero y genera problemas
        '' al entrar en el precargo. [20090512]
        data.Current("QEstimadaConsumo") = data.Current("QEstimadaConsumo")
    End Sub

#End Region

End Class
