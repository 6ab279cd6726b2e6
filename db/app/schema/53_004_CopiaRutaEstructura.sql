-- 004 MntoCopiaRutaEstructura (copy, implosion and substitution of routes and structures).
-- An item's structures are its tbArticuloEstructura rows by IDEstructura (main: Principal), with
-- their description and route; their component lines are tbEstructura's.
ALTER TABLE "tbArticuloEstructura" ADD COLUMN IF NOT EXISTS "DescEstructura" varchar(100);
ALTER TABLE "tbArticuloEstructura" ADD COLUMN IF NOT EXISTS "IDRuta" varchar(10);

-- The screen's own record: the item, with its structure type and route type.
CREATE OR REPLACE VIEW "frmMntoCopiaRutaEstructura" AS
SELECT a."IDArticulo", a."DescArticulo", a."IDTipo", a."IDUDInterna", a."IDTipoEstructura", te."DescTipoEstructura", a."IDTipoRuta", tr."DescTipoRuta"
  FROM "tbMaestroArticulo" a
  LEFT JOIN "tbTipoEstructura" te ON te."IDTipoEstructura" = a."IDTipoEstructura"
  LEFT JOIN "tbTipoRuta" tr ON tr."IDTipoRuta" = a."IDTipoRuta";

-- An item's structures, one row each (the screen's structure nodes): those its tbArticuloEstructura
-- rows name, with their description, route and whether they are main, and those only its
-- tbEstructura lines name.
CREATE OR REPLACE VIEW "vFrmCopiaEstructuraArticulo" AS
SELECT s."IDArticulo", s."IDEstructura", max(s."DescEstructura") AS "DescEstructura", max(s."IDRuta") AS "IDRuta",
       bool_or(s."Principal") AS "Principal"
  FROM (SELECT ae."IDArticulo", ae."IDEstructura", ae."DescEstructura", ae."IDRuta", coalesce(ae."Principal", false) AS "Principal"
          FROM "tbArticuloEstructura" ae
        UNION ALL
        SELECT e."IDArticulo", e."IDEstructura", NULL, NULL, false
          FROM "tbEstructura" e) s
 WHERE s."IDArticulo" IS NOT NULL AND s."IDEstructura" <> ''
 GROUP BY s."IDArticulo", s."IDEstructura";

-- The component lines of a structure (or of a structure type), with the component's description,
-- flags (its item type's), unit, whether it has a structure of its own and that structure's type.
CREATE OR REPLACE VIEW "vFrmCopiaEstructuraComponentesArticulo" AS
SELECT e."IDEstrComp", e."IDArticulo", e."IDEstructura", e."IDTipoEstructura", e."IDComponente",
       c."DescArticulo" AS "DescComponente", c."DescArticulo", c."IDUDInterna",
       e."Cantidad", e."Merma", e."Factor", e."CantidadProduccion", e."IDUdMedidaProduccion", e."Secuencia",
       coalesce(t."Compra", false) AS "Compra", coalesce(t."Venta", false) AS "Venta", coalesce(t."Fabrica", false) AS "Fabrica",
       EXISTS (SELECT 1 FROM "tbEstructura" s WHERE s."IDArticulo" = e."IDComponente") AS "TieneEstructura",
       (SELECT s."IDTipoEstructura" FROM "tbEstructura" s WHERE s."IDArticulo" = e."IDComponente" ORDER BY s."IDEstrComp" LIMIT 1) AS "IDTipoEstructuraComponente",
       (SELECT te."DescTipoEstructura" FROM "tbEstructura" s JOIN "tbTipoEstructura" te ON te."IDTipoEstructura" = s."IDTipoEstructura"
         WHERE s."IDArticulo" = e."IDComponente" ORDER BY s."IDEstrComp" LIMIT 1) AS "DescTipoEstructuraComponente"
  FROM "tbEstructura" e
  LEFT JOIN "tbMaestroArticulo" c ON c."IDArticulo" = e."IDComponente"
  LEFT JOIN "tbMaestroTipoArticulo" t ON t."IDTipo" = c."IDTipo";

-- Where an item is used (Estructura.ObtenerImplosion): each line that takes it (IDArticulo) as a
-- component, turned round: IDComponente is the parent item, with its description and flags, one
-- level up (Nivel 2: the item is level 1), the level the screen's implosion tree paints.
CREATE OR REPLACE VIEW "vFrmCopiaEstructuraImplosion" AS
SELECT 2 AS "Nivel", e."IDEstrComp", e."IDComponente" AS "IDArticulo", e."IDEstructura", e."IDArticulo" AS "IDComponente",
       p."DescArticulo" AS "DescComponente", p."DescArticulo", p."IDUDInterna",
       e."Cantidad", e."Merma", e."Factor", e."CantidadProduccion", e."IDUdMedidaProduccion", e."Secuencia",
       coalesce(t."Compra", false) AS "Compra", coalesce(t."Venta", false) AS "Venta", coalesce(t."Fabrica", false) AS "Fabrica"
  FROM "tbEstructura" e
  JOIN "tbMaestroArticulo" p ON p."IDArticulo" = e."IDArticulo"
  LEFT JOIN "tbMaestroTipoArticulo" t ON t."IDTipo" = p."IDTipo"
 WHERE e."IDArticulo" IS NOT NULL;

-- The parents whose structures take a component (the substitution grid, filtered on IDComponente).
CREATE OR REPLACE VIEW "vFrmMntoSustituirComponente" AS
SELECT e."IDEstrComp", e."IDArticulo", p."DescArticulo", e."IDEstructura", e."IDComponente", e."Cantidad",
       CAST(NULL AS varchar(300)) AS "MensajeError", CAST(NULL AS boolean) AS "Sustituido"
  FROM "tbEstructura" e
  JOIN "tbMaestroArticulo" p ON p."IDArticulo" = e."IDArticulo";
