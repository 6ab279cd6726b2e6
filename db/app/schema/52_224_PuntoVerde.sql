-- 224 PuntoVerde: the green-dot (Punto Verde) fee of the items and the packaging masters it is
-- declared by (Negocio's EcoTipoProducto, EcoTipoMaterial, EcoTipoSubMaterial, EcoTipoEnvase,
-- EcoComerIndus); the items' list the fee is set on (frmMntoPuntoVerde), the invoiced items of the
-- yearly declaration (vEcoPuntoVerdeFacturado) and the glass packages delivered
-- (vEcoVidrioAlbaran: items of a glass material). Numbered 52 so it loads after 51_016 (the
-- customers' type).
CREATE TABLE "tbEcoTipoProducto" (
    "IDTipoProducto" varchar(10) NOT NULL PRIMARY KEY,
    "DescTipoProducto" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbEcoTipoMaterial" (
    "IDTipoMaterial" varchar(10) NOT NULL PRIMARY KEY,
    "DescTipoMaterial" varchar(100),
    "Vidrio" boolean DEFAULT false,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbEcoTipoSubMaterial" (
    "IDTipoSubMaterial" varchar(10) NOT NULL PRIMARY KEY,
    "IDTipoMaterial" varchar(10) NOT NULL REFERENCES "tbEcoTipoMaterial" ("IDTipoMaterial"),
    "DescTipoSubMaterial" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbEcoTipoEnvase" (
    "IDTipoEnvase" varchar(10) NOT NULL PRIMARY KEY,
    "DescTipoEnvase" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbEcoComerIndus" (
    "IDComerIndus" varchar(10) NOT NULL PRIMARY KEY,
    "DescComerIndus" varchar(100),
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "PuntoVerde" double precision DEFAULT 0;
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "Volumen" double precision;
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "PesoEnvase" double precision;
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDTipoProducto" varchar(10);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDTipoMaterial" varchar(10);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDTipoSubMaterial" varchar(10);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDTipoEnvase" varchar(10);
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDComerIndus" varchar(10);

CREATE OR REPLACE VIEW "frmMntoPuntoVerde" AS
    SELECT a."IDArticulo", a."DescArticulo", a."IDTipo", a."IDFamilia", a."IDSubfamilia", a."Volumen",
           a."PesoEnvase", a."IDTipoProducto", a."IDTipoMaterial", a."IDTipoSubMaterial", a."IDTipoEnvase",
           a."IDComerIndus", a."PuntoVerde"
      FROM "tbMaestroArticulo" a;

CREATE OR REPLACE VIEW "vEcoPuntoVerdeFacturado" AS
    SELECT l."IDFactura", c."FechaFactura", l."IDArticulo", l."Cantidad", a."PuntoVerde", a."PesoEnvase",
           a."IDTipoProducto", tp."DescTipoProducto", a."IDTipoMaterial", tm."DescTipoMaterial",
           a."IDTipoSubMaterial", ts."DescTipoSubMaterial", a."IDTipoEnvase", te."DescTipoEnvase",
           a."IDComerIndus", ci."DescComerIndus"
      FROM "tbFacturaVentaLinea" l
      JOIN "tbFacturaVentaCabecera" c ON c."IDFactura" = l."IDFactura"
      JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
      LEFT JOIN "tbEcoTipoProducto" tp ON tp."IDTipoProducto" = a."IDTipoProducto"
      LEFT JOIN "tbEcoTipoMaterial" tm ON tm."IDTipoMaterial" = a."IDTipoMaterial"
      LEFT JOIN "tbEcoTipoSubMaterial" ts ON ts."IDTipoSubMaterial" = a."IDTipoSubMaterial"
      LEFT JOIN "tbEcoTipoEnvase" te ON te."IDTipoEnvase" = a."IDTipoEnvase"
      LEFT JOIN "tbEcoComerIndus" ci ON ci."IDComerIndus" = a."IDComerIndus"
     WHERE COALESCE(a."PuntoVerde", 0) <> 0;

CREATE OR REPLACE VIEW "vEcoVidrioAlbaran" AS
    SELECT l."IDLineaAlbaran", c."IDAlbaran", c."FechaAlbaran", c."IDCliente", cl."IDZona", cl."IDMercado",
           cl."IDTipoCliente", l."IDArticulo", a."DescArticulo", a."IDTipo", a."IDFamilia", a."IDSubfamilia",
           a."IDTipoMaterial", a."IDTipoSubMaterial", a."IDTipoEnvase", a."PesoEnvase", a."PuntoVerde", l."QServida"
      FROM "tbAlbaranVentaLinea" l
      JOIN "tbAlbaranVentaCabecera" c ON c."IDAlbaran" = l."IDAlbaran"
      JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
      JOIN "tbEcoTipoMaterial" m ON m."IDTipoMaterial" = a."IDTipoMaterial"
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
     WHERE m."Vidrio";
