-- 005 Bodega: the deposits' query (BdgCIDepositos) and the winery's closings (BdgCICierreBodega, 064
-- BdgCierreBodegaCabecera). A closing ("Cierre de Bodega") archives under its date and description each wine the
-- deposits hold then, one row a deposit's wine, with its quantity (OcupacionUDArt: the deposit's quantity, as no
-- factor between the deposit's unit and the item's is kept); "Borrar Cierre" deletes the rows of a date.
-- The date comes first: the closings' screen lists the closings' dates in a combo of this entity (cbxFechaCierreBodega,
-- no value field set), whose value is its data's first column, and filters the rows on that date.
CREATE TABLE IF NOT EXISTS "tbBdgCierreBodegaCabecera" (
    "FechaCierreBodega" timestamp NOT NULL,
    "IDCierreBodega" uuid NOT NULL PRIMARY KEY,
    "DescCierreBodega" varchar(100),
    "IDDeposito" varchar(10),
    "IDNave" varchar(10),
    "TipoDeposito" integer DEFAULT 0,
    "IDVino" uuid,
    "IDArticulo" varchar(25),
    "Lote" varchar(25),
    "NOperacion" varchar(25),
    "IDEstadoVino" varchar(10),
    "OcupacionUDArt" numeric(23,8) DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The deposits' query: each deposit with each wine it holds (Ocupacion, the wine's quantity in it; 0 and no wine
-- for an empty deposit), the wine's item and its characteristics, its operation, state and last analysis.
CREATE OR REPLACE VIEW "frmBdgCIDepositos" AS
    SELECT d."IDDeposito", d."DescDeposito", coalesce(d."TipoDeposito", 0) AS "TipoDeposito", d."IDNave", n."DescNave",
           d."Capacidad", coalesce(dv."Cantidad", 0) AS "Ocupacion", v."IDVino", v."IDArticulo", a."DescArticulo", v."Lote",
           v."NOperacion", v."IDEstadoVino", e."DescEstadoVino",
           (SELECT va."NVinoAnalisis" FROM "tbBdgVinoAnalisis" va WHERE va."IDVino" = v."IDVino"
             ORDER BY va."Fecha" DESC LIMIT 1) AS "UltimoAnalisis",
           a."IDTipo" AS "IdTipo", a."IDFamilia" AS "IdFamilia", a."IDSubfamilia" AS "IdSubFamilia", a."IDEstado", a."Activo",
           a."IDAnada", a."IDColorVino", a."IDMarcaComercial", a."IDCategoriaVino", a."IDFormato", a."IDEmpresa"
      FROM "tbBdgDeposito" d
      LEFT JOIN "tbBdgNave" n ON n."IDNave" = d."IDNave"
      LEFT JOIN "tbBdgDepositoVino" dv ON dv."IDDeposito" = d."IDDeposito"
      LEFT JOIN "tbBdgVino" v ON v."IDVino" = dv."IDVino"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = v."IDArticulo"
      LEFT JOIN "tbBdgEstadoVino" e ON e."IDEstadoVino" = v."IDEstadoVino";

-- The closings' query: each archived row with its deposit's and building's names and its item's characteristics.
CREATE OR REPLACE VIEW "frmBdgCICierreBodega" AS
    SELECT c."IDCierreBodega", c."FechaCierreBodega", c."DescCierreBodega", c."IDDeposito", d."DescDeposito",
           c."IDNave", n."DescNave", c."TipoDeposito", c."OcupacionUDArt", c."IDVino", c."IDArticulo", a."DescArticulo",
           c."Lote", c."NOperacion", c."IDEstadoVino", e."DescEstadoVino",
           a."IDTipo" AS "IdTipo", a."IDFamilia" AS "IdFamilia", a."IDSubfamilia" AS "IdSubFamilia", a."IDEstado", a."Activo",
           a."IDAnada", a."IDColorVino", a."IDMarcaComercial", a."IDCategoriaVino", a."IDFormato", a."IDEmpresa"
      FROM "tbBdgCierreBodegaCabecera" c
      LEFT JOIN "tbBdgDeposito" d ON d."IDDeposito" = c."IDDeposito"
      LEFT JOIN "tbBdgNave" n ON n."IDNave" = c."IDNave"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = c."IDArticulo"
      LEFT JOIN "tbBdgEstadoVino" e ON e."IDEstadoVino" = c."IDEstadoVino";
