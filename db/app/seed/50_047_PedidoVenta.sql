-- 047 PedidoVenta: a customer with a sales order of two lines (one pending, one served in part), the
-- article they sell and a purchase order made from the order for a group's company (its trace).
INSERT INTO tbmaestrocliente (idcliente, desccliente) VALUES ('PV047CLI', 'Ferretería del Puerto');
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo) VALUES ('PV047-ART', 'Tornillo hexagonal', true);
INSERT INTO tbpedidoventacabecera (idpedido, npedido, fechapedido, idcliente, cambioa, cambiob, estado)
VALUES (990471, 'PV047-1', '2026-06-01', 'PV047CLI', 1, 1, 0);
INSERT INTO tbpedidoventalinea (idlineapedido, idpedido, idarticulo, descarticulo, qpedida, qservida, precio, udvaloracion, importe, estado)
VALUES (990471, 990471, 'PV047-ART', 'Tornillo hexagonal', 100, 0, 0.5, 1, 50, 0),
       (990472, 990471, 'PV047-ART', 'Tornillo hexagonal', 40, 10, 0.5, 1, 20, 1);
-- The order's served line went out on a delivery note, invoiced.
INSERT INTO tbalbaranventacabecera (idalbaran, nalbaran, fechaalbaran, idcliente) VALUES (990471, 'AV047-1', '2026-06-05', 'PV047CLI');
INSERT INTO tbalbaranventalinea (idlineaalbaran, idalbaran, idpedido, idlineapedido, idarticulo, descarticulo)
VALUES (990471, 990471, 990471, 990472, 'PV047-ART', 'Tornillo hexagonal');
INSERT INTO tbfacturaventacabecera (idfactura, nfactura, fechafactura, idcliente) VALUES (990471, 'FV047-1', '2026-06-30', 'PV047CLI');
INSERT INTO tbfacturaventalinea (idlineafactura, idfactura, idlineaalbaran, idarticulo)
VALUES (990471, 990471, 990471, 'PV047-ART');
-- A second order of the customer, from which a purchase order was made for a group's company that
-- has not served it yet (its trace).
INSERT INTO tbpedidoventacabecera (idpedido, npedido, fechapedido, idcliente, cambioa, cambiob, estado)
VALUES (990475, 'PV047-2', '2026-06-02', 'PV047CLI', 1, 1, 0);
INSERT INTO tbpedidocompracabecera (idpedido, npedido, fechapedido) VALUES (990475, 'PC047-1', '2026-06-02');
INSERT INTO tbgrppedidoventacompralinea (idlineapcprincipal, idpcprincipal, idpvprincipal) VALUES (990475, 990475, 990475);
