-- 139 VisorInmuebles: the tree of the property viewer (frmVisual), the assets grouped by the type,
-- family and subfamily of their article; an asset without article falls under no type and is
-- not listed (the tree needs the type of each row).
CREATE OR REPLACE VIEW "vfrmVisual" AS
SELECT ar."IDTipo", t."DescTipo", ar."IDFamilia", f."DescFamilia", ar."IDSubfamilia" AS "IDSubFamilia",
       s."DescSubfamilia" AS "DescSubFamilia", a."IDActivo", a."NSerie", a."DescActivo"
FROM "tbMaestroActivo" a
JOIN "tbMaestroArticulo" ar ON ar."IDArticulo" = a."IDArticulo"
LEFT JOIN "tbMaestroTipoArticulo" t ON t."IDTipo" = ar."IDTipo"
LEFT JOIN "tbMaestroFamilia" f ON f."IDTipo" = ar."IDTipo" AND f."IDFamilia" = ar."IDFamilia"
LEFT JOIN "tbMaestroSubfamilia" s ON s."IDTipo" = ar."IDTipo" AND s."IDFamilia" = ar."IDFamilia"
     AND s."IDSubfamilia" = ar."IDSubfamilia"
WHERE ar."IDTipo" IS NOT NULL;
