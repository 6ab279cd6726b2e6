-- 222 Promocion: a promotion (MntoPromocion: tbPromocionCabecera of 016, with its tariff and
-- counter), its article lines (PromocionLinea), their gifts (PromocionRegalo) and its customers
-- (ClientePromocion, 016). After 51_016, which declares the header and the customers' table.
ALTER TABLE "tbPromocionCabecera" ADD COLUMN IF NOT EXISTS "IDTarifa" varchar(10);
ALTER TABLE "tbPromocionCabecera" ADD COLUMN IF NOT EXISTS "IDContador" varchar(10);

CREATE TABLE "tbPromocionLinea" (
    "IDPromocionLinea" integer NOT NULL PRIMARY KEY,
    "IDPromocion" varchar(25) NOT NULL,
    "IDArticulo" varchar(25),
    "QPedida" double precision DEFAULT 1,
    "QMinPedido" double precision DEFAULT 0,
    "QMaxPedido" double precision DEFAULT 0,
    "QMaxPromocionable" double precision DEFAULT 0,
    "QPromocionada" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE "tbPromocionRegalo" (
    "IDPromocionRegalo" integer NOT NULL PRIMARY KEY,
    "IDPromocionLinea" integer NOT NULL,
    "IDArticuloRegalo" varchar(25),
    "QRegalo" double precision DEFAULT 1,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE VIEW "frmMntoPromocion" AS
    SELECT p.*, t."DescTarifa"
      FROM "tbPromocionCabecera" p
      LEFT JOIN "tbMaestroTarifa" t ON t."IDTarifa" = p."IDTarifa";

CREATE VIEW "vFrmMntoPromocionLinea" AS
    SELECT l.*, a."DescArticulo"
      FROM "tbPromocionLinea" l
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo";

CREATE VIEW "vFrmMntoPromocionRegalo" AS
    SELECT r.*, a."DescArticulo" AS "DescArticuloRegalo"
      FROM "tbPromocionRegalo" r
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = r."IDArticuloRegalo";

CREATE VIEW "vFrmMntoPromocionCliente" AS
    SELECT cp.*, c."DescCliente"
      FROM "tbClientePromocion" cp
      LEFT JOIN "tbMaestroCliente" c ON c."IDCliente" = cp."IDCliente";
