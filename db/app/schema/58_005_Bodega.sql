-- 005 Bodega: the views of the operation types' lines (BdgTipoOperacion), with the descriptions of
-- the articles, machines, workers and article types/families they name (their masters' tables are
-- declared by earlier parts, hence a later file).
CREATE OR REPLACE VIEW "frmBdgTipoOperacionMaterial" AS
SELECT m."IDTipoOperacion", m."IDArticulo", a."DescArticulo", m."Cantidad"
FROM "tbBdgTipoOperacionMaterial" m LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = m."IDArticulo";

CREATE OR REPLACE VIEW "frmBdgTipoOperacionCentro" AS
SELECT c."IDTipoOperacion", c."IDCentro", mc."DescCentro", c."Tiempo", c."PorCantidad"
FROM "tbBdgTipoOperacionCentro" c LEFT JOIN "tbMaestroCentro" mc ON mc."IDCentro" = c."IDCentro";

CREATE OR REPLACE VIEW "frmBdgTipoOperacionMod" AS
SELECT o."IDTipoOperacion", o."IDOperario", mo."DescOperario", o."Tiempo"
FROM "tbBdgTipoOperacionMod" o LEFT JOIN "tbMaestroOperario" mo ON mo."IDOperario" = o."IDOperario";

CREATE OR REPLACE VIEW "frmBdgTipoOperacionRepartoCoste" AS
SELECT r."IDRepartoCoste", r."IDTipoOperacion", r."IDTipo", t."DescTipo", r."IDFamilia", f."DescFamilia", r."Porcentaje"
FROM "tbBdgTipoOperacionRepartoCoste" r
LEFT JOIN "tbMaestroTipoArticulo" t ON t."IDTipo" = r."IDTipo"
LEFT JOIN "tbMaestroFamilia" f ON f."IDTipo" = r."IDTipo" AND f."IDFamilia" = r."IDFamilia";

-- The varieties' clones (BdgClonesVariedades) with the description of their variety.
CREATE OR REPLACE VIEW "frmBdgClonVariedad" AS
SELECT c."IDClonVariedad", c."DescClonVariedad", c."IDVariedad", v."DescVariedad"
FROM "tbBdgClonVariedad" c LEFT JOIN "tbBdgVariedad" v ON v."IDVariedad" = c."IDVariedad";

-- The vineyards' farms, who works them (with the supplier's name) and the field work targets.
CREATE OR REPLACE VIEW "frmBdgExplotacionFinca" AS
SELECT e."IDExplotacionFinca", e."DescExplotacionFinca" FROM "tbBdgExplotacionFinca" e;

CREATE OR REPLACE VIEW "vBdgFrmExplotadorFincas" AS
SELECT x."IDExplotadorFincas", x."DescExplotadorFincas", x."IDProveedor", p."DescProveedor"
FROM "tbBdgExplotadorFincas" x LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = x."IDProveedor";

CREATE OR REPLACE VIEW "vBdgMntoObjetivosCampo" AS
SELECT o."IDObjetivoCampo", o."DescObjetivoCampo", o."ObjetivoDia", o."PremioUnidad", o."HorasJornada", o."Vigencia"
FROM "tbBdgObjetivosCampo" o;

-- The variables of each analysis (BdgAnalisis) with their description and unit (116's variables).
CREATE OR REPLACE VIEW "frmBdgAnalisisVariable" AS
SELECT av."IDAnalisis", av."IDVariable", v."DescVariable", v."UdMedida", av."Orden", av."Minimo", av."Maximo"
FROM "tbBdgAnalisisVariable" av LEFT JOIN "tbBdgVariable" v ON v."IDVariable" = av."IDVariable";
