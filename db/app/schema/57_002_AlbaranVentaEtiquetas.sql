-- 002 AlbaranVenta: the label types (tbMaestroTipoEtiqueta) the note's printing offers (FuncionesEtiqueta
-- TiposDeEtiqueta, frmImprimir, frmImprimirSoloEti): the type a customer without its own takes for its
-- containers and for its boxes, the report each prints with and the rows and columns of its sheet.
ALTER TABLE "tbMaestroTipoEtiqueta" ADD COLUMN IF NOT EXISTS "PredeterminadaContenedor" boolean DEFAULT false;
ALTER TABLE "tbMaestroTipoEtiqueta" ADD COLUMN IF NOT EXISTS "PredeterminadaCaja" boolean DEFAULT false;
ALTER TABLE "tbMaestroTipoEtiqueta" ADD COLUMN IF NOT EXISTS "Informe" varchar(50);
ALTER TABLE "tbMaestroTipoEtiqueta" ADD COLUMN IF NOT EXISTS "Filas" integer DEFAULT 0;
ALTER TABLE "tbMaestroTipoEtiqueta" ADD COLUMN IF NOT EXISTS "Columnas" integer DEFAULT 0;

-- The units a container of the article holds, and those a box and a container hold for a customer
-- (FuncionesEtiqueta DatosPacking: the customer's first, else the article's); the container each
-- package of a note's packing list goes in (frmPackingList, GenerarPacking).
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "QContenedor" double precision DEFAULT 0;
ALTER TABLE "tbArticuloCliente" ADD COLUMN IF NOT EXISTS "QEmbalaje" double precision DEFAULT 0;
ALTER TABLE "tbArticuloCliente" ADD COLUMN IF NOT EXISTS "QContenedor" double precision DEFAULT 0;
ALTER TABLE "tbAlbaranVentaBulto" ADD COLUMN IF NOT EXISTS "NContenedor" integer;

-- What the note's labels print that nothing kept: the article's safety and regulation marks and the
-- person to ask for at the delivery address.
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "Seguridad" boolean DEFAULT false;
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "Reglamentacion" boolean DEFAULT false;
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "SeguridadReglamentacion" boolean DEFAULT false;
ALTER TABLE "tbClienteDireccion" ADD COLUMN IF NOT EXISTS "NombreContacto" varchar(100);

-- The box labels of a note (FuncionesEtiqueta ComprobarPackingList, DataTableEtiCaja): for each line
-- of its packing list and quantity a box holds, the number of boxes (NumEtiqueta), with the line's
-- article, lot and place, the customer's reference and the delivery address.
CREATE OR REPLACE VIEW "vFrmAlbaranVentaBultoCaja" AS
    SELECT b."IDAlbaran", b."IDLineaAlbaran", l."IDArticulo", coalesce(l."DescArticulo", a."DescArticulo") AS "DescArticulo",
           l."Lote", l."Ubicacion", l."Revision", c."FechaAlbaran", c."PedidoCliente",
           cl."DescCliente", cl."ReferenciaProveedor", cl."IDContCodBarras", ac."RefCliente", ac."DescRefCliente",
           b."Cantidad" AS "CantidadET", count(*)::integer AS "NumEtiqueta",
           coalesce(a."PesoNeto", 0) AS "PesoNeto", coalesce(a."PesoBruto", 0) AS "PesoBruto",
           d."Direccion", d."CodPostal", d."Poblacion", d."Provincia"
      FROM "tbAlbaranVentaBulto" b
      JOIN "tbAlbaranVentaLinea" l ON l."IDLineaAlbaran" = b."IDLineaAlbaran"
      JOIN "tbAlbaranVentaCabecera" c ON c."IDAlbaran" = b."IDAlbaran"
      JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
      LEFT JOIN "tbArticuloCliente" ac ON ac."IDArticulo" = l."IDArticulo" AND ac."IDCliente" = c."IDCliente"
      LEFT JOIN "tbClienteDireccion" d ON d."IDDireccion" = c."IDDireccion"
     GROUP BY b."IDAlbaran", b."IDLineaAlbaran", l."IDArticulo", l."DescArticulo", a."DescArticulo", l."Lote", l."Ubicacion",
              l."Revision", c."FechaAlbaran", c."PedidoCliente", cl."DescCliente", cl."ReferenciaProveedor", cl."IDContCodBarras",
              ac."RefCliente", ac."DescRefCliente", b."Cantidad", a."PesoNeto", a."PesoBruto",
              d."Direccion", d."CodPostal", d."Poblacion", d."Provincia";

