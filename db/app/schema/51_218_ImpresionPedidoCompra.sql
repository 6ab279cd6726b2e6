-- 218 ImpresionPedidoCompra: the purchase orders to print and mail (MntoPrintPC), whether each was
-- sent (PedidoEnviado, set by PedidoCompraCabecera.PedidoEnviadoEmail), its purchase type and the
-- supplier's mail address. Numbered 51 so it loads after 50_070 (the suppliers' Email).
ALTER TABLE "tbPedidoCompraCabecera" ADD COLUMN IF NOT EXISTS "PedidoEnviado" boolean DEFAULT false;
ALTER TABLE "tbPedidoCompraCabecera" ADD COLUMN IF NOT EXISTS "IDTipoCompra" varchar(10);

CREATE OR REPLACE VIEW "VFrmMntoPrintPC" AS
    SELECT c."IDPedido", c."NPedido", c."IDContador", c."FechaPedido", c."IDProveedor", p."DescProveedor",
           p."Email" AS "EMail", c."IDTipoCompra", c."IDMoneda", COALESCE(c."PedidoEnviado", false) AS "PedidoEnviado",
           c."Estado"
      FROM "tbPedidoCompraCabecera" c
      LEFT JOIN "tbMaestroProveedor" p ON p."IDProveedor" = c."IDProveedor";
