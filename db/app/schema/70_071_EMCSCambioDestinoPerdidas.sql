-- 071 EMCS: the change of destination of an internal e-DA (IE113) and of an intra-community one
-- (IE813), and the losses and excesses of an intra-community one (IE871), as their message builders
-- read them (CAMBIODESTINO_DAA_INTERNO_VIEWS, CAMBIODESTINO_DAA_INTRACOMUNITARIO_VIEWS,
-- PERDIDAS_EXCESOS_DAA_INTRACOMUNITARIO_VIEWS, header and lines): the new consignee, delivery place and transport are
-- the DAA's own, as the user changes them on the DAA before sending.
CREATE OR REPLACE VIEW "vEmcsInternoCambioDestino" AS
SELECT c."IDDaa" AS "IDDAA", c."NDaa" AS "NDAA", c."TestEMCS",
       c."EmisorMensaje", c."NombreEmisorMensaje" AS "NombreEmisor",
       CURRENT_DATE AS "FechaPreparacion", to_char(now(), 'HH24:MI:SS') AS "HoraPreparacion",
       to_char(clock_timestamp(), 'YYYYMMDDHH24MISSMS') AS "IdentificadorMensaje",
       c."AadReferenceCode" AS "DocumentoArc", c."ArcSecuencia" AS "DocumentoArcSecuencia",
       c."RegimenFiscal" AS "NuevoDestinatarioRegimenFiscal", c."TipoDestinoInterno" AS "NuevoDestinatarioTipoDestino",
       c."NIFDestinatario" AS "NuevoDestinatarioDestinatarioNif", c."Destinatario" AS "NuevoDestinatarioDestinatarioNombre",
       c."SYNOLORDestinatario" AS "NuevoDestinatarioDestinatarioSynolor", c."IDCAELugarEntrega" AS "NuevoDestinatarioLugarEntrega",
       c."NumeroDocumento" AS "NuevoDestinatarioNumeroFactura", c."FechaDocumento" AS "NuevoDestinatarioFechaFactura",
       c."CodigoAduanaExportacion" AS "NuevoExportacionAduanaExportacion", c."ISOPaisDestinatario" AS "NuevoExportacionPaisDestino",
       c."TipoOrganismoExento" AS "NuevoOrganismoExentoTipoOrganismo", c."ISOPaisOrganismoExento" AS "NuevoOrganismoExentoPaisOrganismo",
       c."IDModoTransporte" AS "NuevoTransporteModoTransporte", c."DuracionTransporte" AS "NuevoTransporteDuracionTransporte",
       c."OrganizacionTransporte" AS "NuevoTransporteOrganizadorTransporte",
       c."InfoExtraMedioTransporte" AS "NuevoTransporteInformacionComplementaria",
       c."ISOPaisTransportista" AS "NuevoOrganizadorTransportePais", c."NIFTransportista" AS "NuevoOrganizadorTransporteNifIva",
       c."Transportista" AS "NuevoOrganizadorTransporteNombre", c."DireccionTransportista" AS "NuevoOrganizadorTransporteCalleNumero",
       c."PoblacionTransportista" AS "NuevoOrganizadorTransporteCiudad",
       c."CodigoPostalTransportista" AS "NuevoOrganizadorTransporteCodigoPostal"
  FROM "tbDaaCabecera" c;

