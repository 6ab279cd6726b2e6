-- 005 Bodega: the planned operations' query (BdgCIOperacionesPlan): one row for each origin line and
-- destination line of a planned operation, with the deposits' warehouse, kind and occupancy and the items'
-- type and family on each side. A plan with no origin or no destination line still shows, with that side empty.
CREATE OR REPLACE VIEW "frmBdgCIOperacionesPlan" AS
    SELECT p."NOperacionPlan", p."IDTipoOperacion", t."DescTipoOperacion", p."Fecha", p."Estado", p."NOperacion",
           p."DescOperacion", p."Texto",
           o."IDDeposito" AS "IDDepositoOrigen", dor."IDNave" AS "IDNaveOrigen", dor."TipoDeposito" AS "TipoDepositoOrigen",
           coalesce(dor."Ocupacion", 0) AS "OcupacionOrigen", o."IDArticulo" AS "IDArticuloOrigen",
           aor."DescArticulo" AS "DescArticuloOrigen", aor."IDTipo" AS "IdTipoOrigen", aor."IDFamilia" AS "IdFamiliaOrigen",
           o."Lote" AS "LoteOrigen", o."Cantidad" AS "CantidadOrigen", o."IDEstadoVino",
           d."IDDeposito" AS "IDDepositoDestino", dde."IDNave" AS "IDNaveDestino", dde."TipoDeposito" AS "TipoDepositoDestino",
           coalesce(dde."Ocupacion", 0) AS "OcupacionDestino", d."IDArticulo" AS "IDArticuloDestino",
           ade."DescArticulo" AS "DescArticuloDestino", ade."IDTipo" AS "IdTipoDestino", ade."IDFamilia" AS "IdFamiliaDestino",
           d."Lote" AS "LoteDestino", d."Cantidad" AS "CantidadDestino"
      FROM "tbBdgOperacionPlan" p
      LEFT JOIN "tbBdgTipoOperacion" t ON t."IDTipoOperacion" = p."IDTipoOperacion"
      LEFT JOIN "tbBdgOperacionVinoPlan" o ON o."NOperacionPlan" = p."NOperacionPlan" AND NOT coalesce(o."Destino", false)
      LEFT JOIN "tbBdgDeposito" dor ON dor."IDDeposito" = o."IDDeposito"
      LEFT JOIN "tbMaestroArticulo" aor ON aor."IDArticulo" = o."IDArticulo"
      LEFT JOIN "tbBdgOperacionVinoPlan" d ON d."NOperacionPlan" = p."NOperacionPlan" AND coalesce(d."Destino", false)
      LEFT JOIN "tbBdgDeposito" dde ON dde."IDDeposito" = d."IDDeposito"
      LEFT JOIN "tbMaestroArticulo" ade ON ade."IDArticulo" = d."IDArticulo";
