-- 071 EMCS: the internal e-DA (movements inside the country) as its messages take it: the document
-- (IE115: header, consignor, dispatch, consignee, export, exempt body, transport and its organizer,
-- agri-food authority), its items with their packages, wine data and operations, its documents and
-- transport units, and its cancellation (IE110), with the columns under the names the message
-- builders read.
CREATE OR REPLACE VIEW "vEmcsInternoCabecera" AS
SELECT c."IDDaa" AS "IDDAA", c."NDaa" AS "NDAA", c."TestEMCS",
       c."EmisorMensaje", c."NombreEmisorMensaje" AS "NombreEmisor",
       COALESCE(c."FechaPreparacion", CURRENT_DATE) AS "FechaPreparacion",
       to_char(COALESCE(c."HoraPreparacion", now()), 'HH24:MI:SS') AS "HoraPreparacion",
       to_char(clock_timestamp(), 'YYYYMMDDHH24MISSMS') AS "IdentificadorMensaje",
       COALESCE(c."CIFExpedidor", c."EmisorMensaje") AS "ExpedidorNif", c."Expedidor" AS "ExpedidorNombre",
       c."SYNOLORExpedidor" AS "ExpedidorSynolor",
       CASE WHEN c."CodigoAduanaImportacion" IS NULL OR c."CodigoAduanaImportacion" = '' THEN 1 ELSE 2 END AS "DatosExpedicionTipoOrigen",
       c."NDaa" AS "DatosExpedicionNReferenciaLocal", c."RegimenFiscal" AS "DatosExpedicionRegimenFiscal",
       c."NumeroDocumento" AS "DatosExpedicionNFactura", c."FechaDocumento" AS "DatosExpedicionFechaFactura",
       c."FechaDespacho" AS "DatosExpedicionFechaExpedicion",
       to_char(c."HoraDespacho", 'HH24:MI:SS') AS "DatosExpedicionHoraExpedicion",
       CAST(NULL AS integer) AS "DatosExpedicionPresentacionDiferida",
       c."CodigoAduanaDespacho" AS "DatosExpedicionAutoridadFiscal", c."Garantia" AS "DatosExpedicionGarantiaCirculacion",
       c."DuaImportacion01", c."DuaImportacion02", c."DuaImportacion03", c."DuaImportacion04", c."DuaImportacion05",
       c."DuaImportacion06", c."DuaImportacion07", c."DuaImportacion08", c."DuaImportacion09",
       c."TipoDestinoInterno" AS "DestinatarioTipoDestinoInterno", c."NIFDestinatario" AS "DestinatarioNif",
       c."Destinatario" AS "DestinatarioNombre", c."SYNOLORDestinatario" AS "DestinatarioSynolor",
       c."IDCAELugarEntrega" AS "DestinatarioLugarEntrega",
       c."CodigoAduanaExportacion" AS "DatosExportacionAduana", c."ISOPaisDestinatario" AS "DatosExportacionPaisDestino",
       c."TipoOrganismoExento" AS "OrganismoExentoTipo", c."ISOPaisOrganismoExento" AS "OrganismoExentoPais",
       c."IDModoTransporte" AS "ModoTransporte", c."DuracionTransporte", c."OrganizacionTransporte" AS "OrganizadorTransporte",
       c."InfoExtraMedioTransporte",
       c."ISOPaisTransportista" AS "OrganizadorTransportePais", c."NIFTransportista" AS "OrganizadorTransporteNIF",
       c."Transportista" AS "OrganizadorTransporteNombre", c."DireccionTransportista" AS "OrganizadorTransporteDireccion",
       c."PoblacionTransportista" AS "OrganizadorTransportePoblacion", c."CodigoPostalTransportista" AS "OrganizadorTransporteCodigoPostal",
       c."CodigoAutoridadExpedicion", c."CodigoAutoridadDestino", c."CesionInformacion" AS "AutoridadAgroalimentariaCesionInformacion"
  FROM "tbDaaCabecera" c;