CREATE OR REPLACE VIEW "vEmcsF3IntracomunitarioCambioDestino" AS
SELECT c."IDDaa" AS "IDDAA", c."NDaa" AS "NDAA", c."TestEMCS",
       c."EmisorMensaje" AS "MessageSender", c."NombreEmisorMensaje" AS "NombreSender",
       CURRENT_DATE AS "DateOfPreparation", to_char(now(), 'HH24:MI:SS') AS "TimeOfPreparation",
       to_char(clock_timestamp(), 'YYYYMMDDHH24MISSMS') AS "MessageIdentifier",
       COALESCE(c."TipoInformacion", '1') AS "SubmissionMessageType", COALESCE(c."LenguaGruposDatos", 'es') AS "language",
       c."AadReferenceCode", c."ArcSecuencia" AS "SequenceNumber",
       CAST(c."CodigoTipoDestino" AS varchar(10)) AS "DestinationTypeCode", c."CodigoAduanaExportacion" AS "CustomsOfficeReferenceNumber",
       c."IDCAELugarEntrega" AS "DeliveryPlaceTraderid", c."RazonSocialLugarEntrega" AS "DeliveryPlaceTraderName",
       c."DireccionLugarEntrega" AS "DeliveryPlaceStreetName", c."CodPostalLugarEntrega" AS "DeliveryPlacePostcode",
       c."PoblacionLugarEntrega" AS "DeliveryPlaceCity",
       c."NumeroDocumento" AS "InvoiceNumber", c."FechaDocumento" AS "InvoiceDate",
       c."DuracionTransporte" AS "JourneyTime", c."IDModoTransporte" AS "TransportModeCode",
       c."SYNOLORDestinatario" AS "NewConsigneeTraderid", c."Destinatario" AS "NewConsigneeTraderName",
       c."DireccionDestinatario" AS "NewConsigneeStreetName", c."CodPostalDestinatario" AS "NewConsigneePostCode",
       c."PoblacionDestinatario" AS "NewConsigneeCity",
       c."NIFResponsableTransporte" AS "NewTransportArrangerVatNumber", c."ResponsableTransporte" AS "NewTransportArrangerTraderName",
       c."DireccionResponableTransporte" AS "NewTransportArrangerStreetName",
       c."CodigoPostalResponableTransporte" AS "NewTransportArrangerPostcode", c."PoblacionResponableTransporte" AS "NewTransportArrangerCity",
       c."NIFTransportista" AS "NewTransporterTraderVatNumber", c."Transportista" AS "NewTransporterTraderTraderName",
       c."DireccionTransportista" AS "NewTransporterTraderStreetName", c."CodigoPostalTransportista" AS "NewTransporterTraderPostcode",
       c."PoblacionTransportista" AS "NewTransporterTraderCity"
  FROM "tbDaaCabecera" c;

CREATE OR REPLACE VIEW "vEmcsF3IntracomunitarioPerdidasExcesos" AS
SELECT c."IDDaa" AS "IDDAA", c."NDaa" AS "NDAA", c."TestEMCS",
       c."EmisorMensaje" AS "MessageSender", c."NombreEmisorMensaje" AS "NombreSender",
       CURRENT_DATE AS "DateOfPreparation", to_char(now(), 'HH24:MI:SS') AS "TimeOfPreparation",
       to_char(clock_timestamp(), 'YYYYMMDDHH24MISSMS') AS "MessageIdentifier",
       COALESCE(c."LenguaGruposDatos", 'es') AS "language", c."AadReferenceCode",
       c."NumeroSecuenciaPerExc" AS "SequenceNumber", c."FechaAnalisisPerExc" AS "DateOfAnalysis",
       c."InformacionComplementaria" AS "GlobalExplanation", c."CodigoAduanaImportacion" AS "DispatchImportOfficeReferenceNumber",
       c."SYNOLORExpedidor" AS "ConsignorTraderExciseNumber", c."Expedidor" AS "ConsignorTraderName",
       c."DireccionExpedidor" AS "ConsignorStreetName", c."CodPostalExpedidor" AS "ConsignorPostCode",
       c."PoblacionExpedidor" AS "ConsignorCity",
       c."SYNOLORDestinatario" AS "ConsigneeTraderId", c."Destinatario" AS "ConsigneeTraderName",
       c."DireccionDestinatario" AS "ConsigneeStreetName", c."CodPostalDestinatario" AS "ConsigneePostCode",
       c."PoblacionDestinatario" AS "ConsigneeCity"
  FROM "tbDaaCabecera" c;

-- The lines of the DAA with losses or excesses, with their analysis and quantity.
CREATE OR REPLACE VIEW "vEmcsF3IntracomunitarioPerdidasExcesosLinea" AS
SELECT l."IDDaa" AS "IDDAA", l."IDDaaLinea" AS "IDDAALinea", l."NumeroRegistro" AS "BodyRecordUniqueReference",
       l."CodigoProductoImpuestos" AS "ExciseProductCode", l."DescAnalisisPerExc" AS "Explanation",
       l."QExcesoFalta" AS "ActualQuantity"
  FROM "tbDaaLinea" l
 WHERE l."TienePerdidasExcesos";
