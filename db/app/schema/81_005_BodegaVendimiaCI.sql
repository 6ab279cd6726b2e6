-- 005 Bodega, the harvest queries (Bodega > Vendimia): the growers' vineyards, declared and delivered
-- weights of each harvest, and the intakes' management with what each still lacks.

-- BdgCICartillistaFinca: each grower's vineyard of a harvest with the vineyard's plot and farming data
-- (polygon and plot as the numbers the screen filters them by).
CREATE OR REPLACE VIEW "frmBdgCICartillistaFinca" AS
SELECT cf."IDCartillista", c."DescCartillista", c."IDProveedor", c."TipoCartillista", cf."Vendimia", cf."IDFinca",
       cf."TipoVariedad", cf."Maximo", cf."Superficie", f."CFinca", f."DescFinca", f."IDVariedad", f."IDMunicipio",
       f."IDZonaFinca", f."IDExplotacionFinca", f."Año",
       CASE WHEN f."Poligono" ~ '^[0-9]+$' THEN f."Poligono"::integer END AS "Poligono",
       CASE WHEN f."Parcela" ~ '^[0-9]+$' THEN f."Parcela"::integer END AS "Parcela",
       f."IDRiego" AS "IDRiesgo", f."IDMarco", f."IDSuelo", f."IDTipoViñedo", f."IDPortaInjerto" AS "PortaInjerto"
FROM "tbBdgCartillistaVendimiaFinca" cf
JOIN "tbBdgCartillista" c ON c."IDCartillista" = cf."IDCartillista"
JOIN "tbBdgFinca" f ON f."IDFinca" = cf."IDFinca";

-- BdgCIDeclarado: each grower's card of a harvest with its surfaces, maxima and declared weights of red
-- (T) and white (B) grapes in kg, quintals (kg / 100) and hectolitres (kg by the harvest's yield
-- percentage RdtoT/RdtoB: litres per 100 kg, / 100).
CREATE OR REPLACE VIEW "frmBdgCIDeclarado" AS
SELECT cv."IDCartillista", c."DescCartillista", c."IDProveedor", p."DescProveedor", c."TipoCartillista", cv."Vendimia",
       cv."NCartilla", cv."HaT" AS "SuperficieHaT", cv."HaB" AS "SuperficieHaB", cv."MaxT", cv."MaxB",
       cv."DclrdT", cv."DclrdB", cv."DclrdT" / 100 AS "DclrdTQm", cv."DclrdB" / 100 AS "DclrdBQm",
       cv."DclrdT" * coalesce(v."RdtoT", 0) / 10000 AS "DclrdTHl", cv."DclrdB" * coalesce(v."RdtoB", 0) / 10000 AS "DclrdBHl"
FROM "tbBdgCartillistaVendimia" cv
JOIN "tbBdgCartillista" c ON c."IDCartillista" = cv."IDCartillista"
LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = c."IDProveedor"
LEFT JOIN "tbBdgVendimia" v ON v."Vendimia" = cv."Vendimia";

-- BdgCIEntregado: each grower's card of a harvest with its surfaces, maxima and delivered weights.
CREATE OR REPLACE VIEW "frmBdgCIEntregado" AS
SELECT cv."IDCartillista", c."IDProveedor", c."DescCartillista", c."TipoCartillista", c."IDGrupo", cv."Vendimia",
       cv."HaT", cv."MaxT", cv."EntrgdT", cv."HaB", cv."MaxB", cv."EntrgdB"
FROM "tbBdgCartillistaVendimia" cv
JOIN "tbBdgCartillista" c ON c."IDCartillista" = cv."IDCartillista";

-- BdgCIGestionVendimia: the intakes by grower's line, with what each still lacks: its tare (none
-- weighed), its analysis (no value), its deposits (less put into deposits than its net weight).
CREATE OR REPLACE VIEW "frmBdgCIEntradasGestion" AS
SELECT l."IDLinea", l."IDEntrada", e."NEntrada", e."Vendimia", e."Fecha", e."IDProveedorFra", e."IDProveedor",
       p."DescProveedor", l."IDCartillista", c."DescCartillista", c."TipoCartillista", e."IDExplotadorFincas",
       e."IDVariedad", l."TipoVariedad", e."IDMunicipio", e."IDFinca", f."CFinca", f."IDZonaFinca", f."IDExplotacionFinca",
       e."IdBodega", e."IDTipoRecogida", e."Matricula", e."Neto" * l."Porcentaje" / 100 AS "Neto", l."Declarado",
       coalesce(e."Tara", 0) = 0 AS "TaraPendiente",
       NOT EXISTS (SELECT 1 FROM "tbBdgEntradaAnalisis" a WHERE a."IDEntrada" = e."IDEntrada" AND coalesce(a."Valor", '') <> '') AS "AnalisisPendiente",
       e."Neto" > coalesce((SELECT sum(d."Cantidad") FROM "tbBdgEntradaDeposito" d WHERE d."IDEntrada" = e."IDEntrada"), 0) AS "DepositosPendiente",
       coalesce(e."TieneAlbaranOrigen", false) AS "TieneAlbaranOrigen"
FROM "tbBdgEntradaCartillista" l
JOIN "tbBdgEntrada" e ON e."IDEntrada" = l."IDEntrada"
LEFT JOIN "tbBdgCartillista" c ON c."IDCartillista" = l."IDCartillista"
LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = e."IDProveedorFra"
LEFT JOIN "tbBdgFinca" f ON f."IDFinca" = e."IDFinca";
