-- 005 Bodega: the wines' cost (BdgCICosteVino, 064 BdgCosteVino). The query lists the wine articles (the
-- articles some wine is of) with what their wines hold now; the calculation costs each wine held now from
-- the wines it was made from (tbBdgVinoEstructura), its intakes' grape, materials, labour and centres, and
-- writes to the cost history (tbBdgHistoricoCosteArticulo*, 50_120).

CREATE OR REPLACE VIEW "vBdgCICosteVino" AS
    SELECT a."IDArticulo", a."DescArticulo", a."IDTipo", a."IDFamilia", a."IDSubfamilia" AS "IDSubFamilia", a."IDEstado",
           a."Activo", coalesce(a."Fabrica", false) AS "Fabrica", a."IDAnada", a."IDColorVino", a."IDMarcaComercial",
           a."IDCategoriaVino", a."IDFormato", a."IDEmpresa", coalesce(a."PrecioEstandarA", 0) AS "PrecioEstandarA",
           coalesce((SELECT sum(dv."Cantidad") FROM "tbBdgDepositoVino" dv JOIN "tbBdgVino" v ON v."IDVino" = dv."IDVino"
                      WHERE v."IDArticulo" = a."IDArticulo"), 0) AS "CantidadActual",
           CAST(NULL AS double precision) AS "CosteUnit", CAST(NULL AS double precision) AS "CosteTotal",
           CAST(NULL AS double precision) AS "PorcenDifPrecio"
      FROM "tbMaestroArticulo" a
     WHERE EXISTS (SELECT 1 FROM "tbBdgVino" v WHERE v."IDArticulo" = a."IDArticulo");

-- Each wine held now in a deposit, with the deposit's type and building.
CREATE OR REPLACE VIEW "vBdgCosteVinoDeposito" AS
    SELECT dv."IDVino", dv."IDDeposito", dv."Cantidad", v."IDArticulo", v."Lote", v."IDAlmacen", d."TipoDeposito", d."IDNave"
      FROM "tbBdgDepositoVino" dv
      JOIN "tbBdgVino" v ON v."IDVino" = dv."IDVino"
      LEFT JOIN "tbBdgDeposito" d ON d."IDDeposito" = dv."IDDeposito"
     WHERE coalesce(dv."Cantidad", 0) <> 0;

-- The kilos of each intake put into a wine and the intake's grape cost per kg.
CREATE OR REPLACE VIEW "vBdgCosteVinoUva" AS
    SELECT l."IDVino", l."IDEntrada", l."Cantidad", coalesce(e."CosteKgUva", 0) AS "CosteKgUva"
      FROM "tbBdgEntradaDeposito" l
      JOIN "tbBdgEntrada" e ON e."IDEntrada" = l."IDEntrada"
     WHERE l."IDVino" IS NOT NULL;

-- The sales notes' lines with their note's date (the full update sets their cost price).
CREATE OR REPLACE VIEW "vBdgCosteVinoAlbaranVenta" AS
    SELECT l."IDLineaAlbaran", l."IDArticulo", c."FechaAlbaran"
      FROM "tbAlbaranVentaLinea" l
      JOIN "tbAlbaranVentaCabecera" c ON c."IDAlbaran" = l."IDAlbaran";

-- The span the closed inventory closings cover, up to the last one (the standard cost update refuses a date
-- within it). No closed closing: no row.
CREATE OR REPLACE VIEW "vNegCierreInventarioFechaUltimoCierre" AS
    SELECT min(m."FechaDesde") AS "FechaDesde", max(m."FechaHasta") AS "FechaHasta"
      FROM "tbCierreInventario" c
      JOIN "tbMaestroCierre" m ON m."IDEjercicio" = c."IDEjercicio" AND m."IDMesCierre" = c."IDMesCierre"
     WHERE coalesce(c."Cerrado", false)
    HAVING count(*) > 0;

