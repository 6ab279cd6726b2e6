-- 005 Bodega: the buildings' stay cost history (BdgCICosteEstanciaHist) and the deposits at a date
-- (BdgCIDepositosEnFecha).
-- Each centre line of a building's stay cost (064 BdgNave.CrearVinosCentro: a line of the building's centre, dated
-- the run's last day) with its building, the run's first day (the building's history), the wine's deposit and item.
CREATE OR REPLACE VIEW "frmBdgCICosteEstanciaHist" AS
    SELECT vc."IDVinoCentro", vc."IDVino", vc."IDCentro", vc."Fecha", vc."Tiempo", vc."Cantidad", vc."Tasa",
           vc."Tiempo" * vc."Tasa" AS "Coste", n."IDNave", n."DescNave",
           h."FechaDesde" AS "FechaInicioCosteNave", to_char(h."FechaDesde", 'YYYYMM') AS "AnioMesFechaInicio",
           v."IDDeposito", d."DescDeposito", d."TipoDeposito", v."IDArticulo" AS "IDArticuloVino", a."DescArticulo",
           v."Lote", v."IDEstadoVino", a."IDTipo", a."IDFamilia", a."IDSubfamilia", a."IDEstado", a."Activo",
           a."IDAnada", a."IDColorVino", a."IDMarcaComercial", a."IDCategoriaVino", a."IDFormato", a."IDEmpresa"
      FROM "tbBdgVinoCentro" vc
      JOIN "tbBdgNave" n ON n."IDCentro" = vc."IDCentro"
      LEFT JOIN LATERAL (SELECT max(nh."FechaDesde") AS "FechaDesde" FROM "tbBdgNaveHist" nh
                          WHERE nh."IDNave" = n."IDNave" AND nh."FechaHasta" = vc."Fecha") h ON true
      LEFT JOIN "tbBdgVino" v ON v."IDVino" = vc."IDVino"
      LEFT JOIN "tbBdgDeposito" d ON d."IDDeposito" = v."IDDeposito"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = v."IDArticulo";

-- The wines the deposits hold (vBdgDepositoVino) with their deposit's building and kind and their item's
-- characteristics, which the deposits at a date filter on.
CREATE OR REPLACE VIEW "vBdgDepositoVinoFecha" AS
    SELECT dv.*, d."DescDeposito", d."IDNave", d."TipoDeposito", a."DescArticulo", v."IDEstadoVino",
           a."IDTipo", a."IDFamilia", a."IDSubfamilia", a."IDEstado", a."Activo", a."IDAnada", a."IDColorVino",
           a."IDMarcaComercial", a."IDCategoriaVino", a."IDFormato", a."IDEmpresa"
      FROM "vBdgDepositoVino" dv
      JOIN "tbBdgVino" v ON v."IDVino" = dv."IDVino"
      LEFT JOIN "tbBdgDeposito" d ON d."IDDeposito" = dv."IDDeposito"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = dv."IDArticulo";
