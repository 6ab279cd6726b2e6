-- 011 Calidad: what the quality screens read and keep besides 067 Calidad's tables
-- (db/app/schema/50_067_Calidad.sql): the follow-up of the supplier and internal incidents (who
-- is responsible, the operator, the rejection cause, the corrective action, the decision, the
-- documentation asked of the supplier, the replacement and pick-up dates, the closing and its
-- text), and the views of the incident screens and queries.
ALTER TABLE "tbIncidenciaProveedor"
    ADD COLUMN IF NOT EXISTS "Cerrada" boolean DEFAULT false,
    ADD COLUMN IF NOT EXISTS "TextoCierre" varchar(1000),
    ADD COLUMN IF NOT EXISTS "IDCausaRechazo" varchar(10),
    ADD COLUMN IF NOT EXISTS "IDOperario" varchar(10),
    ADD COLUMN IF NOT EXISTS "IDResponsable" varchar(10),
    ADD COLUMN IF NOT EXISTS "IDAccionCorrectora" varchar(25),
    ADD COLUMN IF NOT EXISTS "IncluirDocumentacion" boolean DEFAULT false,
    ADD COLUMN IF NOT EXISTS "FechaEntregaDocumentacion" timestamp,
    ADD COLUMN IF NOT EXISTS "FechaRealDocumentacion" timestamp,
    ADD COLUMN IF NOT EXISTS "IDDecision" varchar(10),
    ADD COLUMN IF NOT EXISTS "IDFormaEnvio" varchar(10),
    ADD COLUMN IF NOT EXISTS "FechaAvisoProveedor" timestamp,
    ADD COLUMN IF NOT EXISTS "FechaReposicion" timestamp,
    ADD COLUMN IF NOT EXISTS "FechaRecogida" timestamp,
    ADD COLUMN IF NOT EXISTS "FechaReal" timestamp,
    ADD COLUMN IF NOT EXISTS "DecisionCompras" varchar(1000),
    ADD COLUMN IF NOT EXISTS "FechaCierreEconomico" timestamp,
    ADD COLUMN IF NOT EXISTS "TextoRecuperacion" varchar(1000);

ALTER TABLE "tbIncidenciaInterna"
    ADD COLUMN IF NOT EXISTS "IDResponsable" varchar(10),
    ADD COLUMN IF NOT EXISTS "ControladoCalidad" boolean DEFAULT false,
    ADD COLUMN IF NOT EXISTS "ControladoAdmon" boolean DEFAULT false,
    ADD COLUMN IF NOT EXISTS "IDCausaRechazo" varchar(10),
    ADD COLUMN IF NOT EXISTS "Ubicacion" varchar(25),
    ADD COLUMN IF NOT EXISTS "IDOperario" varchar(10),
    ADD COLUMN IF NOT EXISTS "IDAlbaranDevolucion" integer,
    ADD COLUMN IF NOT EXISTS "Cerrada" boolean DEFAULT false,
    ADD COLUMN IF NOT EXISTS "TextoCierre" varchar(1000),
    ADD COLUMN IF NOT EXISTS "IDIncidenciaProveedor" varchar(25),
    ADD COLUMN IF NOT EXISTS "FechaCierre" timestamp,
    ADD COLUMN IF NOT EXISTS "TextoRecuperacion" varchar(1000),
    ADD COLUMN IF NOT EXISTS "IDAlbaran" integer,
    ADD COLUMN IF NOT EXISTS "IDLineaAlbaran" integer,
    ADD COLUMN IF NOT EXISTS "IDCliente" varchar(25),
    ADD COLUMN IF NOT EXISTS "SuReclamacion" varchar(100);

-- The incident screens: the incident with its supplier's and article's descriptions.
CREATE VIEW "frmMntoIncidenciaProveedor" AS
  SELECT i.*, p."DescProveedor", a."DescArticulo"
    FROM "tbIncidenciaProveedor" i
    LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = i."IDProveedor"
    LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = i."IDArticulo";
CREATE VIEW "frmMntoIncidenciaInterna" AS
  SELECT i.*, a."DescArticulo"
    FROM "tbIncidenciaInterna" i LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = i."IDArticulo";
CREATE VIEW "vFrmIncidenciaProveedorAccion" AS SELECT t.* FROM "tbIncidenciaProveedorAccion" t;

