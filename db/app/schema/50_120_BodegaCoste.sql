-- 120 BodegaCoste: the winery's cost history (064 BdgHistoricoCosteArticulo*) and its four queries
-- (BdgCIHistoricoCosteArticulo, ...PorConcepto, ...Vino, ...VinoPorConcepto). The cost calculation
-- writes, each time it runs (FechaCalculo), an item's cost by concept and a wine's (its lot in its
-- deposit) with its breakdown by the kind of cost (centres, purchases, making, stay, initial,
-- labour, materials, grapes, sundry), each line under a cost concept.

-- The wine attributes of an item (the winery's items; 136 imports them from Excel).
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDAnada" varchar(10);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDColorVino" varchar(10);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDMarcaComercial" varchar(10);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDCategoriaVino" varchar(10);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDFormato" varchar(10);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDEmpresa" varchar(10);

CREATE TABLE IF NOT EXISTS "tbBdgMaestroConceptoCoste" (
    "IDConceptoCoste" varchar(10) NOT NULL PRIMARY KEY,
    "DescConceptoCoste" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgHistoricoCosteArticulo" (
    "IDCosteArticulo" uuid NOT NULL PRIMARY KEY,
    "IDArticulo" varchar(25),
    "FechaCalculo" timestamp,
    "IDConceptoCoste" varchar(10),
    "Cantidad" numeric(23,8) DEFAULT 0,
    "CosteUnitario" numeric(23,8) DEFAULT 0,
    "CosteTotal" numeric(23,8) DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgHistoricoCosteArticuloVino" (
    "IDCosteArticuloVino" uuid NOT NULL PRIMARY KEY,
    "FechaCalculo" timestamp,
    "IDVino" uuid,
    "IDArticulo" varchar(25),
    "Lote" varchar(25),
    "IDDeposito" varchar(10),
    "TipoDeposito" integer,
    "IDNave" varchar(10),
    "IDAlmacen" varchar(10),
    "Cantidad" numeric(23,8) DEFAULT 0,
    "CosteUnitario" numeric(23,8) DEFAULT 0,
    "CosteTotal" numeric(23,8) DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgHistoricoCosteArticuloVinoCentro" (
    "IDCosteArticuloVinoCentro" uuid NOT NULL PRIMARY KEY,
    "IDCosteArticuloVino" uuid NOT NULL,
    "IDConceptoCoste" varchar(10),
    "Coste" numeric(23,8) DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgHistoricoCosteArticuloVinoCompra" (
    "IDCosteArticuloVinoCompra" uuid NOT NULL PRIMARY KEY,
    "IDCosteArticuloVino" uuid NOT NULL,
    "IDConceptoCoste" varchar(10),
    "Coste" numeric(23,8) DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgHistoricoCosteArticuloVinoElaboracion" (
    "IDCosteArticuloVinoElaboracion" uuid NOT NULL PRIMARY KEY,
    "IDCosteArticuloVino" uuid NOT NULL,
    "IDConceptoCoste" varchar(10),
    "Coste" numeric(23,8) DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgHistoricoCosteArticuloVinoEstancia" (
    "IDCosteArticuloVinoEstancia" uuid NOT NULL PRIMARY KEY,
    "IDCosteArticuloVino" uuid NOT NULL,
    "IDConceptoCoste" varchar(10),
    "Coste" numeric(23,8) DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgHistoricoCosteArticuloVinoInicial" (
    "IDCosteArticuloVinoInicial" uuid NOT NULL PRIMARY KEY,
    "IDCosteArticuloVino" uuid NOT NULL,
    "IDConceptoCoste" varchar(10),
    "Coste" numeric(23,8) DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgHistoricoCosteArticuloVinoMOD" (
    "IDCosteArticuloVinoMOD" uuid NOT NULL PRIMARY KEY,
    "IDCosteArticuloVino" uuid NOT NULL,
    "IDConceptoCoste" varchar(10),
    "Coste" numeric(23,8) DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgHistoricoCosteArticuloVinoMaterial" (
    "IDCosteArticuloVinoMaterial" uuid NOT NULL PRIMARY KEY,
    "IDCosteArticuloVino" uuid NOT NULL,
    "IDConceptoCoste" varchar(10),
    "Coste" numeric(23,8) DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgHistoricoCosteArticuloVinoUva" (
    "IDCosteArticuloVinoUva" uuid NOT NULL PRIMARY KEY,
    "IDCosteArticuloVino" uuid NOT NULL,
    "IDConceptoCoste" varchar(10),
    "Coste" numeric(23,8) DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbBdgHistoricoCosteArticuloVinoVarios" (
    "IDCosteArticuloVinoVarios" uuid NOT NULL PRIMARY KEY,
    "IDCosteArticuloVino" uuid NOT NULL,
    "IDConceptoCoste" varchar(10),
    "Coste" numeric(23,8) DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- An item's cost by concept, with the item's attributes the queries filter on.
CREATE OR REPLACE VIEW "frmBdgCIHistoricoCosteArticulo" AS
    SELECT h."IDCosteArticulo", h."FechaCalculo", h."IDArticulo" AS "IDArticuloVino", a."DescArticulo", a."IDTipo", a."IDFamilia", a."IDSubfamilia", a."IDEstado", a."Activo",
           a."IDAnada", a."IDColorVino", a."IDMarcaComercial", a."IDCategoriaVino", a."IDFormato", a."IDEmpresa",
           h."IDConceptoCoste", c."DescConceptoCoste", h."Cantidad", h."CosteUnitario", h."CosteTotal"
      FROM "tbBdgHistoricoCosteArticulo" h
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = h."IDArticulo"
      LEFT JOIN "tbBdgMaestroConceptoCoste" c ON c."IDConceptoCoste" = h."IDConceptoCoste";
CREATE OR REPLACE VIEW "frmBdgCIHistoricoCosteArticuloPorConcepto" AS
    SELECT v.* FROM "frmBdgCIHistoricoCosteArticulo" v;

-- A wine's cost (its lot in its deposit) at each calculation.
CREATE OR REPLACE VIEW "frmBdgCIHistoricoCosteArticuloVino" AS
    SELECT h."IDCosteArticuloVino" AS "IDCosteArticulo", h."IDCosteArticuloVino", h."FechaCalculo", h."IDVino",
           h."IDArticulo" AS "IDArticuloVino", a."DescArticulo", a."IDTipo", a."IDFamilia", a."IDSubfamilia", a."IDEstado", a."Activo",
           a."IDAnada", a."IDColorVino", a."IDMarcaComercial", a."IDCategoriaVino", a."IDFormato", a."IDEmpresa",
           h."Lote", h."IDDeposito", h."TipoDeposito", h."IDNave", h."IDAlmacen", h."Cantidad", h."CosteUnitario", h."CosteTotal"
      FROM "tbBdgHistoricoCosteArticuloVino" h
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = h."IDArticulo";

-- A wine's cost broken down by kind and concept.
CREATE OR REPLACE VIEW "frmBdgCIHistoricoCosteArticuloVinoPorConcepto" AS
    SELECT d."IDCosteArticuloVinoCentro" AS "IDCosteArticulo", 'Centro' AS "TipoCoste", d."IDConceptoCoste", c."DescConceptoCoste", d."Coste",
           v."IDCosteArticuloVino", v."FechaCalculo", v."IDVino", v."IDArticuloVino", v."DescArticulo", v."IDTipo", v."IDFamilia", v."IDSubfamilia",
           v."IDEstado", v."Activo", v."IDAnada", v."IDColorVino", v."IDMarcaComercial", v."IDCategoriaVino", v."IDFormato", v."IDEmpresa",
           v."Lote", v."IDDeposito", v."TipoDeposito", v."IDNave", v."IDAlmacen", v."Cantidad",
           CASE WHEN coalesce(v."Cantidad", 0) = 0 THEN 0 ELSE d."Coste" / v."Cantidad" END AS "CosteUnitario"
      FROM "tbBdgHistoricoCosteArticuloVinoCentro" d
      JOIN "frmBdgCIHistoricoCosteArticuloVino" v ON v."IDCosteArticuloVino" = d."IDCosteArticuloVino"
      LEFT JOIN "tbBdgMaestroConceptoCoste" c ON c."IDConceptoCoste" = d."IDConceptoCoste"
    UNION ALL
    SELECT d."IDCosteArticuloVinoCompra" AS "IDCosteArticulo", 'Compra' AS "TipoCoste", d."IDConceptoCoste", c."DescConceptoCoste", d."Coste",
           v."IDCosteArticuloVino", v."FechaCalculo", v."IDVino", v."IDArticuloVino", v."DescArticulo", v."IDTipo", v."IDFamilia", v."IDSubfamilia",
           v."IDEstado", v."Activo", v."IDAnada", v."IDColorVino", v."IDMarcaComercial", v."IDCategoriaVino", v."IDFormato", v."IDEmpresa",
           v."Lote", v."IDDeposito", v."TipoDeposito", v."IDNave", v."IDAlmacen", v."Cantidad",
           CASE WHEN coalesce(v."Cantidad", 0) = 0 THEN 0 ELSE d."Coste" / v."Cantidad" END AS "CosteUnitario"
      FROM "tbBdgHistoricoCosteArticuloVinoCompra" d
      JOIN "frmBdgCIHistoricoCosteArticuloVino" v ON v."IDCosteArticuloVino" = d."IDCosteArticuloVino"
      LEFT JOIN "tbBdgMaestroConceptoCoste" c ON c."IDConceptoCoste" = d."IDConceptoCoste"
    UNION ALL
    SELECT d."IDCosteArticuloVinoElaboracion" AS "IDCosteArticulo", 'Elaboracion' AS "TipoCoste", d."IDConceptoCoste", c."DescConceptoCoste", d."Coste",
           v."IDCosteArticuloVino", v."FechaCalculo", v."IDVino", v."IDArticuloVino", v."DescArticulo", v."IDTipo", v."IDFamilia", v."IDSubfamilia",
           v."IDEstado", v."Activo", v."IDAnada", v."IDColorVino", v."IDMarcaComercial", v."IDCategoriaVino", v."IDFormato", v."IDEmpresa",
           v."Lote", v."IDDeposito", v."TipoDeposito", v."IDNave", v."IDAlmacen", v."Cantidad",
           CASE WHEN coalesce(v."Cantidad", 0) = 0 THEN 0 ELSE d."Coste" / v."Cantidad" END AS "CosteUnitario"
      FROM "tbBdgHistoricoCosteArticuloVinoElaboracion" d
      JOIN "frmBdgCIHistoricoCosteArticuloVino" v ON v."IDCosteArticuloVino" = d."IDCosteArticuloVino"
      LEFT JOIN "tbBdgMaestroConceptoCoste" c ON c."IDConceptoCoste" = d."IDConceptoCoste"
    UNION ALL
    SELECT d."IDCosteArticuloVinoEstancia" AS "IDCosteArticulo", 'Estancia' AS "TipoCoste", d."IDConceptoCoste", c."DescConceptoCoste", d."Coste",
           v."IDCosteArticuloVino", v."FechaCalculo", v."IDVino", v."IDArticuloVino", v."DescArticulo", v."IDTipo", v."IDFamilia", v."IDSubfamilia",
           v."IDEstado", v."Activo", v."IDAnada", v."IDColorVino", v."IDMarcaComercial", v."IDCategoriaVino", v."IDFormato", v."IDEmpresa",
           v."Lote", v."IDDeposito", v."TipoDeposito", v."IDNave", v."IDAlmacen", v."Cantidad",
           CASE WHEN coalesce(v."Cantidad", 0) = 0 THEN 0 ELSE d."Coste" / v."Cantidad" END AS "CosteUnitario"
      FROM "tbBdgHistoricoCosteArticuloVinoEstancia" d
      JOIN "frmBdgCIHistoricoCosteArticuloVino" v ON v."IDCosteArticuloVino" = d."IDCosteArticuloVino"
      LEFT JOIN "tbBdgMaestroConceptoCoste" c ON c."IDConceptoCoste" = d."IDConceptoCoste"
    UNION ALL
    SELECT d."IDCosteArticuloVinoInicial" AS "IDCosteArticulo", 'Inicial' AS "TipoCoste", d."IDConceptoCoste", c."DescConceptoCoste", d."Coste",
           v."IDCosteArticuloVino", v."FechaCalculo", v."IDVino", v."IDArticuloVino", v."DescArticulo", v."IDTipo", v."IDFamilia", v."IDSubfamilia",
           v."IDEstado", v."Activo", v."IDAnada", v."IDColorVino", v."IDMarcaComercial", v."IDCategoriaVino", v."IDFormato", v."IDEmpresa",
           v."Lote", v."IDDeposito", v."TipoDeposito", v."IDNave", v."IDAlmacen", v."Cantidad",
           CASE WHEN coalesce(v."Cantidad", 0) = 0 THEN 0 ELSE d."Coste" / v."Cantidad" END AS "CosteUnitario"
      FROM "tbBdgHistoricoCosteArticuloVinoInicial" d
      JOIN "frmBdgCIHistoricoCosteArticuloVino" v ON v."IDCosteArticuloVino" = d."IDCosteArticuloVino"
      LEFT JOIN "tbBdgMaestroConceptoCoste" c ON c."IDConceptoCoste" = d."IDConceptoCoste"
    UNION ALL
    SELECT d."IDCosteArticuloVinoMOD" AS "IDCosteArticulo", 'MOD' AS "TipoCoste", d."IDConceptoCoste", c."DescConceptoCoste", d."Coste",
           v."IDCosteArticuloVino", v."FechaCalculo", v."IDVino", v."IDArticuloVino", v."DescArticulo", v."IDTipo", v."IDFamilia", v."IDSubfamilia",
           v."IDEstado", v."Activo", v."IDAnada", v."IDColorVino", v."IDMarcaComercial", v."IDCategoriaVino", v."IDFormato", v."IDEmpresa",
           v."Lote", v."IDDeposito", v."TipoDeposito", v."IDNave", v."IDAlmacen", v."Cantidad",
           CASE WHEN coalesce(v."Cantidad", 0) = 0 THEN 0 ELSE d."Coste" / v."Cantidad" END AS "CosteUnitario"
      FROM "tbBdgHistoricoCosteArticuloVinoMOD" d
      JOIN "frmBdgCIHistoricoCosteArticuloVino" v ON v."IDCosteArticuloVino" = d."IDCosteArticuloVino"
      LEFT JOIN "tbBdgMaestroConceptoCoste" c ON c."IDConceptoCoste" = d."IDConceptoCoste"
    UNION ALL
    SELECT d."IDCosteArticuloVinoMaterial" AS "IDCosteArticulo", 'Material' AS "TipoCoste", d."IDConceptoCoste", c."DescConceptoCoste", d."Coste",
           v."IDCosteArticuloVino", v."FechaCalculo", v."IDVino", v."IDArticuloVino", v."DescArticulo", v."IDTipo", v."IDFamilia", v."IDSubfamilia",
           v."IDEstado", v."Activo", v."IDAnada", v."IDColorVino", v."IDMarcaComercial", v."IDCategoriaVino", v."IDFormato", v."IDEmpresa",
           v."Lote", v."IDDeposito", v."TipoDeposito", v."IDNave", v."IDAlmacen", v."Cantidad",
           CASE WHEN coalesce(v."Cantidad", 0) = 0 THEN 0 ELSE d."Coste" / v."Cantidad" END AS "CosteUnitario"
      FROM "tbBdgHistoricoCosteArticuloVinoMaterial" d
      JOIN "frmBdgCIHistoricoCosteArticuloVino" v ON v."IDCosteArticuloVino" = d."IDCosteArticuloVino"
      LEFT JOIN "tbBdgMaestroConceptoCoste" c ON c."IDConceptoCoste" = d."IDConceptoCoste"
    UNION ALL
    SELECT d."IDCosteArticuloVinoUva" AS "IDCosteArticulo", 'Uva' AS "TipoCoste", d."IDConceptoCoste", c."DescConceptoCoste", d."Coste",
           v."IDCosteArticuloVino", v."FechaCalculo", v."IDVino", v."IDArticuloVino", v."DescArticulo", v."IDTipo", v."IDFamilia", v."IDSubfamilia",
           v."IDEstado", v."Activo", v."IDAnada", v."IDColorVino", v."IDMarcaComercial", v."IDCategoriaVino", v."IDFormato", v."IDEmpresa",
           v."Lote", v."IDDeposito", v."TipoDeposito", v."IDNave", v."IDAlmacen", v."Cantidad",
           CASE WHEN coalesce(v."Cantidad", 0) = 0 THEN 0 ELSE d."Coste" / v."Cantidad" END AS "CosteUnitario"
      FROM "tbBdgHistoricoCosteArticuloVinoUva" d
      JOIN "frmBdgCIHistoricoCosteArticuloVino" v ON v."IDCosteArticuloVino" = d."IDCosteArticuloVino"
      LEFT JOIN "tbBdgMaestroConceptoCoste" c ON c."IDConceptoCoste" = d."IDConceptoCoste"
    UNION ALL
    SELECT d."IDCosteArticuloVinoVarios" AS "IDCosteArticulo", 'Varios' AS "TipoCoste", d."IDConceptoCoste", c."DescConceptoCoste", d."Coste",
           v."IDCosteArticuloVino", v."FechaCalculo", v."IDVino", v."IDArticuloVino", v."DescArticulo", v."IDTipo", v."IDFamilia", v."IDSubfamilia",
           v."IDEstado", v."Activo", v."IDAnada", v."IDColorVino", v."IDMarcaComercial", v."IDCategoriaVino", v."IDFormato", v."IDEmpresa",
           v."Lote", v."IDDeposito", v."TipoDeposito", v."IDNave", v."IDAlmacen", v."Cantidad",
           CASE WHEN coalesce(v."Cantidad", 0) = 0 THEN 0 ELSE d."Coste" / v."Cantidad" END AS "CosteUnitario"
      FROM "tbBdgHistoricoCosteArticuloVinoVarios" d
      JOIN "frmBdgCIHistoricoCosteArticuloVino" v ON v."IDCosteArticuloVino" = d."IDCosteArticuloVino"
      LEFT JOIN "tbBdgMaestroConceptoCoste" c ON c."IDConceptoCoste" = d."IDConceptoCoste";

-- The buildings and deposits the wine queries filter by (064 BdgNave, BdgDeposito).
CREATE TABLE IF NOT EXISTS "tbBdgNave" (
    "IDNave" varchar(10) NOT NULL PRIMARY KEY,
    "DescNave" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbBdgDeposito" (
    "IDDeposito" varchar(10) NOT NULL PRIMARY KEY,
    "DescDeposito" varchar(100),
    "TipoDeposito" integer DEFAULT 0,
    "IDNave" varchar(10),
    "Capacidad" numeric(23,8) DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
