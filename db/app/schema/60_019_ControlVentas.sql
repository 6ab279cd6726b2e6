-- 019 ControlCaja, the sales control (ControlVentas): its family and article buttons. A family of
-- the articles on sale (active, for sale) with its photo, and those articles with theirs (the
-- default photo of the record, as the till's categories and articles take theirs: tbEntidadFoto);
-- an article's button has no colour of its own (Color empty: the button's default).
CREATE VIEW "vFrmMntoTPVImgFamilia" AS
SELECT a."IDFamilia",
       (SELECT ef."Foto" FROM "tbEntidadFoto" ef
         WHERE ef."Entidad" = 'Familia' AND ef."Clave" = a."IDFamilia" AND ef."Predeterminado" = true LIMIT 1) AS "Foto"
FROM "tbMaestroArticulo" a
WHERE a."IDFamilia" IS NOT NULL AND a."Activo" = true AND a."Venta" = true
GROUP BY a."IDFamilia";

CREATE VIEW "vFrmMntoTPVImgArticulo" AS
SELECT a."IDArticulo", a."DescArticulo", a."IDFamilia",
       (SELECT ef."Foto" FROM "tbEntidadFoto" ef
         WHERE ef."Entidad" = 'Articulo' AND ef."Clave" = a."IDArticulo" AND ef."Predeterminado" = true LIMIT 1) AS "Foto",
       CAST(NULL AS integer) AS "Color"
FROM "tbMaestroArticulo" a
WHERE a."Activo" = true AND a."Venta" = true;