-- The incident queries; the internal ones with their customer's name, their order's number and
-- their article's type, family and subfamily.
CREATE VIEW "VfrmCIIncidenciasProveedor" AS SELECT * FROM "frmMntoIncidenciaProveedor";
CREATE VIEW "vfrmCIIncidenciasInternas" AS
  SELECT i.*, c."DescCliente", o."NOrden", a."IDTipo", a."IDFamilia", a."IDSubfamilia"
    FROM "frmMntoIncidenciaInterna" i
    LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = i."IDCliente"
    LEFT JOIN "tbOrdenFabricacion" o ON o."IDOrden" = i."IDOrden"
    LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = i."IDArticulo";

-- The actions' closing: who closed them and with what action.
ALTER TABLE "tbIncidenciaProveedorAccion"
    ADD COLUMN IF NOT EXISTS "IDResponsableCierre" varchar(10),
    ADD COLUMN IF NOT EXISTS "DescAccionCierre" varchar(300);
ALTER TABLE "tbIncidenciaInternaAccion"
    ADD COLUMN IF NOT EXISTS "IDResponsableCierre" varchar(10),
    ADD COLUMN IF NOT EXISTS "DescAccionCierre" varchar(300);

-- The incidents' actions with their incident's date, description, responsible, article and
-- supplier; the action's date is its planned one and its closing date the real one.
CREATE VIEW "vCTLCIACProveedor" AS
  SELECT t.*, t."FechaPrevista" AS "FechaAccion", t."FechaReal" AS "FechaAccionCierre", i."FechaIncidencia", i."DescIncidencia",
         i."IDResponsable", i."IDProveedor", i."DescProveedor", i."IDArticulo", i."DescArticulo", i."Cerrada"
    FROM "tbIncidenciaProveedorAccion" t JOIN "frmMntoIncidenciaProveedor" i ON i."IDIncidencia" = t."IDIncidencia";
CREATE VIEW "vCTLCIACInterna" AS
  SELECT t.*, t."FechaPrevista" AS "FechaAccion", t."FechaReal" AS "FechaAccionCierre", t."FechaReal" AS "FechaCierre",
         i."FechaIncidencia", i."DescIncidencia", i."IDResponsable", i."IDArticulo", i."DescArticulo", i."Cerrada"
    FROM "tbIncidenciaInternaAccion" t JOIN "frmMntoIncidenciaInterna" i ON i."IDIncidencia" = t."IDIncidencia";

-- The delivery note lines the incidents are about, as their lookups list them: the purchase note's
-- lines (with their supplier and date) and the sales note's lines (with their customer and date).
CREATE VIEW "advAlbaranCompraLinea" AS
  SELECT l."IDLineaAlbaran", l."IDAlbaran", c."NAlbaran", c."FechaAlbaran", c."IDProveedor", l."IDArticulo", l."DescArticulo",
         l."IDAlmacen", l."QServida"
    FROM "tbAlbaranCompraLinea" l JOIN "tbAlbaranCompraCabecera" c ON c."IDAlbaran" = l."IDAlbaran";
CREATE VIEW "advAlbaranVentaLinea" AS
  SELECT l."IDLineaAlbaran", l."IDAlbaran", c."NAlbaran", c."FechaAlbaran", c."IDCliente", l."IDArticulo", l."DescArticulo",
         l."IDAlmacen", l."QServida"
    FROM "tbAlbaranVentaLinea" l JOIN "tbAlbaranVentaCabecera" c ON c."IDAlbaran" = l."IDAlbaran";

-- The supplier audits screen's grid: the supplier's audits.
CREATE VIEW "vfrmProveedorAuditoria" AS SELECT t.* FROM "tbProveedorAuditoria" t;

-- The internal non-conformity's protocol lines, and its follow-up: the production controls of its
-- order.
CREATE VIEW "vFrmIncidenciaInternaProtocolo" AS SELECT t.* FROM "tbIncidenciaInternaProtocolo" t;
CREATE VIEW "vFrmIncidenciaInternaSeguimiento" AS
  SELECT o.*, i."IDIncidencia" FROM "tbOFControl" o JOIN "tbIncidenciaInterna" i ON i."IDOrden" = o."IDOrden";

