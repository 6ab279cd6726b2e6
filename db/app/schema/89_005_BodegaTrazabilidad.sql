-- 005 Bodega: the wines' traceability (BdgCITrazabilidad, BdgTrazabillidadVino, BdgTrazabilidadVinoAlbaranLote),
-- through 064's BdgVino.GetSalidasYStockGrafo, ExplosionTrazabilidad and ExplosionTrazabilidadAlbaranVenta.
-- A wine made from others keeps them in tbBdgVinoEstructura; an intake's or a wine entry's deposit line names
-- the wine it made (IDVino); the material lots put on a wine are its material lines (tbBdgVinoMaterial).

-- The query's wines by their item and lot (product mode), by a material lot put on them (component mode:
-- its seals' series and numbers NDesde to NHasta) and by a treatment's product lot (the wine's material lines).
CREATE OR REPLACE VIEW "frmBdgTrazabilidadProducto" AS
    SELECT v."IDVino", v."IDArticulo", v."Lote", v."IDDeposito", v."Fecha" FROM "tbBdgVino" v;
CREATE OR REPLACE VIEW "frmBdgTrazabilidadComponente" AS
    SELECT m."IDVino", m."IDArticulo", m."Lote", l."SeriePrecinta", l."NPrecintaDesde" AS "NDesde", l."NPrecintaHasta" AS "NHasta"
      FROM "tbBdgVinoMaterial" m
      LEFT JOIN LATERAL (SELECT al."SeriePrecinta", al."NPrecintaDesde", al."NPrecintaHasta" FROM "tbArticuloAlmacenLote" al
                          WHERE al."IDArticulo" = m."IDArticulo" AND al."Lote" = m."Lote" LIMIT 1) l ON true
     WHERE m."Vendimia" IS NULL;
CREATE OR REPLACE VIEW "frmBdgTrazabilidadFitosanitario" AS
    SELECT m."IDVino", m."IDArticulo", m."Lote" FROM "tbBdgVinoMaterial" m WHERE m."Vendimia" IS NULL;

-- The sales note lots of an item and lot (IDTipoMovimiento 2: a sale).
CREATE OR REPLACE VIEW "vBdgTrazabilidadVinoSalidas" AS
    SELECT l."IDArticulo", lt."Lote", 2 AS "IDTipoMovimiento", c."IDAlbaran" AS "IDDocumento", c."NAlbaran" AS "Documento",
           c."FechaAlbaran" AS "Fecha", c."IDCliente", cl."DescCliente", lt."Cantidad"
      FROM "tbAlbaranVentaLote" lt
      JOIN "tbAlbaranVentaLinea" l ON l."IDLineaAlbaran" = lt."IDLineaAlbaran"
      JOIN "tbAlbaranVentaCabecera" c ON c."IDAlbaran" = l."IDAlbaran"
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente";

-- The material lots put on a wine (its material lines but the harvest's cost), with the purchase delivery note
-- and supplier of the lot.
CREATE OR REPLACE VIEW "vBdgTrazabilidadVinoLotes" AS
    SELECT m."IDVino", v."IDArticulo", v."Lote", m."NOperacion", m."Fecha", m."IDArticulo" AS "Material",
           a."DescArticulo" AS "DescMaterial", m."Lote" AS "LoteMaterial", m."Cantidad",
           coalesce(p."IDAlbaran", 0) AS "IDAlbaran", p."NAlbaran", p."IDProveedor"
      FROM "tbBdgVinoMaterial" m
      JOIN "tbBdgVino" v ON v."IDVino" = m."IDVino"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = m."IDArticulo"
      LEFT JOIN LATERAL (SELECT c."IDAlbaran", c."NAlbaran", c."IDProveedor"
                           FROM "tbAlbaranCompraLote" cl
                           JOIN "tbAlbaranCompraLinea" li ON li."IDLineaAlbaran" = cl."IDLineaAlbaran"
                           JOIN "tbAlbaranCompraCabecera" c ON c."IDAlbaran" = li."IDAlbaran"
                          WHERE li."IDArticulo" = m."IDArticulo" AND cl."Lote" = m."Lote"
                          ORDER BY c."IDAlbaran" LIMIT 1) p ON true
     WHERE m."Vendimia" IS NULL;

-- The wines a deposit holds (BdgTrazabillidadVino's wines of the deposit shown).
CREATE OR REPLACE VIEW "frmBdgTrazabilidadVinosEnDeposito" AS
    SELECT dv."IDDeposito", v."IDArticulo", v."Lote", dv."Cantidad", a."IDUDInterna" AS "IDUdMedida", dv."Cantidad" AS "Litros",
           v."IDVino", v."Fecha",
           CASE WHEN coalesce(d."TipoDeposito", 0) IN (0, 2) THEN coalesce(CURRENT_DATE - CAST(v."Fecha" AS date), 0) ELSE 0 END AS "DiasD",
           CASE WHEN d."TipoDeposito" = 1 THEN coalesce(CURRENT_DATE - CAST(v."Fecha" AS date), 0) ELSE 0 END AS "DiasBa",
           CASE WHEN d."TipoDeposito" = 3 THEN coalesce(CURRENT_DATE - CAST(v."Fecha" AS date), 0) ELSE 0 END AS "DiasBo"
      FROM "tbBdgDepositoVino" dv
      JOIN "tbBdgVino" v ON v."IDVino" = dv."IDVino"
      LEFT JOIN "tbBdgDeposito" d ON d."IDDeposito" = dv."IDDeposito"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = v."IDArticulo"
     WHERE dv."Cantidad" > 0;

-- The sales notes' lots (BdgTrazabilidadVinoAlbaranLote): the lot with its line's item, family and the customer.
CREATE OR REPLACE VIEW "vBdgMntoTrazabilidadAV" AS
    SELECT lt."IDLineaLote", lt."IDLineaAlbaran", lt."Lote", lt."Cantidad", l."IDAlbaran", c."NAlbaran", c."FechaAlbaran",
           c."IDCliente", cl."DescCliente", l."IDArticulo", a."DescArticulo", a."IDFamilia", a."IDSubfamilia"
      FROM "tbAlbaranVentaLote" lt
      JOIN "tbAlbaranVentaLinea" l ON l."IDLineaAlbaran" = lt."IDLineaAlbaran"
      JOIN "tbAlbaranVentaCabecera" c ON c."IDAlbaran" = l."IDAlbaran"
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo";
