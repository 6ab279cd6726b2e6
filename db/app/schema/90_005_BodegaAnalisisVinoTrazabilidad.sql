-- 005 Bodega: the wines' analyses along their traceability (BdgCIAnalisisVinoTrazabilidad, through 064's
-- BdgVinoAnalisis.getAnalisisTrazabilidad): the wines held now (a deposit holds more than 0 of them), each
-- in its deposit, with its article (type, family, subfamily) and barrel, as the analyses' view
-- vBdgCIAnalisiVinoDetallada shows the wine analysed.
CREATE OR REPLACE VIEW "vBdgCIAnalisisVinoTrazabilidad" AS
SELECT dv."IDVino", dv."IDDeposito", d."DescDeposito", d."TipoDeposito", d."IDNave", d."Ocupacion", vi."IDEstadoVino", vi."Lote",
       vi."Fecha" AS "FechaVino", vi."IDArticulo", ar."DescArticulo", ar."IDTipo", t."DescTipo", ar."IDFamilia",
       fa."DescFamilia", ar."IDSubfamilia", sf."DescSubfamilia", vi."IDBarrica", b."DescBarrica", b."IDMadera", dv."Cantidad"
FROM "tbBdgDepositoVino" dv
JOIN "tbBdgVino" vi ON vi."IDVino" = dv."IDVino"
LEFT JOIN "tbBdgDeposito" d ON d."IDDeposito" = dv."IDDeposito"
LEFT JOIN "tbMaestroArticulo" ar ON ar."IDArticulo" = vi."IDArticulo"
LEFT JOIN "tbMaestroTipoArticulo" t ON t."IDTipo" = ar."IDTipo"
LEFT JOIN "tbMaestroFamilia" fa ON fa."IDTipo" = ar."IDTipo" AND fa."IDFamilia" = ar."IDFamilia"
LEFT JOIN "tbMaestroSubfamilia" sf ON sf."IDTipo" = ar."IDTipo" AND sf."IDFamilia" = ar."IDFamilia" AND sf."IDSubfamilia" = ar."IDSubfamilia"
LEFT JOIN "tbBdgBarrica" b ON b."IDBarrica" = vi."IDBarrica"
WHERE dv."Cantidad" > 0;