-- The causes of rejection of pieces (entity CausaRechazo of 077), which the incidents name.
CREATE TABLE IF NOT EXISTS "tbMaestroCausaRechazo" (
    "IDCausaRechazo" varchar(10) NOT NULL PRIMARY KEY,
    "DescCausaRechazo" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The rating criteria's weighting factor.
ALTER TABLE "tbMaestroCriterioValoracion" ADD COLUMN IF NOT EXISTS "FactorAPonderar" double precision DEFAULT 0;

-- The inspection plans screen: an article's plan lines, the revision levels of its plans (with who
-- is responsible for each) and of the article.
ALTER TABLE "tbPautaCalidadNivel" ADD COLUMN IF NOT EXISTS "IDResponsable" varchar(25);
CREATE VIEW "vFrmPautaCalidad" AS SELECT t.* FROM "tbPautaCalidad" t;
CREATE VIEW "vFrmPautaCalidadNivel" AS SELECT t.* FROM "tbPautaCalidadNivel" t;
CREATE VIEW "vFrmArticuloNivel" AS SELECT t.* FROM "tbArticuloNivelRevision" t;

-- An article's references: its suppliers' (reception plans) and its customers' (process and final
-- control plans), one row each.
CREATE VIEW "vFrmArticuloReferencia" AS
  SELECT ap."IDArticulo", ap."IDProveedor", p."DescProveedor", ap."RefProveedor",
         CAST(NULL AS varchar(25)) AS "IDCliente", CAST(NULL AS varchar(300)) AS "DescCliente", CAST(NULL AS varchar(50)) AS "RefCliente"
    FROM "tbArticuloProveedor" ap LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = ap."IDProveedor"
  UNION ALL
  SELECT ac."IDArticulo", NULL, NULL, NULL, ac."IDCliente", c."DescCliente", ac."RefCliente"
    FROM "tbArticuloCliente" ac LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = ac."IDCliente";

-- The suppliers' quality certificate (CICCProveedor: the standard it is certified in, the
-- certificate, its validity and whether the supplier is approved) and the articles a supplier
-- delivers with a quality certificate or under quality control (CICCArticuloProveedor).
ALTER TABLE "tbMaestroProveedor"
    ADD COLUMN IF NOT EXISTS "IDReferencial" varchar(25),
    ADD COLUMN IF NOT EXISTS "NCertificado" varchar(300),
    ADD COLUMN IF NOT EXISTS "FechaValidezHomologacion" timestamp,
    ADD COLUMN IF NOT EXISTS "Homologable" boolean DEFAULT false;
ALTER TABLE "tbArticuloProveedor"
    ADD COLUMN IF NOT EXISTS "CertificadoCalidad" boolean DEFAULT false,
    ADD COLUMN IF NOT EXISTS "ControlCalidad" boolean DEFAULT false;
CREATE VIEW "VfrmCICCProveedor" AS
  SELECT p."IDProveedor", p."DescProveedor", p."IDReferencial", r."DescReferencial", p."NCertificado",
         p."FechaValidezHomologacion", p."Homologable"
    FROM "tbMaestroProveedor" p LEFT JOIN "tbMaestroReferencial" r ON r."IDReferencial" = p."IDReferencial";
CREATE VIEW "VfrmCICCArticuloProveedor" AS
  SELECT ap."IDArticulo", a."DescArticulo", ap."IDProveedor", p."DescProveedor", ap."RefProveedor",
         ap."CertificadoCalidad", ap."ControlCalidad"
    FROM "tbArticuloProveedor" ap
    JOIN "tbMaestroArticulo" a ON a."IDArticulo" = ap."IDArticulo"
    JOIN "tbMaestroProveedor" p ON p."IDProveedor" = ap."IDProveedor";

-- The rating of the purchase delivery notes' lines by criterion (CIActMasiva: the demerit each
-- got, whether it was right and by how much it differed), with the note's supplier and date.
CREATE VIEW "VfrmCIActualizacionMasivaDemeritos" AS
  SELECT v."IDValoracion", v."IDLineaAlbaran", l."IDAlbaran", c."NAlbaran", c."FechaAlbaran", c."IDProveedor",
         p."DescProveedor", l."IDArticulo", l."DescArticulo", v."IDCriterio", cr."DescCriterio", v."IDDemerito",
         d."DescDemerito", v."Correcto", v."Diferencia", v."Previsto", v."Real", v."Valor"
    FROM "tbAlbaranCompraValoracion" v
    JOIN "tbAlbaranCompraLinea" l ON l."IDLineaAlbaran" = v."IDLineaAlbaran"
    JOIN "tbAlbaranCompraCabecera" c ON c."IDAlbaran" = l."IDAlbaran"
    LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = c."IDProveedor"
    LEFT JOIN "tbMaestroCriterioValoracion" cr ON cr."IDCriterio" = v."IDCriterio"
    LEFT JOIN "tbMaestroDemerito" d ON d."IDDemerito" = v."IDDemerito";

