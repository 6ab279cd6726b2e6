-- 002 AlbaranVenta: a customer served through a distributor, an article kept in stock in one
-- warehouse, the notes' counter (the default of the sales delivery notes), a delivery note with its
-- line whose stock is still to update, a delivery made through the distributor not credited yet,
-- and a sales order with a line pending to deliver.
INSERT INTO tbmaestroudmedida (idudmedida, descudmedida) VALUES ('V002U', 'Unidad') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroalmacen (idalmacen, descalmacen) VALUES ('V002ALM', 'Almacén de ventas') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrotipoiva (idtipoiva, desctipoiva, factor) VALUES ('V002G', 'IVA general 21%', 21) ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocliente (idcliente, desccliente, cifcliente, idmoneda) VALUES
    ('V002CLI', 'Suministros Alameda', 'B00000002', 'EUR'),
    ('V002DIS', 'Distribuciones del Norte', 'B00000003', 'EUR') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo, idudventa, idudinterna, gestionstockporlotes, idtipoiva)
VALUES ('V002-ART', 'Tornillo hexagonal', true, 'V002U', 'V002U', false, 'V002G') ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloalmacen (idarticulo, idalmacen, predeterminado, stockfisico)
VALUES ('V002-ART', 'V002ALM', true, 500) ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocontador (idcontador, desccontador, texto, contador, longitud, numerico)
VALUES ('AV002', 'Albaranes de venta', 'AV', 1, 6, false) ON CONFLICT DO NOTHING;
INSERT INTO tbentidadcontador (entidad, idcontador, predeterminado) VALUES ('AlbaranVentaCabecera', 'AV002', true) ON CONFLICT DO NOTHING;
INSERT INTO tbalbaranventacabecera (idalbaran, nalbaran, idcontador, fechaalbaran, idcliente, idmoneda, cambioa, cambiob, estado,
                                    idclientedistribuidor, baseimponible, impiva, imptotal)
VALUES (990021, 'AV-V002-1', 'AV002', '2026-06-15', 'V002CLI', 'EUR', 1, 1, 0, NULL, 20, 4.2, 24.2),
       (990022, 'AV-V002-2', 'AV002', '2026-06-16', 'V002CLI', 'EUR', 1, 1, 0, 'V002DIS', 30, 6.3, 36.3);
INSERT INTO tbalbaranventalinea (idlineaalbaran, idalbaran, idarticulo, descarticulo, idalmacen, idudmedida, idtipoiva, qservida, qinterna,
                                 precio, udvaloracion, importe, importea, importeb, estadostock, estadofactura, tipolineaalbaran)
VALUES (990023, 990021, 'V002-ART', 'Tornillo hexagonal', 'V002ALM', 'V002U', 'V002G', 10, 10, 2, 1, 20, 20, 20, 0, 0, 0),
       (990024, 990022, 'V002-ART', 'Tornillo hexagonal', 'V002ALM', 'V002U', 'V002G', 15, 15, 2, 1, 30, 30, 30, 0, 0, 0);
INSERT INTO tbpedidoventacabecera (idpedido, npedido, fechapedido, idcliente, idmoneda, cambioa, cambiob, estado)
VALUES (990025, 'PV-V002-1', '2026-06-14', 'V002CLI', 'EUR', 1, 1, 0);
INSERT INTO tbpedidoventalinea (idlineapedido, idpedido, idarticulo, descarticulo, idalmacen, idudmedida, idtipoiva, qpedida, qservida,
                                precio, udvaloracion, importe, importea, importeb, estado)
VALUES (990026, 990025, 'V002-ART', 'Tornillo hexagonal', 'V002ALM', 'V002U', 'V002G', 8, 0, 2, 1, 16, 16, 16, 0);
