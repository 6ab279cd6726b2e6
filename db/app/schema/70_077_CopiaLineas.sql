-- 077 Negocio: the sales order lines that ProcesoCopiaLineas.CopiarPedidoVentaLinea pastes into another
-- order (MPED's lines grid, Ctrl+C on whole rows, Ctrl+V on the new order), by the copied line's key
-- (IDLineaPedido): its article, warehouse, units, quantities, prices, line discounts, amounts, VAT,
-- delivery date and texts. The state, line order, customer's order, centre, order and prompt-payment
-- discounts and priority are left out: the copy takes them from the order it is pasted into.
CREATE VIEW "vNegDatosCopiaPedidoVentaLinea" AS
    SELECT l."IDLineaPedido", l."IDArticulo", l."DescArticulo", l."RefCliente", l."IDAlmacen", l."IDTipoLinea",
           l."IDUdMedida", l."IDUDInterna", l."Factor", l."QPedida", l."QInterna", l."QInterna2", l."UdValoracion",
           l."Precio", l."PrecioA", l."PrecioB", l."Dto1", l."Dto2", l."Dto3", l."Importe", l."ImporteA", l."ImporteB",
           l."IDTipoIva", l."FechaEntrega", l."CContable", l."IDTarifa", l."SeguimientoTarifa", l."PVP", l."ImportePVP",
           l."PrecioCosteA", l."Regalo", l."Especial", l."Texto"
      FROM "tbPedidoVentaLinea" l;