-- The customers' deliveries against their orders (CICalificacionSuministro and 067's supply rating):
-- each sales delivery note line of an order line, the date promised (FechaEntrega) and delivered
-- (FechaAlbaran), the days late (positive) or early (negative), the customer's margins, the
-- quantities ordered and served, the order line's state and the note's type.
CREATE VIEW "vCTLCICumplimientoEntregas" AS
  SELECT l."IDLineaAlbaran", l."IDAlbaran", a."NAlbaran", a."FechaAlbaran", a."IDTipoAlbaran", pl."IDLineaPedido",
         pl."IDPedido", pc."NPedido", a."IDCliente", c."DescCliente", c."MargenAdelanto", c."MargenRetraso",
         l."IDArticulo", l."DescArticulo", pl."FechaEntrega", pl."QPedida", l."QServida", pl."Estado",
         CAST(a."FechaAlbaran" AS date) - CAST(pl."FechaEntrega" AS date) AS "Diferencia"
    FROM "tbAlbaranVentaLinea" l
    JOIN "tbAlbaranVentaCabecera" a ON a."IDAlbaran" = l."IDAlbaran"
    JOIN "tbPedidoVentaLinea" pl ON pl."IDLineaPedido" = l."IDLineaPedido"
    JOIN "tbPedidoVentaCabecera" pc ON pc."IDPedido" = pl."IDPedido"
    LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = a."IDCliente";

-- The suppliers with their current rating (ProveedorValoracion): the latest of their ratings
-- (tbProveedorValoracion), its grade and whether it approves the supplier.
CREATE VIEW "vFrmProveedorValoracion" AS
  SELECT p."IDProveedor", p."DescProveedor", v."IDValoracion", v."IDCalificacion", k."DescCalificacion", k."Homologable",
         v."FechaDesdeCalificada", v."FechaHastaCalificada", v."FechaUltimaCalificacion", v."ResultadoActual",
         v."IDCalificacionCC", v."ResultadoActualCC", v."IDCalificacionFinal", v."IDCalificacionFinalCC",
         v."IDCalificacionNueva", v."IDCalificacionNuevaCC", v."FechaDesde", v."FechaHasta"
    FROM "tbMaestroProveedor" p
    LEFT JOIN (SELECT DISTINCT ON ("IDProveedor") * FROM "tbProveedorValoracion"
                ORDER BY "IDProveedor", "FechaUltimaCalificacion" DESC NULLS LAST, "IDValoracion" DESC) v
      ON v."IDProveedor" = p."IDProveedor"
    LEFT JOIN "tbMaestroCalificacion" k ON k."IDCalificacion" = v."IDCalificacion";

-- The procedures' audits (MntoAuditoriaProcedimiento): the audit's responsible and, on each line
-- (a procedure audited), its auditor, the department audited and its responsible; the lines with
-- the descriptions of their codes.
ALTER TABLE "tbAuditoriaProcedimiento" ADD COLUMN IF NOT EXISTS "IDResponsable" varchar(25);
ALTER TABLE "tbAuditoriaProcedimientoLinea"
    ADD COLUMN IF NOT EXISTS "IDAuditor" varchar(25),
    ADD COLUMN IF NOT EXISTS "IDDepartamentoAuditado" varchar(25),
    ADD COLUMN IF NOT EXISTS "IDResponsable" varchar(25);
CREATE VIEW "frmMntoAuditoriaProcedimiento" AS
  SELECT a.*, r."DescResponsable"
    FROM "tbAuditoriaProcedimiento" a LEFT JOIN "tbMaestroResponsable" r ON r."IDResponsable" = a."IDResponsable";
CREATE VIEW "vfrmAuditoriasProcedimientosLineas" AS
  SELECT l.*, p."DescProcedimiento", au."DescAuditor", r."DescResponsable"
    FROM "tbAuditoriaProcedimientoLinea" l
    LEFT JOIN "tbMaestroProcedimiento" p ON p."IDProcedimiento" = l."IDProcedimiento"
    LEFT JOIN "tbMaestroAuditor" au ON au."IDAuditor" = l."IDAuditor"
    LEFT JOIN "tbMaestroResponsable" r ON r."IDResponsable" = l."IDResponsable";

