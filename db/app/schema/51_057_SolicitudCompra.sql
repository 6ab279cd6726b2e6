-- 057 SolicitudCompra: the purchase request screen (MntoSolicitudCompra: header and lines) and the
-- request management query (CIGestionDeSolicitud), over 068's request tables. Numbered 51 so it
-- loads after 50_068 (the request tables), 50_075 (maintenance orders) and 50_078 (works).

-- A line's own remarks (the lines grid's Observaciones cell, edited through FormularioTexto).
ALTER TABLE "tbSolicitudCompraLinea" ADD COLUMN IF NOT EXISTS "Observaciones" varchar(1000);

-- The request screen's header.
CREATE OR REPLACE VIEW "frmMntoSolicitudCompra" AS
    SELECT c."IDSolicitud", c."IDContador", c."DescSolicitud", c."FechaSolicitud", c."FechaTopeResp",
           c."IDOperario", o."DescOperario", c."IDCentroGestion", c."IDAlmacen", c."IDObra", c."IDTrabajo",
           c."Observaciones", c."FechaCreacionAudi", c."FechaModificacionAudi", c."UsuarioAudi"
      FROM "tbSolicitudCompraCabecera" c
      LEFT JOIN "tbMaestroOperario" o ON o."IDOperario" = c."IDOperario";

-- The request screen's lines: the supplier's name, the maintenance order (IDOT, NROT) of the
-- planned line the request came from, the work's number and task code.
CREATE OR REPLACE VIEW "vFrmMntoSolicitudCompraLinea" AS
    SELECT l."IDLineaSolicitud", l."IDSolicitud", l."IDArticulo", l."DescArticulo", l."IDUdCompra", l."IDAlmacen",
           l."FechaEntrega", l."FechaTopeResp", l."QSolicitada", l."QTramitada", l."QPendiente", l."IDProveedor",
           p."DescProveedor", l."Precio", l."Dto1", l."Dto2", l."Dto3", l."UDValoracion", l."Estado", l."FechaEstado",
           l."Observaciones", l."IDMntoOTPrev", ot."IDOT", ot."NROT", l."IDObra", ob."NObra", l."IDTrabajo",
           tr."CodTrabajo", l."IDLineaMaterial", l."FechaCreacionAudi", l."FechaModificacionAudi", l."UsuarioAudi"
      FROM "tbSolicitudCompraLinea" l
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = l."IDProveedor"
      LEFT JOIN "tbMntoOTPrevLinea" pl ON pl."IDMntoOTPrev" = l."IDMntoOTPrev"
      LEFT JOIN "tbMntoOT" ot ON ot."IDOT" = pl."IDOT"
      LEFT JOIN "tbObraCabecera" ob ON ob."IDObra" = l."IDObra"
      LEFT JOIN "tbObraTrabajo" tr ON tr."IDTrabajo" = l."IDTrabajo";

-- The request management query: every line with its request's date, operator and management
-- centre, the supplier's name and whether the line has remarks (TieneObservaciones, their length).
CREATE OR REPLACE VIEW "vCIGestionDeSolicitudes" AS
    SELECT l."IDLineaSolicitud", l."IDSolicitud", c."DescSolicitud", c."FechaSolicitud", c."IDOperario",
           c."IDCentroGestion", l."IDArticulo", l."DescArticulo", l."IDUdCompra",
           l."IDAlmacen", l."FechaEntrega", l."FechaTopeResp", l."QSolicitada", l."QTramitada", l."QPendiente",
           l."IDProveedor", p."DescProveedor", l."Precio", l."Dto1", l."Dto2", l."Dto3", l."UDValoracion",
           l."Estado", l."FechaEstado", l."Observaciones", COALESCE(length(l."Observaciones"), 0) AS "TieneObservaciones"
      FROM "tbSolicitudCompraLinea" l
      JOIN "tbSolicitudCompraCabecera" c ON c."IDSolicitud" = l."IDSolicitud"
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = l."IDProveedor";
