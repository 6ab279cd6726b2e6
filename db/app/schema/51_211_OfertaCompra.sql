-- 211 OfertaCompra: the purchase offer screen (MntoOfertaCompra) and the offers query
-- (ConsOfertasCompra) over 068's offer tables; the order an awarded offer ends in
-- (PrcCrearPedidoCompraOfertaCompra) keeps its offer on its lines.

-- The offer's notes for the supplier and the maintenance work order it is for.
ALTER TABLE "tbOfertaCabecera" ADD COLUMN IF NOT EXISTS "Observaciones" varchar(1000);
ALTER TABLE "tbOfertaCabecera" ADD COLUMN IF NOT EXISTS "IDOT" integer;

-- The supplier an article was last bought from (the offer screen shows it beside the last price).
ALTER TABLE "tbMaestroArticulo" ADD COLUMN IF NOT EXISTS "IDProveedorUltimaCompra" varchar(25);

-- The offer (and its supplier line) a purchase order line comes from (the offer's "Ver Pedido").
ALTER TABLE "tbPedidoCompraLinea" ADD COLUMN IF NOT EXISTS "IDOferta" varchar(25);
ALTER TABLE "tbPedidoCompraLinea" ADD COLUMN IF NOT EXISTS "IDLineaOferta" integer;

-- The offer screen's header and its supplier lines.
CREATE OR REPLACE VIEW "frmMntoOfertaCompra" AS
    SELECT c.* FROM "tbOfertaCabecera" c;

CREATE OR REPLACE VIEW "vctlMntoOfertaLinea" AS
    SELECT l.* FROM "tbOfertaLinea" l;

-- The offers query's lines: 068's columns, then what the query filters and shows besides (the
-- management centre, reply date, grouping, operator of the offer; the contact company and the
-- article's name; Precio, the new price the user types in to update the offered one; the mail and
-- name of the supplier, else of the company, that the grouped offer is mailed to).
CREATE OR REPLACE VIEW "vctlConsOfertasCompraOfertasCompra" AS
    SELECT c."IDOferta", l."IDLineaOferta", c."DescOferta", c."FechaOferta", c."Estado", c."IDArticulo",
           c."QOferta", c."IDUDCompra" AS "IDUDCompraOferta", c."FechaEntrega", c."IDLineaSolicitud", c."IDPedido",
           l."IDProveedor", l."DescProveedor", l."IDUDCompra", l."QCompra", l."Factor", l."PrecioOfertado",
           l."Dto1", l."Dto2", l."Dto3", l."Importe", l."Enviado", l."Confirmado", l."Adjudicado", l."FechaConf",
           l."FechaEntr", l."SuNumOferta", l."IDFormaPago", l."IDCondicionPago", l."IDDiaPago", l."IDFormaEnvio",
           l."IDCondicionEnvio",
           c."IDCentroGestion", c."FechaTopeResp", c."AgrupadorOferta", c."IDOperario" AS "IDOperarioOf",
           l."IDEmpresa", l."DescEmpresa", a."DescArticulo", CAST(NULL AS double precision) AS "Precio",
           coalesce(p."Email", e."Email") AS "EMail", coalesce(p."DescProveedor", e."DescEmpresa") AS "DescContacto"
      FROM "tbOfertaCabecera" c JOIN "tbOfertaLinea" l ON l."IDOferta" = c."IDOferta"
      LEFT JOIN "tbMaestroArticulo" a ON a."IDArticulo" = c."IDArticulo"
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = l."IDProveedor"
      LEFT JOIN "tbMaestroEmpresa" e ON e."IDEmpresa" = l."IDEmpresa";

-- The maintenance work orders' planned lines an offer can be for (the offer screen's work order
-- search, shown by the order's number).
CREATE OR REPLACE VIEW "advMntoPrev" AS
    SELECT pl."IDMntoOTPrev", pl."IDOT", ot."NROT", ot."DescOT", pl."Tipo", pl."IDArticulo", pl."DescArticulo"
      FROM "tbMntoOTPrevLinea" pl JOIN "tbMntoOT" ot ON ot."IDOT" = pl."IDOT";
