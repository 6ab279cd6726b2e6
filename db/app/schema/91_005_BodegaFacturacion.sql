-- 005 BdgFacturacion: the growers' invoicing of a harvest's payment term (064 BdgProveedorVto).
-- "Calcular Importes" prices the kilos each supplier delivered in the harvest's intakes (a row per
-- supplier and grape type, tbBdgProveedorVto; a row per intake, tbBdgEntradaVto); "Crear Facturas"
-- makes a purchase invoice per supplier, due on the term's date. Its split rows (frmDesgloseVto) hand
-- part of a supplier's kilos to others (IDProveedorGrupo: the supplier split); tbBdgFraDesglose
-- (frmFraDesglose) gives a share of a supplier's kilos to another supplier in every calculation.
CREATE TABLE IF NOT EXISTS "tbBdgProveedorVto" (
    "IDVendimiaVto" integer NOT NULL,
    "IDProveedor" varchar(25) NOT NULL,
    "TipoVariedad" integer NOT NULL DEFAULT 0,
    "IDProveedorGrupo" varchar(25),
    "Vendimia" integer,
    "Fecha" timestamp,
    "KilosFra" numeric(23,8) DEFAULT 0,
    "PrecioFra" numeric(23,8) DEFAULT 0,
    "ImporteFra" numeric(23,8) DEFAULT 0,
    "Desglosado" boolean DEFAULT false,
    "IDFactura" integer,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDVendimiaVto", "IDProveedor", "TipoVariedad")
);
CREATE TABLE IF NOT EXISTS "tbBdgEntradaVto" (
    "IDVendimiaVto" integer NOT NULL,
    "IDEntrada" integer NOT NULL,
    "IDProveedor" varchar(25) NOT NULL,
    "TipoVariedad" integer NOT NULL DEFAULT 0,
    "Kilos" numeric(23,8) DEFAULT 0,
    "Precio" numeric(23,8) DEFAULT 0,
    "Importe" numeric(23,8) DEFAULT 0,
    "IDLineaFactura" integer,
    PRIMARY KEY ("IDVendimiaVto", "IDEntrada", "IDProveedor", "TipoVariedad")
);
CREATE TABLE IF NOT EXISTS "tbBdgFraDesglose" (
    "IDProveedor" varchar(25) NOT NULL,
    "TipoVariedad" integer NOT NULL DEFAULT 0,
    "IDProveedorFra" varchar(25) NOT NULL,
    "Porcentaje" numeric(23,8) DEFAULT 0,
    "FechaCreacionAudi" timestamp, "FechaModificacionAudi" timestamp, "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDProveedor", "TipoVariedad", "IDProveedorFra")
);

-- The kilos each supplier delivered in an intake: its billing lines where the intake's billing is
-- managed by hand, else its growers' lines (the grower's supplier), with the intake's grade.
CREATE OR REPLACE VIEW "vBdgFacturacionEntrada" AS
SELECT e."IDEntrada", e."Vendimia", l."IDProveedor", l."TipoVariedad", e."Neto" * l."Porcentaje" / 100 AS "Kilos",
       e."gradoteorico" AS "Grado"
FROM "tbBdgEntradaFacturacion" l JOIN "tbBdgEntrada" e ON e."IDEntrada" = l."IDEntrada"
WHERE e."GestionManualFacturacion"
UNION ALL
SELECT e."IDEntrada", e."Vendimia", c."IDProveedor", l."TipoVariedad", e."Neto" * l."Porcentaje" / 100 AS "Kilos",
       e."gradoteorico" AS "Grado"
FROM "tbBdgEntradaCartillista" l JOIN "tbBdgEntrada" e ON e."IDEntrada" = l."IDEntrada"
LEFT JOIN "tbBdgCartillista" c ON c."IDCartillista" = l."IDCartillista"
WHERE NOT COALESCE(e."GestionManualFacturacion", false);

-- The growers of the latest harvest's intakes with no supplier, whom the calculation refuses.
CREATE OR REPLACE VIEW "NegBdgFacturacion" AS
SELECT DISTINCT l."IDCartillista", c."IDProveedor"
FROM "tbBdgEntradaCartillista" l JOIN "tbBdgEntrada" e ON e."IDEntrada" = l."IDEntrada"
LEFT JOIN "tbBdgCartillista" c ON c."IDCartillista" = l."IDCartillista"
WHERE NOT COALESCE(e."GestionManualFacturacion", false)
  AND e."Vendimia" = (SELECT MAX("Vendimia") FROM "tbBdgVendimia");

CREATE OR REPLACE VIEW "frmBdgFacturacion" AS
SELECT v.*, p."DescProveedor", p."IDMercado"
FROM "tbBdgProveedorVto" v LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = v."IDProveedor";

CREATE OR REPLACE VIEW "frmBdgFacturacionDetalleEntradas" AS
SELECT ev.*, e."NEntrada", e."Fecha", e."IDVariedad", va."DescVariedad", e."IDCartillista", e."IDProveedorFra",
       p."DescProveedor", e."gradoteorico" AS "Grado"
FROM "tbBdgEntradaVto" ev JOIN "tbBdgEntrada" e ON e."IDEntrada" = ev."IDEntrada"
LEFT JOIN "tbBdgVariedad" va ON va."IDVariedad" = e."IDVariedad"
LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = ev."IDProveedor";

CREATE OR REPLACE VIEW "frmBdgFraDesglose" AS
SELECT d.*, p."DescProveedor", pf."DescProveedor" AS "DescProveedorFra"
FROM "tbBdgFraDesglose" d
LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = d."IDProveedor"
LEFT JOIN "tbMaestroProveedor" pf ON pf."IDProveedor" = d."IDProveedorFra";
