-- 059 Tarifa: sales tariffs (entities Tarifa, TarifaArticulo, TarifaArticuloLinea, 077 Negocio;
-- tables in 50_196_Comercial.sql) as MntoTarifa keeps them: prices with VAT (PVP; TarifaPVP: the
-- tariff is kept with VAT), maximum priority, state (entity TarifaEstado), the tariff and counter it
-- came from, the date of an article's last change; the tariffs in course in their order (entity
-- TarifaOrden, MntoTarifaCurso); customers' tariffs (FrmTarifasCliente).
-- The tariffs, their articles and scales and the customers' tariffs, as 50_196_Comercial.sql declares
-- them (whichever loads first creates them).
CREATE TABLE IF NOT EXISTS "tbMaestroTarifa" (
    "IDTarifa" varchar(10) NOT NULL PRIMARY KEY,
    "DescTarifa" varchar(100),
    "IDMoneda" varchar(10),
    "FechaDesde" timestamp,
    "FechaHasta" timestamp,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbTarifaArticulo" (
    "IDTarifa" varchar(10) NOT NULL,
    "IDArticulo" varchar(25) NOT NULL,
    "Precio" double precision DEFAULT 0,
    "UDValoracion" double precision DEFAULT 1,
    "Dto1" double precision DEFAULT 0,
    "Dto2" double precision DEFAULT 0,
    "Dto3" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDTarifa", "IDArticulo")
);

CREATE TABLE IF NOT EXISTS "tbTarifaArticuloLinea" (
    "IDTarifa" varchar(10) NOT NULL,
    "IDArticulo" varchar(25) NOT NULL,
    "QDesde" double precision NOT NULL,
    "Precio" double precision DEFAULT 0,
    "Dto1" double precision DEFAULT 0,
    "Dto2" double precision DEFAULT 0,
    "Dto3" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDTarifa", "IDArticulo", "QDesde")
);

CREATE TABLE IF NOT EXISTS "tbClienteTarifa" (
    "IDCliente" varchar(25) NOT NULL,
    "IDTarifa" varchar(10) NOT NULL,
    "Orden" integer DEFAULT 0,
    "IDLineaOfertaDetalle" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50),
    PRIMARY KEY ("IDCliente", "IDTarifa")
);

ALTER TABLE "tbMaestroTarifa" ADD COLUMN IF NOT EXISTS "TarifaPVP" boolean DEFAULT false;
ALTER TABLE "tbMaestroTarifa" ADD COLUMN IF NOT EXISTS "MaxPrioridad" boolean DEFAULT false;
ALTER TABLE "tbMaestroTarifa" ADD COLUMN IF NOT EXISTS "IDEstado" varchar(10);
ALTER TABLE "tbMaestroTarifa" ADD COLUMN IF NOT EXISTS "IDTarifaOrigen" varchar(10);
ALTER TABLE "tbMaestroTarifa" ADD COLUMN IF NOT EXISTS "IDContador" varchar(10);
ALTER TABLE "tbTarifaArticulo" ADD COLUMN IF NOT EXISTS "PVP" double precision DEFAULT 0;
ALTER TABLE "tbTarifaArticulo" ADD COLUMN IF NOT EXISTS "FechaUltimaActualizacion" timestamp;
ALTER TABLE "tbTarifaArticuloLinea" ADD COLUMN IF NOT EXISTS "PVP" double precision DEFAULT 0;
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDZona" varchar(10);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDMercado" varchar(10);

CREATE TABLE "tbMaestroTarifaEstado" (
    "IDEstado" varchar(10) NOT NULL PRIMARY KEY,
    "DescEstado" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbTarifaOrden" (
    "IDTarifa" varchar(10) NOT NULL PRIMARY KEY,
    "Orden" integer,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The articles of the tariff shown, with what the screen filters and prices them by: the
-- article's description, type, family, subfamily, activity and VAT (Factor, its percentage).
CREATE VIEW "VFrmMntoTarifaTarifaArticulos" AS
    SELECT ta."IDTarifa", ta."IDArticulo", a."DescArticulo", ta."Precio", ta."PVP", ta."Dto1", ta."Dto2", ta."Dto3",
           ta."UDValoracion" AS "UdValoracion", a."IDTipoIva" AS "IdTipoIva", COALESCE(i."Factor", 0) AS "Factor",
           ta."FechaUltimaActualizacion", a."IDTipo", a."IDFamilia", a."IDSubfamilia" AS "IDSubFamilia", a."Activo",
           ta."FechaCreacionAudi", ta."FechaModificacionAudi", ta."UsuarioAudi"
    FROM "tbTarifaArticulo" ta
    JOIN "tbMaestroArticulo" a ON a."IDArticulo" = ta."IDArticulo"
    LEFT JOIN "tbMaestroTipoIva" i ON i."IDTipoIva" = a."IDTipoIva";

-- The quantity scales of the article selected.
CREATE VIEW "VFrmMntoTarifaArticuloLinea" AS
    SELECT "IDTarifa", "IDArticulo", "QDesde", "Precio", "PVP", "Dto1", "Dto2", "Dto3",
           "FechaCreacionAudi", "FechaModificacionAudi", "UsuarioAudi"
    FROM "tbTarifaArticuloLinea";

-- The tariffs in course, in their order.
CREATE VIEW "vFrmMntoTarifaCurso" AS
    SELECT o."IDTarifa", t."DescTarifa", o."Orden", t."FechaDesde", t."FechaHasta",
           o."FechaCreacionAudi", o."FechaModificacionAudi", o."UsuarioAudi"
    FROM "tbTarifaOrden" o
    LEFT JOIN "tbMaestroTarifa" t ON t."IDTarifa" = o."IDTarifa";

-- The customers a tariff can be given to.
CREATE VIEW "vFrmAñadirTarifaCliente" AS
    SELECT "IDCliente", "DescCliente", "IDPais", "IDZona", "IDMercado"
    FROM "tbMaestroCliente";

-- The customers' tariffs; ID names the row (customer and tariff).
CREATE VIEW "vFrmModificarClienteTarifa" AS
    SELECT ct."IDCliente" || '|' || ct."IDTarifa" AS "ID", ct."IDCliente", c."DescCliente", ct."IDTarifa", t."DescTarifa", ct."Orden"
    FROM "tbClienteTarifa" ct
    LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = ct."IDCliente"
    LEFT JOIN "tbMaestroTarifa" t ON t."IDTarifa" = ct."IDTarifa";
