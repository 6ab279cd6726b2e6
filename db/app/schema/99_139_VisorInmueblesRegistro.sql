-- 139 frmVisual: the buildings a plan's area is linked to ("Inmueble", entity InmuebleCabecera): each
-- building of tbInmuebleCabecera by its code, with its address as its description.
CREATE VIEW "vFrmVisualInmueble" AS
    SELECT i."IDInmueble", i."IDInmueble" AS "NInmueble",
           concat_ws(' ', i."TipoVia", i."NombreVia", i."NumeroCasa", i."Municipio") AS "DescInmueble",
           i."ReferenciaCatastral"
      FROM "tbInmuebleCabecera" i;
