Imports Cyrinex.Expertis.Business.EMCS.IE801Rc_DAA_Intra

Partial Public Class EMCSIE801RcVX_DAA_Intra

    ''' <summary>Saves a table through the engine (the inbox entries this class updates).</summary>
    Private Shared Sub UpdateTable(ByVal dt As DataTable)
        BusinessHelper.UpdateTable(dt)
    End Sub

    ''' <summary>
    ''' The dispatch of a received e-DA: the consignor, the tax warehouse it leaves from, the
    ''' office of import and the competent authority of dispatch, and the document's local
    ''' reference (kept as its own number), invoice and date and time of dispatch.
    ''' </summary>
    <Task()> Public Shared Function GetDAADatosExpedicion(ByVal data As EMCSIE801RcVX_DAA_Intra.DataGetDAADatos, ByVal services As ServiceProvider) As DataDaaCabecera

        If data.Resp Is Nothing OrElse data.Resp.Body Is Nothing OrElse data.Resp.Body.AADContainer Is Nothing Then : Return data.datDaaCab : End If

        With data.Resp.Body.AADContainer
            If Not .ConsignorTrader Is Nothing Then
                data.datDaaCab.SYNOLORExpedidor = .ConsignorTrader.TraderExciseNumber
                data.datDaaCab.Expedidor = .ConsignorTrader.TraderName
                data.datDaaCab.DireccionExpedidor = .ConsignorTrader.StreetName & Space(1) & .ConsignorTrader.StreetNumber
                data.datDaaCab.CodPostalExpedidor = .ConsignorTrader.Postcode
                data.datDaaCab.PoblacionExpedidor = .ConsignorTrader.City
            End If
            If Not .PlaceOfDispatchTrader Is Nothing Then
                data.datDaaCab.SYNOLORLugarDespacho = .PlaceOfDispatchTrader.ReferenceOfTaxWarehouse
                data.datDaaCab.LugarDespacho = .PlaceOfDispatchTrader.TraderName
                data.datDaaCab.DireccionLugarDespacho = .PlaceOfDispatchTrader.StreetName & Space(1) & .PlaceOfDispatchTrader.StreetNumber
                data.datDaaCab.CodPostalLugarDespacho = .PlaceOfDispatchTrader.Postcode
                data.datDaaCab.PoblacionLugarDespacho = .PlaceOfDispatchTrader.City
            End If
            If Not .DispatchImportOffice Is Nothing Then data.datDaaCab.CodigoAduanaImportacion = .DispatchImportOffice.ReferenceNumber
            If Not .CompetentAuthorityDispatchOffice Is Nothing Then data.datDaaCab.CodigoAduanaDespacho = .CompetentAuthorityDispatchOffice.ReferenceNumber
            If Not .Eaad Is Nothing Then
                data.datDaaCab.SuNDaa = .Eaad.LocalReferenceNumber
                data.datDaaCab.NumeroDocumento = .Eaad.InvoiceNumber
                If .Eaad.InvoiceDateSpecified Then data.datDaaCab.FechaDocumento = .Eaad.InvoiceDate
                data.datDaaCab.FechaDespacho = .Eaad.DateOfDispatch
                If .Eaad.TimeOfDispatchSpecified Then data.datDaaCab.HoraDespacho = .Eaad.TimeOfDispatch
            End If
        End With

        Return data.datDaaCab
    End Function

    ''' <summary>
    ''' One line for each body record of the received e-DA (a new key, the header's IDDaa): the
    ''' record number, excise product and CN codes, strength, degree Plato, fiscal mark, producer
    ''' size, density, commercial description and brand, then its packages and wine data.
    ''' </summary>
    <Task()> Public Shared Function GetDAADatosLineas(ByVal data As EMCSIE801RcVX_DAA_Intra.DataGetDAADatos, ByVal services As ServiceProvider) As DataDaaCabecera

        If data.Resp Is Nothing OrElse data.Resp.Body Is Nothing OrElse data.Resp.Body.AADContainer Is Nothing Then : Return data.datDaaCab : End If
        If data.Resp.Body.AADContainer.BodyEaad Is Nothing Then : Return data.datDaaCab : End If

        For Each partida As BodyEaadType In data.Resp.Body.AADContainer.BodyEaad
            Dim linea As New DataDaaLinea()
            linea.IDDaaLinea = Guid.NewGuid
            linea.IDDaa = data.datDaaCab.IDDaa
            With partida
                linea.NumeroRegistro = .BodyRecordUniqueReference
                linea.CodigoProductoImpuestos = .ExciseProductCode
                linea.EpigrafeProducto = .ExciseProductCode
                linea.CodNC1 = .CnCode
                If .AlcoholicStrengthSpecified Then linea.Grado = .AlcoholicStrength
                If .DegreePlatoSpecified Then linea.GradoPlat = .DegreePlato
                If Not .FiscalMark Is Nothing Then linea.MarcaFiscal = .FiscalMark.Value
                If .FiscalMarkUsedFlagSpecified Then linea.MarcaFiscalFlag = IIf(.FiscalMarkUsedFlag = Flag.Item1, "1", "0")
                linea.TamanoProductor = .SizeOfProducer
                If .DensitySpecified Then linea.Densidad = .Density
                If Not .CommercialDescription Is Nothing Then linea.Descripcion = .CommercialDescription.Value
                If Not .BrandNameOfProducts Is Nothing Then linea.NombreMarca = .BrandNameOfProducts.Value
            End With

            Dim datosLinea As New DataGetDAALineasDatos(linea, partida)
            linea = ProcessServer.ExecuteTask(Of DataGetDAALineasDatos, DataDaaLinea)(AddressOf GetDAADatosLineasEmbalajes, datosLinea, services)
            linea = ProcessServer.ExecuteTask(Of DataGetDAALineasDatos, DataDaaLinea)(AddressOf GetDAADatosLineasOperaciones, datosLinea, services)
            data.datDaaCab.Lineas.Add(linea)
        Next

        Return data.datDaaCab
    End Function

End Class
