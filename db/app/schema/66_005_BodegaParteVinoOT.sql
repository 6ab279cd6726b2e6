-- 005 Bodega: the workers' reported labour (BdgCIParteVinoOT), on the wines of the winery's operations
-- (tbBdgVinoMOD, TipoOperacion 'Bodega', Operacion its NOperacion) and on the work orders (the
-- workers' time lines of tbMntoOTControlLinea, Tipo 4 and 5, as 041's work reports write them;
-- TipoOperacion 'GMAO', Operacion its NROT).
CREATE OR REPLACE VIEW "vBdgCIParteVinoOT" AS
SELECT 'Bodega' AS "TipoOperacion", m."NOperacion" AS "Operacion", m."Fecha",
       m."IDOperario" AS "Operario", o."DescOperario", m."IDCategoria" AS "Categoria", c."DescCategoria",
       m."IDHora" AS "TipoHora", h."DescHora", m."Tiempo", m."Tasa"
FROM "tbBdgVinoMOD" m
LEFT JOIN "tbMaestroOperario" o ON o."IDOperario" = m."IDOperario"
LEFT JOIN "tbMaestroCategoria" c ON c."IDCategoria" = m."IDCategoria"
LEFT JOIN "tbMaestroHora" h ON h."IDHora" = m."IDHora"
UNION ALL
SELECT 'GMAO', ot."NROT", l."Fecha",
       l."IDOperario", o."DescOperario", l."IDCategoria", c."DescCategoria",
       l."IDHora", h."DescHora", l."TiempoOperario", l."TasaModA"
FROM "tbMntoOTControlLinea" l
JOIN "tbMntoOT" ot ON ot."IDOT" = l."IDOT"
LEFT JOIN "tbMaestroOperario" o ON o."IDOperario" = l."IDOperario"
LEFT JOIN "tbMaestroCategoria" c ON c."IDCategoria" = l."IDCategoria"
LEFT JOIN "tbMaestroHora" h ON h."IDHora" = l."IDHora"
WHERE l."Tipo" IN (4, 5);