CREATE OR REPLACE VIEW "vEmcsInternoLinea" AS
SELECT l."IDDaa" AS "IDDAA", l."IDDaaLinea" AS "IDDAALinea", l."NumeroRegistro" AS "NumeroPartida",
       l."EpigrafeProducto" AS "Epigrafe", l."CodNC1" AS "CodigoNc", l."Volumen_litros" AS "Cantidad",
       COALESCE(l."IDUdMedida", 'LTR') AS "Unidad", l."PesoBruto_Kg" AS "PesoBruto", l."Grado" AS "GradoAlcoholico",
       l."GradoPlat" AS "GradoPlato", l."Densidad",
       CASE WHEN l."MarcaFiscalFlag" IN ('1', 'S') THEN 1 ELSE 0 END AS "MarcasFiscales",
       COALESCE(l."Descripcion", '') AS "DescripcionComercial"
  FROM "tbDaaLinea" l;

CREATE OR REPLACE VIEW "vEmcsInternoEmpaquetadoExterno" AS
SELECT p."IDDaaLinea" AS "IDDAALinea", p."IDTipoEmbalaje" AS "TipoEnvaseExterno", p."NumeroBultos" AS "NumeroBultosExterno",
       p."IdentificadorPrecinto"
  FROM "tbDaaLineaPaquete" p;

CREATE OR REPLACE VIEW "vEmcsInternoEmpaquetadoInterno" AS
SELECT p."IDDaaLinea" AS "IDDAALinea", p."IDTipoEmbalaje" AS "TipoEnvaseInterno", p."NumeroBultos" AS "NumeroEnvasesInterno"
  FROM "tbDaaLineaPaquete" p;

CREATE OR REPLACE VIEW "vEmcsInternoDatosComplementarios" AS
SELECT l."IDDaaLinea" AS "IDDAALinea", l."CategoriaProductoVitivinicola" AS "Categoria", l."CodigoZonaVitivinicola" AS "Zona",
       l."Variedad" AS "VariedadUVA", l."Anada" AS "AnadaVino"
  FROM "tbDaaLinea" l
 WHERE l."CategoriaProductoVitivinicola" IS NOT NULL AND l."CodigoZonaVitivinicola" IS NOT NULL;

CREATE OR REPLACE VIEW "vEmcsInternoOperacion" AS
SELECT o."IDDaaLinea" AS "IDDAALinea", o."CodigoManipulacionVitivinicola"
  FROM "tbDaaLineaOperacion" o;

CREATE OR REPLACE VIEW "vEmcsInternoDocumento" AS
SELECT d."IDDaa" AS "IDDAA", d."TipoDocumentoInterno" AS "TipoDocumento", d."NumeroDocumentoInterno" AS "NumeroDocumento",
       d."FechaEmisionInterno" AS "FechaEmision", d."OrganismoEmisorInterno" AS "OrganismoEmisor"
  FROM "tbDaaDetalleDocumento" d;

CREATE OR REPLACE VIEW "vEmcsInternoTransporte" AS
SELECT t."IDDaa" AS "IDDAA", t."MedioTransporteInterno" AS "DetalleTransporteMedio", t."ISOPaisTransporteInterno" AS "DetalleTransportePais",
       t."IdentidadUnidadTransporte" AS "DetalleTransporteIdentificacion", t."UnidadTransporte" AS "DetalleTransporteUnidad",
       t."IdentidadPrecintoComercial" AS "DetalleTransportePrecinto"
  FROM "tbDaaDetalleTransporte" t;

CREATE OR REPLACE VIEW "vEmcsInternoCancelacion" AS
SELECT c."IDDaa" AS "IDDAA", c."NDaa" AS "NDAA", c."TestEMCS",
       c."EmisorMensaje", c."NombreEmisorMensaje" AS "NombreEmisor",
       CURRENT_DATE AS "FechaPreparacion", to_char(now(), 'HH24:MI:SS') AS "HoraPreparacion",
       to_char(clock_timestamp(), 'YYYYMMDDHH24MISSMS') AS "IdentificadorMensaje",
       c."AadReferenceCode" AS "ARC", c."CodigoCancelacion" AS "CodigoRazonCancelacion",
       c."DescMotivoCancelacion" AS "InformacionComplementaria"
  FROM "tbDaaCabecera" c;
