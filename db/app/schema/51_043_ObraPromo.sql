-- 043 ObraPromo: the real-estate promotions' screens (the promotion, its unit models and their payment
-- schedules, the units' sale cards with their buyers, due dates, works and tasks; the invoicing and
-- collections of the due dates, the sales and income/expense queries). The promotion tables are
-- declared by 50_078_Obra.sql; this file adds the columns the screens read and write, and their views.

ALTER TABLE "tbObraCabecera" ADD COLUMN IF NOT EXISTS "Direccion" varchar(300), ADD COLUMN IF NOT EXISTS "CodPostal" varchar(25),
  ADD COLUMN IF NOT EXISTS "Poblacion" varchar(100), ADD COLUMN IF NOT EXISTS "Provincia" varchar(100),
  ADD COLUMN IF NOT EXISTS "PathContrato" varchar(300), ADD COLUMN IF NOT EXISTS "PathIRPF" varchar(300),
  ADD COLUMN IF NOT EXISTS "URLContratoTipo" varchar(300), ADD COLUMN IF NOT EXISTS "URLIRPFTipo" varchar(300);

ALTER TABLE "tbObraPromoClaseLocal" ADD COLUMN IF NOT EXISTS "DescClaseLocal" varchar(100);
ALTER TABLE "tbObraPromoClaseVencimiento" ADD COLUMN IF NOT EXISTS "DescClaseVencimiento" varchar(100),
  ADD COLUMN IF NOT EXISTS "TipoVencimiento" integer DEFAULT 0, ADD COLUMN IF NOT EXISTS "IDArticulo" varchar(25),
  ADD COLUMN IF NOT EXISTS "ImprimirEnContrato" boolean DEFAULT false;