-- The quality system's procedures (MntoProcedimiento): the procedure's text, document, responsible
-- and reviewer; the checks (of quality or of implementation, TipoChequeo: enumTipoChequeo) a
-- procedure is audited on, its departments and its revisions (who reviewed, their note), each with
-- the descriptions of its codes.
ALTER TABLE "tbMaestroProcedimiento"
    ADD COLUMN IF NOT EXISTS "Texto" text,
    ADD COLUMN IF NOT EXISTS "URLPresupuesto" varchar(500),
    ADD COLUMN IF NOT EXISTS "IDResponsable" varchar(25),
    ADD COLUMN IF NOT EXISTS "IDRevisado" varchar(25);
ALTER TABLE "tbMaestroChequeo" ADD COLUMN IF NOT EXISTS "TipoChequeo" integer DEFAULT 0;
ALTER TABLE "tbProcedimientoRevision"
    ADD COLUMN IF NOT EXISTS "IDRevisado" varchar(25),
    ADD COLUMN IF NOT EXISTS "Texto" text;
CREATE VIEW "frmMntoProcedimiento" AS
  SELECT p.*, r."DescResponsable", v."DescResponsable" AS "DescRevisado"
    FROM "tbMaestroProcedimiento" p
    LEFT JOIN "tbMaestroResponsable" r ON r."IDResponsable" = p."IDResponsable"
    LEFT JOIN "tbMaestroResponsable" v ON v."IDResponsable" = p."IDRevisado";
CREATE VIEW "vFRMProcedimientoChequeoCalidad" AS
  SELECT pc.*, c."DescChequeo", c."TipoChequeo"
    FROM "tbProcedimientoChequeo" pc JOIN "tbMaestroChequeo" c ON c."IDChequeo" = pc."IDChequeo"
   WHERE COALESCE(c."TipoChequeo", 0) = 0;
CREATE VIEW "vFRMProcedimientoChequeoImplantacion" AS
  SELECT pc.*, c."DescChequeo", c."TipoChequeo"
    FROM "tbProcedimientoChequeo" pc JOIN "tbMaestroChequeo" c ON c."IDChequeo" = pc."IDChequeo"
   WHERE c."TipoChequeo" = 1;
CREATE VIEW "vfrmProcedimientoRevisionResponsables" AS
  SELECT pr.*, r."DescResponsable" AS "DescRevisado"
    FROM "tbProcedimientoRevision" pr LEFT JOIN "tbMaestroResponsable" r ON r."IDResponsable" = pr."IDRevisado";

-- The articles' FMEA (AMFE): the articles, their route's operations, the failure modes of an
-- operation (IDRutaOp) with the highest severity of their effects and detection of their controls,
-- and the modes' effects, causes (occurrence and risk priority number, NPR) and controls.
ALTER TABLE "tbAMFEModoFallo" ADD COLUMN IF NOT EXISTS "IDRutaOp" integer;
ALTER TABLE "tbAMFECausa"
    ADD COLUMN IF NOT EXISTS "Ocurrencia" integer DEFAULT 0,
    ADD COLUMN IF NOT EXISTS "NPR" double precision DEFAULT 0;
CREATE VIEW "frmMntoArticulos" AS SELECT a.* FROM "tbMaestroArticulo" a;
CREATE VIEW "vFrmAMFERuta" AS
  SELECT r."IDRutaOp", r."IDArticulo", r."IDRuta", r."Secuencia", r."IDOperacion", r."DescOperacion", r."IDCentro", r."Critica"
    FROM "tbRuta" r;
CREATE VIEW "vFrmAMFEMntoModoFallo" AS
  SELECT m.*,
         COALESCE((SELECT max(e."Gravedad") FROM "tbAMFEEfecto" e WHERE e."IDModoFallo" = m."IDModoFallo"), 0) AS "MaximaGravedad",
         COALESCE((SELECT max(c."Deteccion") FROM "tbAMFEControl" c WHERE c."IDModoFallo" = m."IDModoFallo"), 0) AS "MaximaDeteccion"
    FROM "tbAMFEModoFallo" m;
CREATE VIEW "vFrmAMFEEfecto" AS SELECT e.* FROM "tbAMFEEfecto" e;
CREATE VIEW "vFrmAMFEMntoCausa" AS SELECT c.* FROM "tbAMFECausa" c;
CREATE VIEW "vFrmAMFEControl" AS SELECT c.* FROM "tbAMFEControl" c;

