-- 004 Articulos: the structure reports of MntoCopiaRutaEstructura: the first level of an
-- item's structure, by the structure (its own lines) or by its structure type (the type's lines), and
-- the item's technical sheet, its structure lines with the components' units and types.
CREATE OR REPLACE VIEW "vRptEstructurasPrimerNivel" AS
SELECT e."IDArticulo", a."DescArticulo", e."IDEstructura", e."IDComponente", c."DescArticulo" AS "DescComponente",
       c."IDUDInterna" AS "IDUdInterna", e."Cantidad", 1 AS "Nivel", e."IDUdMedidaProduccion", e."CantidadProduccion", e."Factor"
  FROM "tbEstructura" e
  JOIN "tbMaestroArticulo" a ON a."IDArticulo" = e."IDArticulo"
  LEFT JOIN "tbMaestroArticulo" c ON c."IDArticulo" = e."IDComponente";
CREATE OR REPLACE VIEW "vRptEstructurasPrimerNivelTipoEstructura" AS
SELECT a."IDArticulo", a."DescArticulo", e."IDTipoEstructura", e."IDComponente", c."DescArticulo" AS "DescComponente",
       c."IDUDInterna" AS "IDUdInterna", e."Cantidad", 1 AS "Nivel", e."IDUdMedidaProduccion", e."CantidadProduccion", e."Factor"
  FROM "tbEstructura" e
  JOIN "tbMaestroArticulo" a ON a."IDTipoEstructura" = e."IDTipoEstructura"
  LEFT JOIN "tbMaestroArticulo" c ON c."IDArticulo" = e."IDComponente"
 WHERE e."IDArticulo" IS NULL OR e."IDArticulo" = a."IDArticulo";
CREATE OR REPLACE VIEW "vRptArticuloFichaTecnica" AS
SELECT a."IDArticulo", a."DescArticulo", a."IDTipo", a."IDFamilia", e."IDEstructura", e."IDTipoEstructura", e."IDComponente",
       c."DescArticulo" AS "DescComponente", c."IDUDInterna" AS "IDUdInterna", e."Cantidad", e."Merma", e."Secuencia"
  FROM "tbEstructura" e
  JOIN "tbMaestroArticulo" a ON a."IDArticulo" = e."IDArticulo" OR (e."IDArticulo" IS NULL AND a."IDTipoEstructura" = e."IDTipoEstructura")
  LEFT JOIN "tbMaestroArticulo" c ON c."IDArticulo" = e."IDComponente";