-- The container labels of a note (DataTableEtiContenedor): for each container of its packing list
-- and line in it, its boxes (NumeroCajas) and units (QServida), the note's number of containers
-- (CantidadPalet), with the article and the delivery address.
CREATE OR REPLACE VIEW "vFrmAlbaranVentaBultoContenedor" AS
    SELECT b."IDAlbaran", b."NContenedor" AS "NumeroContenedor", b."IDLineaAlbaran", l."IDArticulo",
           coalesce(l."DescArticulo", a."DescArticulo") AS "DescArticulo", l."Lote", l."Revision", c."FechaAlbaran", c."PedidoCliente",
           cl."DescCliente", cl."ReferenciaProveedor", cl."IDContCodBarras", cl."Email", ac."RefCliente", ac."DescRefCliente",
           count(*)::integer AS "NumeroCajas", sum(b."Cantidad") AS "QServida",
           (SELECT count(DISTINCT t."NContenedor") FROM "tbAlbaranVentaBulto" t WHERE t."IDAlbaran" = b."IDAlbaran")::integer AS "CantidadPalet",
           coalesce(a."PesoNeto", 0) AS "PesoNeto", coalesce(a."PesoBruto", 0) AS "PesoBruto",
           a."Seguridad", a."Reglamentacion", a."SeguridadReglamentacion",
           d."Direccion", d."CodPostal", d."Poblacion", d."Provincia", p."DescPais", d."Telefono", d."NombreContacto"
      FROM "tbAlbaranVentaBulto" b
      JOIN "tbAlbaranVentaLinea" l ON l."IDLineaAlbaran" = b."IDLineaAlbaran"
      JOIN "tbAlbaranVentaCabecera" c ON c."IDAlbaran" = b."IDAlbaran"
      JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = l."IDArticulo"
      LEFT JOIN "tbArticuloCliente" ac ON ac."IDArticulo" = l."IDArticulo" AND ac."IDCliente" = c."IDCliente"
      LEFT JOIN "tbClienteDireccion" d ON d."IDDireccion" = c."IDDireccion"
      LEFT JOIN "tbMaestroPais" p ON p."IDPais" = d."IDPais"
     GROUP BY b."IDAlbaran", b."NContenedor", b."IDLineaAlbaran", l."IDArticulo", l."DescArticulo", a."DescArticulo", l."Lote",
              l."Revision", c."FechaAlbaran", c."PedidoCliente", cl."DescCliente", cl."ReferenciaProveedor", cl."IDContCodBarras",
              cl."Email", ac."RefCliente", ac."DescRefCliente", a."PesoNeto", a."PesoBruto", a."Seguridad", a."Reglamentacion",
              a."SeguridadReglamentacion", d."Direccion", d."CodPostal", d."Poblacion", d."Provincia", p."DescPais", d."Telefono",
              d."NombreContacto";

-- The carrier's note of the notes (MntoAlbaranVenta "Imprimir Documentación", NotaTransportista):
-- each note with its customer, address, shipping method and carrier's note number, its boxes and
-- gross weight; the range of notes and dates a grouped line covers is left for the code to fill.
CREATE OR REPLACE VIEW "vRptNotaTransportistaAgrupada" AS
    SELECT c."IDAlbaran", c."NAlbaran", c."FechaAlbaran", c."IDCliente", cl."DescCliente", cl."CifCliente",
           c."IDDireccion", d."Direccion", d."CodPostal", d."Poblacion", d."Provincia", c."IDFormaEnvio", c."NotaTransportista",
           coalesce(c."NBultos", 0) AS "totcajas", coalesce(c."PesoBrutoManual", c."PesoBruto", 0) AS "PesoBrutoTotal",
           CAST(NULL AS integer) AS "IDAlbaranDesde", CAST(NULL AS integer) AS "IDAlbaranHasta",
           CAST(NULL AS timestamp) AS "FechaDesde", CAST(NULL AS timestamp) AS "FechaHasta"
      FROM "tbAlbaranVentaCabecera" c
      LEFT JOIN "tbMaestroCliente" cl ON cl."IDCliente" = c."IDCliente"
      LEFT JOIN "tbClienteDireccion" d ON d."IDDireccion" = c."IDDireccion";