-- The customers' claims (CINumeroIncidenciasCliente and its report): the screen counts each
-- customer's internal non-conformities of a date (TotIncidencias; the date and customer are its
-- filters); the report takes each of them with its date, the customer, the article and the cause of
-- the rejection, one incident a row (NIncidencias 1), and counts them.
CREATE VIEW "vCIIncidenciaInternaInfo" AS
  SELECT i."IDCliente", c."DescCliente", i."FechaIncidencia", count(*) AS "TotIncidencias"
    FROM "tbIncidenciaInterna" i LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = i."IDCliente"
   WHERE i."IDCliente" IS NOT NULL
   GROUP BY i."IDCliente", c."DescCliente", i."FechaIncidencia";
CREATE VIEW "vCIIncidenciaInternaInfArt" AS
  SELECT i."IDIncidencia", i."FechaIncidencia", i."IDCliente", c."DescCliente", 1 AS "NIncidencias",
         i."QRecepcionada", i."QRechazada", i."IDArticulo", a."DescArticulo"
    FROM "tbIncidenciaInterna" i LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = i."IDCliente"
    LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = i."IDArticulo"
   WHERE i."IDCliente" IS NOT NULL;
CREATE VIEW "vCIIncidenciaInternaInfArtCausas" AS
  SELECT v.*, i."IDCausaRechazo", r."DescCausaRechazo"
    FROM "vCIIncidenciaInternaInfArt" v JOIN "tbIncidenciaInterna" i ON i."IDIncidencia" = v."IDIncidencia"
    LEFT JOIN "tbMaestroCausaRechazo" r ON r."IDCausaRechazo" = i."IDCausaRechazo";

-- The quality assurance plans (MntoPac): the plan's customer, offer, drawing, lot, start and sample
-- dates, yearly forecast quantity, its team leader and what it covers (order or offer, customer's
-- drawing, regulations, safety); the acceptance results (cycle, internal defective, dimension,
-- changeover, accepted: enumPacAceptacion); the team (each member's position and user) and the
-- planning elements with their responsible, each with the descriptions of its codes.
ALTER TABLE "tbPac"
    ADD COLUMN IF NOT EXISTS "IDCliente" varchar(25),
    ADD COLUMN IF NOT EXISTS "IDOfertaComercial" integer,
    ADD COLUMN IF NOT EXISTS "NumOferta" varchar(25),
    ADD COLUMN IF NOT EXISTS "EdicionPlano" varchar(50),
    ADD COLUMN IF NOT EXISTS "Lote" varchar(50),
    ADD COLUMN IF NOT EXISTS "FechaInicio" timestamp,
    ADD COLUMN IF NOT EXISTS "FechaMuestra" timestamp,
    ADD COLUMN IF NOT EXISTS "QAnualPrev" double precision DEFAULT 0,
    ADD COLUMN IF NOT EXISTS "IDUsuarioRE" varchar(50),
    ADD COLUMN IF NOT EXISTS "PedidoOferta" boolean DEFAULT false,
    ADD COLUMN IF NOT EXISTS "PlanoCliente" boolean DEFAULT false,
    ADD COLUMN IF NOT EXISTS "Reglamentacion" boolean DEFAULT false,
    ADD COLUMN IF NOT EXISTS "Seguridad" boolean DEFAULT false;
ALTER TABLE "tbPacAceptacion"
    ADD COLUMN IF NOT EXISTS "Ciclo" integer DEFAULT 0,
    ADD COLUMN IF NOT EXISTS "DefectivoInterno" integer DEFAULT 0,
    ADD COLUMN IF NOT EXISTS "Cota" integer DEFAULT 0,
    ADD COLUMN IF NOT EXISTS "TCambio" integer DEFAULT 0,
    ADD COLUMN IF NOT EXISTS "Aceptado" integer DEFAULT 1;
ALTER TABLE "tbPacEquipo"
    ADD COLUMN IF NOT EXISTS "IDCargo" varchar(25),
    ADD COLUMN IF NOT EXISTS "IDUsuario" uuid;
ALTER TABLE "tbPacElementoLinea" ADD COLUMN IF NOT EXISTS "IDResponsable" varchar(25);
CREATE VIEW "VfrmPacElementoLinea" AS
  SELECT l.*, r."DescResponsable"
    FROM "tbPacElementoLinea" l LEFT JOIN "tbMaestroResponsable" r ON r."IDResponsable" = l."IDResponsable";
