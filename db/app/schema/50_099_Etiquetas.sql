-- 099 Etiquetas: the shipping labels of sales delivery note lines (EtiquetasExpedicion, view
-- vfrmEtiExpedicion) and the receiving labels of purchase delivery note lines (EtiquetasRecepcion,
-- view vfrmEtiRecepcion); the company details printed on them (DatosEmpresa) and the packages of a
-- sales line (AlbaranVentaBulto), one label a package.
-- Purchase delivery notes, declared as 196 Comercial declares them (it loads after this file).
CREATE TABLE IF NOT EXISTS "tbAlbaranCompraCabecera" (
    "IDAlbaran" integer NOT NULL PRIMARY KEY,
    "NAlbaran" varchar(25),
    "IDContador" varchar(10),
    "FechaAlbaran" timestamp,
    "IDProveedor" varchar(25),
    "IDMoneda" varchar(10),
    "CambioA" double precision DEFAULT 1,
    "CambioB" double precision DEFAULT 1,
    "Estado" integer DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);
CREATE TABLE IF NOT EXISTS "tbAlbaranCompraLinea" (
    "IDLineaAlbaran" integer NOT NULL PRIMARY KEY,
    "IDAlbaran" integer NOT NULL,
    "IDPedido" integer,
    "IDLineaPedido" integer,
    "IDArticulo" varchar(25),
    "DescArticulo" varchar(300),
    "IDAlmacen" varchar(10),
    "IDUdMedida" varchar(10),
    "QServida" double precision DEFAULT 0,
    "Precio" double precision DEFAULT 0,
    "Dto1" double precision DEFAULT 0,
    "Dto2" double precision DEFAULT 0,
    "Dto3" double precision DEFAULT 0,
    "UdValoracion" double precision DEFAULT 1,
    "Importe" double precision DEFAULT 0,
    "ImporteA" double precision DEFAULT 0,
    "ImporteB" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbDatosEmpresa" (
    "IDEmpresa" varchar(10) NOT NULL PRIMARY KEY,
    "DescEmpresa" varchar(300),
    "RazonSocial" varchar(300),
    "Cif" varchar(25),
    "Direccion" varchar(300),
    "CodPostal" varchar(10),
    "Poblacion" varchar(100),
    "Provincia" varchar(100),
    "IDPais" varchar(10),
    "Telefono" varchar(25),
    "Fax" varchar(25),
    "EMail" varchar(100),
    "Web" varchar(100),
    "Logo" bytea,
    "LogoInforme" bytea,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

CREATE TABLE IF NOT EXISTS "tbAlbaranVentaBulto" (
    "IDBulto" integer NOT NULL PRIMARY KEY,
    "IDAlbaran" integer,
    "IDLineaAlbaran" integer,
    "NEmbalaje" integer,
    "Cantidad" double precision DEFAULT 0,
    "FechaCreacionAudi" timestamp,
    "FechaModificacionAudi" timestamp,
    "UsuarioAudi" varchar(50)
);

-- The units a package of the article holds (the labels of a line are its quantity over it), its
-- counter of barcode label numbers; the customer's number for the company as its supplier; the
-- supplier's own delivery note number.
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "QEmbalaje" double precision DEFAULT 0;
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "NivelPlano" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "ReferenciaProveedor" varchar(25);
ALTER TABLE "tbMaestroCliente" ADD COLUMN IF NOT EXISTS "IDContCodBarras" varchar(10);
ALTER TABLE "tbAlbaranCompraCabecera" ADD COLUMN IF NOT EXISTS "SuAlbaran" varchar(25);

CREATE VIEW "vfrmEtiExpedicion" AS
    SELECT l."IDLineaAlbaran", l."IDAlbaran", c."NAlbaran", c."FechaAlbaran", c."FechaAlbaran" AS "FechaAlta",
           c."IDCliente", cl."DescCliente", l."IDArticulo", coalesce(l."DescArticulo", a."DescArticulo") AS "DescArticulo",
           ac."RefCliente", ac."DescRefCliente", cl."ReferenciaProveedor", cl."IDContCodBarras",
           l."QServida",
           CAST(CASE WHEN coalesce(a."QEmbalaje", 0) > 0 THEN ceil(l."QServida" / a."QEmbalaje") ELSE 1 END AS double precision) AS "QEtiEmbalaje",
           (SELECT min(lt."Lote") FROM "tbAlbaranVentaLote" lt WHERE lt."IDLineaAlbaran" = l."IDLineaAlbaran") AS "NSerie",
           a."NivelPlano", coalesce(a."PesoNeto", 0) AS "PesoNeto", coalesce(a."PesoBruto", 0) AS "PesoBruto",
           d."Direccion", d."CodPostal", d."Poblacion", d."Provincia", p."DescPais"
      FROM "tbAlbaranVentaLinea" l
      JOIN "tbAlbaranVentaCabecera" c ON c."IDAlbaran" = l."IDAlbaran"
      JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
      LEFT JOIN "tbArticuloCliente" ac ON ac."IDArticulo" = l."IDArticulo" AND ac."IDCliente" = c."IDCliente"
      LEFT JOIN "tbClienteDireccion" d ON d."IDDireccion" = c."IDDireccion"
      LEFT JOIN "tbMaestroPais" p ON p."IDPais" = d."IDPais";

CREATE VIEW "vfrmEtiRecepcion" AS
    SELECT l."IDLineaAlbaran", l."IDAlbaran", c."NAlbaran", c."SuAlbaran", c."FechaAlbaran",
           c."IDProveedor", pr."DescProveedor", l."IDArticulo", coalesce(l."DescArticulo", a."DescArticulo") AS "DescArticulo",
           ap."RefProveedor", CAST(NULL AS varchar(300)) AS "DescRefProveedor", l."QServida",
           CAST(NULL AS varchar(25)) AS "Lote",
           pr."Direccion", pr."CodPostal", pr."Poblacion", pr."Provincia", p."DescPais"
      FROM "tbAlbaranCompraLinea" l
      JOIN "tbAlbaranCompraCabecera" c ON c."IDAlbaran" = l."IDAlbaran"
      JOIN "tbMaestroProveedor" pr ON pr."IDProveedor" = c."IDProveedor"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
      LEFT JOIN "tbArticuloProveedor" ap ON ap."IDArticulo" = l."IDArticulo" AND ap."IDProveedor" = c."IDProveedor"
      LEFT JOIN "tbMaestroPais" p ON p."IDPais" = pr."IDPais";