-- A wine's initial unit costs (064 BdgVino.CrearCosteUnitarioInicial: history rows of concept CUI).
CREATE OR REPLACE VIEW "vBdgCosteVinoInicial" AS
    SELECT i."IDCosteArticuloVinoInicial", h."IDCosteArticuloVino", h."IDVino", h."FechaCalculo", h."Cantidad",
           h."CosteUnitario", i."Coste"
      FROM "tbBdgHistoricoCosteArticuloVinoInicial" i
      JOIN "tbBdgHistoricoCosteArticuloVino" h ON h."IDCosteArticuloVino" = i."IDCosteArticuloVino"
     WHERE i."IDConceptoCoste" = 'CUI';

-- The processing cost query (BdgCICosteElaboracion): each deposit with the wine it holds (Ocupacion, the
-- wine's quantity in it; none for an empty deposit), the wine's article and its processing costs so far.
CREATE OR REPLACE VIEW "frmBdgCICosteElaboracion" AS
    SELECT d."IDDeposito", d."DescDeposito", coalesce(d."TipoDeposito", 0) AS "TipoDeposito", d."IDNave", d."Capacidad",
           dv."Cantidad" AS "Ocupacion", v."IDVino", v."IDArticulo", a."DescArticulo", v."Lote", v."NOperacion",
           v."IDEstadoVino", a."IDTipo" AS "IdTipo", a."IDFamilia" AS "IdFamilia", a."IDSubfamilia" AS "IdSubFamilia",
           (SELECT sum(m."Cantidad" * m."Precio") FROM "tbBdgVinoMaterial" m
             WHERE m."IDVino" = v."IDVino" AND m."Vendimia" IS NOT NULL) AS "CosteElaboracion"
      FROM "tbBdgDeposito" d
      LEFT JOIN "tbBdgDepositoVino" dv ON dv."IDDeposito" = d."IDDeposito"
      LEFT JOIN "tbBdgVino" v ON v."IDVino" = dv."IDVino"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = v."IDArticulo";

-- The processing cost lines (BdgCICosteElaboracionHist): each harvest cost line of a wine with the deposit
-- holding the wine, the litres the wine holds now (QTotalVino) and how far the line's litres are from them.
CREATE OR REPLACE VIEW "frmBdgCICosteElaboracionHist" AS
    SELECT m."IDVinoMaterial", m."IDVino", coalesce(dv."IDDeposito", v."IDDeposito") AS "IDDeposito", d."DescDeposito",
           coalesce(d."TipoDeposito", 0) AS "TipoDeposito", d."IDNave", coalesce(dv."Cantidad", 0) AS "Ocupacion",
           m."Fecha" AS "FechaCoste", CAST(m."Vendimia" AS integer) AS "VendimiaCoste", m."IDArticulo" AS "IDArticuloCoste",
           ac."DescArticulo" AS "DescArticuloCoste", m."Cantidad" AS "QCoste", m."Precio" AS "CosteLitro",
           m."Cantidad" * m."Precio" AS "ImporteCoste", v."IDArticulo" AS "IDArticuloVino", a."DescArticulo" AS "DescArticuloVino",
           v."Lote", v."IDEstadoVino", a."IDTipo" AS "IdTipo", a."IDFamilia" AS "IdFamilia", a."IDSubfamilia" AS "IdSubFamilia",
           a."IDEstado", a."Activo", a."IDAnada", a."IDColorVino", a."IDMarcaComercial", a."IDCategoriaVino", a."IDFormato", a."IDEmpresa",
           q."QTotalVino", q."QTotalVino" - coalesce(m."Cantidad", 0) AS "DifQTotal"
      FROM "tbBdgVinoMaterial" m
      JOIN "tbBdgVino" v ON v."IDVino" = m."IDVino"
      LEFT JOIN "tbBdgDepositoVino" dv ON dv."IDVino" = m."IDVino"
      LEFT JOIN "tbBdgDeposito" d ON d."IDDeposito" = coalesce(dv."IDDeposito", v."IDDeposito")
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = v."IDArticulo"
      LEFT JOIN "tbMaestroArticulo" ac ON ac."IDArticulo" = m."IDArticulo"
      LEFT JOIN (SELECT "IDVino", sum("Cantidad") AS "QTotalVino" FROM "tbBdgDepositoVino" GROUP BY "IDVino") q ON q."IDVino" = m."IDVino"
     WHERE m."Vendimia" IS NOT NULL;