-- A unit model is keyed by a number (the screens and 078's rules filter and convert it as one).
-- (51_016's view of a customer's units reads the whole unit row: made again once the columns are in.)
DROP VIEW IF EXISTS "vFrmMntoClienteVentasRealizadas";
ALTER TABLE "tbObraPromoTipoLocal" ALTER COLUMN "IDTipoLocal" TYPE integer USING "IDTipoLocal"::integer;
ALTER TABLE "tbObraPromoLocal" ALTER COLUMN "IDTipoLocal" TYPE integer USING "IDTipoLocal"::integer;

-- The unit models (types of unit of a promotion) and the units' sale cards share their description.
ALTER TABLE "tbObraPromoTipoLocal" ADD COLUMN IF NOT EXISTS "IDObra" integer, ADD COLUMN IF NOT EXISTS "IDClaseLocal" varchar(25),
  ADD COLUMN IF NOT EXISTS "DescTipoLocal" varchar(300), ADD COLUMN IF NOT EXISTS "QFichasGeneradas" integer DEFAULT 0,
  ADD COLUMN IF NOT EXISTS "ImpIvaA" double precision DEFAULT 0, ADD COLUMN IF NOT EXISTS "ImpTotalA" double precision DEFAULT 0,
  ADD COLUMN IF NOT EXISTS "URLContratoTipo" varchar(300), ADD COLUMN IF NOT EXISTS "Texto" text,
  ADD COLUMN IF NOT EXISTS "Edificio" varchar(25), ADD COLUMN IF NOT EXISTS "Piso" varchar(25), ADD COLUMN IF NOT EXISTS "Letra" varchar(25),
  ADD COLUMN IF NOT EXISTS "Descripcion1" varchar(300), ADD COLUMN IF NOT EXISTS "Descripcion2" varchar(300),
  ADD COLUMN IF NOT EXISTS "Descripcion3" varchar(300), ADD COLUMN IF NOT EXISTS "Descripcion4" varchar(300),
  ADD COLUMN IF NOT EXISTS "SuperficieConstruida" double precision, ADD COLUMN IF NOT EXISTS "SuperficieUtil" double precision,
  ADD COLUMN IF NOT EXISTS "SuperficieGarage" double precision, ADD COLUMN IF NOT EXISTS "SuperficieGarageUtil" double precision,
  ADD COLUMN IF NOT EXISTS "SuperficieTrastero" double precision, ADD COLUMN IF NOT EXISTS "SuperficieTrasteroUtil" double precision,
  ADD COLUMN IF NOT EXISTS "SuperficieTrasteroCubierta" double precision, ADD COLUMN IF NOT EXISTS "SuperficieTrasteroCubiertaUtil" double precision,
  ADD COLUMN IF NOT EXISTS "NumeroGarage" varchar(25), ADD COLUMN IF NOT EXISTS "NumeroTrastero" varchar(25),
  ADD COLUMN IF NOT EXISTS "NumeroTrasteroCubierta" varchar(25), ADD COLUMN IF NOT EXISTS "MetrosZonasComunes" double precision,
  ADD COLUMN IF NOT EXISTS "CuotaParticipacion" varchar(25), ADD COLUMN IF NOT EXISTS "CuotaPartGarage" double precision,
  ADD COLUMN IF NOT EXISTS "CuotaPartTrasteroSotano" double precision, ADD COLUMN IF NOT EXISTS "CuotaHipotecaria" double precision,
  ADD COLUMN IF NOT EXISTS "RespHipotecaria" double precision, ADD COLUMN IF NOT EXISTS "ImporteAnticipo" double precision,
  ADD COLUMN IF NOT EXISTS "ImporteHipoteca" double precision, ADD COLUMN IF NOT EXISTS "Libro" varchar(25),
  ADD COLUMN IF NOT EXISTS "Folio" varchar(25), ADD COLUMN IF NOT EXISTS "Finca" varchar(25), ADD COLUMN IF NOT EXISTS "Inscripcion" varchar(25);

-- (A sale card is made from its model by copying the model's row: it has every column the model has.)
ALTER TABLE "tbObraPromoLocal" ADD COLUMN IF NOT EXISTS "TotalLocales" double precision;
ALTER TABLE "tbObraPromoLocal" ALTER COLUMN "Vendido" SET DEFAULT false;
ALTER TABLE "tbObraPromoTipoLocal" ADD COLUMN IF NOT EXISTS "QVendida" double precision DEFAULT 0;
ALTER TABLE "tbObraPromoLocal" ADD COLUMN IF NOT EXISTS "IDObra" integer, ADD COLUMN IF NOT EXISTS "IDClaseLocal" varchar(25),
  ADD COLUMN IF NOT EXISTS "Estado" integer DEFAULT 0, ADD COLUMN IF NOT EXISTS "FechaVenta" timestamp, ADD COLUMN IF NOT EXISTS "FechaEscritura" timestamp,
  ADD COLUMN IF NOT EXISTS "IDFormaPago" varchar(10), ADD COLUMN IF NOT EXISTS "IDClienteBanco" integer, ADD COLUMN IF NOT EXISTS "IDRepresentante" varchar(25),
  ADD COLUMN IF NOT EXISTS "IDTipoIVA" varchar(25), ADD COLUMN IF NOT EXISTS "ImpVentaA" double precision DEFAULT 0,
  ADD COLUMN IF NOT EXISTS "ImpIvaA" double precision DEFAULT 0, ADD COLUMN IF NOT EXISTS "ImpTotalA" double precision DEFAULT 0,
  ADD COLUMN IF NOT EXISTS "PrecioViviendaA" double precision, ADD COLUMN IF NOT EXISTS "PrecioGarajeA" double precision,
  ADD COLUMN IF NOT EXISTS "PrecioTrasteroA" double precision, ADD COLUMN IF NOT EXISTS "ImpTotalEntregadoACuentaA" double precision,
  ADD COLUMN IF NOT EXISTS "PorInmobiliaria" boolean DEFAULT false, ADD COLUMN IF NOT EXISTS "NumeroContrato" varchar(25),
  ADD COLUMN IF NOT EXISTS "DescripcionContrato" varchar(300), ADD COLUMN IF NOT EXISTS "URLContratoTipo" varchar(300), ADD COLUMN IF NOT EXISTS "Texto" text,
  ADD COLUMN IF NOT EXISTS "IDGaraje1" integer, ADD COLUMN IF NOT EXISTS "IDGaraje2" integer,
  ADD COLUMN IF NOT EXISTS "IDTrastero1" integer, ADD COLUMN IF NOT EXISTS "IDTrastero2" integer,
  ADD COLUMN IF NOT EXISTS "ImporteComunidad" double precision, ADD COLUMN IF NOT EXISTS "ImporteComunidadGaraje" double precision,
  ADD COLUMN IF NOT EXISTS "ImporteHipotecaVivienda" double precision, ADD COLUMN IF NOT EXISTS "ImporteHipotecaGaraje" double precision,
  ADD COLUMN IF NOT EXISTS "Edificio" varchar(25), ADD COLUMN IF NOT EXISTS "Piso" varchar(25), ADD COLUMN IF NOT EXISTS "Letra" varchar(25),
  ADD COLUMN IF NOT EXISTS "Descripcion1" varchar(300), ADD COLUMN IF NOT EXISTS "Descripcion2" varchar(300),
  ADD COLUMN IF NOT EXISTS "Descripcion3" varchar(300), ADD COLUMN IF NOT EXISTS "Descripcion4" varchar(300),
  ADD COLUMN IF NOT EXISTS "SuperficieConstruida" double precision, ADD COLUMN IF NOT EXISTS "SuperficieUtil" double precision,
  ADD COLUMN IF NOT EXISTS "SuperficieGarage" double precision, ADD COLUMN IF NOT EXISTS "SuperficieGarageUtil" double precision,
  ADD COLUMN IF NOT EXISTS "SuperficieTrastero" double precision, ADD COLUMN IF NOT EXISTS "SuperficieTrasteroUtil" double precision,
  ADD COLUMN IF NOT EXISTS "SuperficieTrasteroCubierta" double precision, ADD COLUMN IF NOT EXISTS "SuperficieTrasteroCubiertaUtil" double precision,
  ADD COLUMN IF NOT EXISTS "NumeroGarage" varchar(25), ADD COLUMN IF NOT EXISTS "NumeroTrastero" varchar(25),
  ADD COLUMN IF NOT EXISTS "NumeroTrasteroCubierta" varchar(25), ADD COLUMN IF NOT EXISTS "MetrosZonasComunes" double precision,
  ADD COLUMN IF NOT EXISTS "CuotaParticipacion" varchar(25), ADD COLUMN IF NOT EXISTS "CuotaPartGarage" double precision,
  ADD COLUMN IF NOT EXISTS "CuotaPartTrasteroSotano" double precision, ADD COLUMN IF NOT EXISTS "CuotaHipotecaria" double precision,
  ADD COLUMN IF NOT EXISTS "RespHipotecaria" double precision, ADD COLUMN IF NOT EXISTS "ImporteAnticipo" double precision,
  ADD COLUMN IF NOT EXISTS "ImporteHipoteca" double precision, ADD COLUMN IF NOT EXISTS "Libro" varchar(25),
  ADD COLUMN IF NOT EXISTS "Folio" varchar(25), ADD COLUMN IF NOT EXISTS "Finca" varchar(25), ADD COLUMN IF NOT EXISTS "Inscripcion" varchar(25);

-- The payment schedules (cadences) of a unit model and of a unit, and the due dates they generate.
ALTER TABLE "tbObraPromoTipoVencimiento" ADD COLUMN IF NOT EXISTS "IDObra" integer, ADD COLUMN IF NOT EXISTS "IDTipoLocal" integer,
  ADD COLUMN IF NOT EXISTS "IDPromoClaseVencimiento" integer, ADD COLUMN IF NOT EXISTS "TipoCadencia" integer DEFAULT 0,
  ADD COLUMN IF NOT EXISTS "Cadencia" integer DEFAULT 0, ADD COLUMN IF NOT EXISTS "FechaInicio" timestamp,
  ADD COLUMN IF NOT EXISTS "TipoFactura" integer DEFAULT 0, ADD COLUMN IF NOT EXISTS "IDFormaPago" varchar(10), ADD COLUMN IF NOT EXISTS "IDArticulo" varchar(25);
ALTER TABLE "tbObraPromoVencimiento" ADD COLUMN IF NOT EXISTS "IDObra" integer, ADD COLUMN IF NOT EXISTS "IDTipoLocal" integer,
  ADD COLUMN IF NOT EXISTS "TipoCadencia" integer DEFAULT 0, ADD COLUMN IF NOT EXISTS "Cadencia" integer DEFAULT 0,
  ADD COLUMN IF NOT EXISTS "FechaInicio" timestamp, ADD COLUMN IF NOT EXISTS "TipoFactura" integer DEFAULT 0,
  ADD COLUMN IF NOT EXISTS "IDFormaPago" varchar(10), ADD COLUMN IF NOT EXISTS "IDArticulo" varchar(25);
ALTER TABLE "tbObraPromoTipoLocalVencimiento" ADD COLUMN IF NOT EXISTS "IDObra" integer, ADD COLUMN IF NOT EXISTS "IDTipoLocal" integer,
  ADD COLUMN IF NOT EXISTS "IDPromoVencimiento" integer, ADD COLUMN IF NOT EXISTS "IDPromoTipoVencimiento" integer,
  ADD COLUMN IF NOT EXISTS "IDPromoClaseVencimiento" integer, ADD COLUMN IF NOT EXISTS "DescVencimiento" varchar(300),
  ADD COLUMN IF NOT EXISTS "FechaVencimiento" timestamp, ADD COLUMN IF NOT EXISTS "IDArticulo" varchar(25), ADD COLUMN IF NOT EXISTS "IDFormaPago" varchar(10),
  ADD COLUMN IF NOT EXISTS "ImpIvaA" double precision DEFAULT 0, ADD COLUMN IF NOT EXISTS "ImpTotalA" double precision DEFAULT 0,
  ADD COLUMN IF NOT EXISTS "TipoFactura" integer DEFAULT 0, ADD COLUMN IF NOT EXISTS "Mantenimiento" boolean DEFAULT false;
ALTER TABLE "tbObraPromoLocalVencimiento" ADD COLUMN IF NOT EXISTS "IDObra" integer, ADD COLUMN IF NOT EXISTS "IDLocal" integer,
  ADD COLUMN IF NOT EXISTS "IDTipoLocal" integer, ADD COLUMN IF NOT EXISTS "IDPromoVencimiento" integer,
  ADD COLUMN IF NOT EXISTS "IDPromoClaseVencimiento" integer, ADD COLUMN IF NOT EXISTS "DescVencimiento" varchar(300),
  ADD COLUMN IF NOT EXISTS "FechaVencimiento" timestamp, ADD COLUMN IF NOT EXISTS "IDCliente" varchar(25), ADD COLUMN IF NOT EXISTS "IDClienteBanco" integer,
  ADD COLUMN IF NOT EXISTS "IDArticulo" varchar(25), ADD COLUMN IF NOT EXISTS "IDFormaPago" varchar(10),
  ADD COLUMN IF NOT EXISTS "ImpIvaA" double precision DEFAULT 0, ADD COLUMN IF NOT EXISTS "ImpTotalA" double precision DEFAULT 0,
  ADD COLUMN IF NOT EXISTS "TipoFactura" integer DEFAULT 0, ADD COLUMN IF NOT EXISTS "Mantenimiento" boolean DEFAULT false,
  ADD COLUMN IF NOT EXISTS "IDFactura" integer, ADD COLUMN IF NOT EXISTS "IDCobro" integer, ADD COLUMN IF NOT EXISTS "CobroGenerado" boolean DEFAULT false;
ALTER TABLE "tbObraPromoLocalVencimiento" ALTER COLUMN "Facturado" SET DEFAULT false;

CREATE VIEW "vFrmMntoClienteVentasRealizadas" AS
    SELECT * FROM "tbObraPromoLocal";

-- The invoicing and collections query: a promotion's due dates with their unit, customer, invoice.
CREATE OR REPLACE VIEW "vObraPromoCIFacturacion" AS
SELECT v."IDLocalVencimiento", v."IDObra", o."NObra", o."DescObra", v."IDLocal", l."DescLocal", l."IDClaseLocal", l."Edificio",
       l."Piso", l."Letra", v."IDCliente", c."DescCliente", v."DescVencimiento", v."FechaVencimiento", v."TipoFactura",
       v."ImpVencimientoA", v."ImpIvaA", v."ImpTotalA", v."IDTipoIVA", v."IDFormaPago", v."IDClienteBanco",
       coalesce(v."Facturado", false) AS "Facturado", v."IDFactura", f."NFactura",
       coalesce(v."CobroGenerado", false) AS "CobroGenerado", v."IDCobro"
  FROM "tbObraPromoLocalVencimiento" v
  LEFT JOIN "tbObraPromoLocal" l ON l."IDLocal" = v."IDLocal"
  LEFT JOIN "tbObraCabecera" o ON o."IDObra" = v."IDObra"
  LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = v."IDCliente"
  LEFT JOIN "tbFacturaVentaCabecera" f ON f."IDFactura" = v."IDFactura";

-- The units' sale cards query.
CREATE OR REPLACE VIEW "vObraPromoCIFichaVenta" AS
SELECT l."IDLocal", l."IDObra", o."NObra", o."DescObra", o."Estado" AS "EstadoObra", l."IDTipoLocal", l."IDClaseLocal", l."DescLocal",
       l."Edificio", l."Piso", l."Letra", l."IDCliente", c."DescCliente", coalesce(l."Vendido", false) AS "Vendido", l."FechaVenta",
       l."Estado", l."ImpVentaA", l."ImpIvaA", l."ImpTotalA", o."URLIRPFTipo" AS "UrlIRPFTipo", o."PathIRPF"
  FROM "tbObraPromoLocal" l
  LEFT JOIN "tbObraCabecera" o ON o."IDObra" = l."IDObra"
  LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = l."IDCliente";

-- The promotions' income (what their units were sold for and what was invoiced) and expenses.
CREATE OR REPLACE VIEW "vObraPromoCIIngresosGastos" AS
SELECT o."IDObra", o."NObra", o."DescObra", o."FechaInicio", o."Estado",
       coalesce((SELECT sum(l."ImpVentaA") FROM "tbObraPromoLocal" l WHERE l."IDObra" = o."IDObra" AND coalesce(l."Vendido", false)), 0) AS "ImpContratadoA",
       coalesce((SELECT sum(v."ImpVencimientoA") FROM "tbObraPromoLocalVencimiento" v WHERE v."IDObra" = o."IDObra" AND coalesce(v."Facturado", false)), 0) AS "ImpFacturadoA",
       coalesce(o."ImpPrevA", 0) AS "ImpGastosPrevA", coalesce(o."ImpRealA", 0) AS "ImpGastosRealA"
  FROM "tbObraCabecera" o
 WHERE o."TipoMnto" = 2;

-- The buyers of the units (their contracting parties).
CREATE OR REPLACE VIEW "vObraPromoCIVentasContratante" AS
SELECT lc."IDLocalClienteComprador", lc."IDLocal", l."IDObra", o."NObra", l."DescLocal", l."Edificio", l."Piso", l."Letra",
       lc."IDCliente", lc."IDComprador", cc."DescComprador", cc."DniContacto", cc."Telefono", cc."Direccion", cc."Poblacion",
       cc."EstadoCivil", cc."Regimen", lc."Marca", lc."OrdenContrato"
  FROM "tbObraPromoLocalClienteComprador" lc
  LEFT JOIN "tbObraPromoClienteComprador" cc ON cc."IDComprador" = lc."IDComprador"
  LEFT JOIN "tbObraPromoLocal" l ON l."IDLocal" = lc."IDLocal"
  LEFT JOIN "tbObraCabecera" o ON o."IDObra" = l."IDObra";

-- The promotion screen, its unit models and its units.
CREATE OR REPLACE VIEW "frmMntoObraPromo" AS
SELECT o.* FROM "tbObraCabecera" o;
CREATE OR REPLACE VIEW "vObraPromoMntoObraPromoLocalesModelo" AS
SELECT t.* FROM "tbObraPromoTipoLocal" t;
CREATE OR REPLACE VIEW "vObraPromoMntoObraPromoLocalesVendidos" AS
SELECT l.*, c."DescCliente" FROM "tbObraPromoLocal" l LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = l."IDCliente";

-- The unit model screen, its cadences and the model due dates they generate.
CREATE OR REPLACE VIEW "vObraPromoMntoFichaModelo" AS
SELECT t.*, o."NObra", o."DescObra" FROM "tbObraPromoTipoLocal" t LEFT JOIN "tbObraCabecera" o ON o."IDObra" = t."IDObra";
CREATE OR REPLACE VIEW "vObraPromoMntoFichaModeloCadenciasVtos" AS
SELECT tv.*, cv."DescClaseVencimiento", cv."TipoVencimiento"
  FROM "tbObraPromoTipoVencimiento" tv LEFT JOIN "tbObraPromoClaseVencimiento" cv ON cv."IDPromoClaseVencimiento" = tv."IDPromoClaseVencimiento";
CREATE OR REPLACE VIEW "vObraPromoMntoFichaModeloVtos" AS
SELECT v.* FROM "tbObraPromoTipoLocalVencimiento" v;

-- The unit's sale card, its cadences, due dates, buyers, works and tasks.
CREATE OR REPLACE VIEW "vObraPromoMntoFichaVenta" AS
SELECT l.*, o."NObra", o."DescObra" FROM "tbObraPromoLocal" l LEFT JOIN "tbObraCabecera" o ON o."IDObra" = l."IDObra";
CREATE OR REPLACE VIEW "vObraPromoFrmGenerarVtos" AS
SELECT pv.*, cv."DescClaseVencimiento"
  FROM "tbObraPromoVencimiento" pv LEFT JOIN "tbObraPromoClaseVencimiento" cv ON cv."IDPromoClaseVencimiento" = pv."IDPromoClaseVencimiento";
CREATE OR REPLACE VIEW "vObraPromoMntoFichaVentaVtos" AS
SELECT v.* FROM "tbObraPromoLocalVencimiento" v;
CREATE OR REPLACE VIEW "vObraPromoMntoFichaVentaContratantes" AS
SELECT lc.*, cc."DescComprador", cc."DniContacto", cc."Telefono"
  FROM "tbObraPromoLocalClienteComprador" lc LEFT JOIN "tbObraPromoClienteComprador" cc ON cc."IDComprador" = lc."IDComprador";
CREATE OR REPLACE VIEW "vObraPromoMntoFichaVentaTrabajos" AS
SELECT t.*, lt."IDLocal" FROM "tbObraTrabajo" t JOIN "tbObraPromoLocalTrabajos" lt ON lt."IDTrabajo" = t."IDTrabajo";
CREATE OR REPLACE VIEW "vObraPromoMntoFichaVentaTareas" AS
SELECT ta.* FROM "tbObraTarea" ta;
