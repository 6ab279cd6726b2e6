-- 048 PlanifCompra: an article bought from supplier P048PROV (its tariff, VAT at 21%), in warehouse P048ALM under
-- its reorder point, and the administrator's last purchase planning: a need of 40 of it for a sales
-- order, and that need grouped.
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor, idmoneda) VALUES ('P048PROV', 'Tornillería Planificada', 'EUR') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroalmacen (idalmacen, descalmacen) VALUES ('P048ALM', 'Almacén de planificación') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrotipoiva (idtipoiva, desctipoiva, factor, ivare) VALUES ('G048', 'IVA general 21%', 21, 5.2) ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo, compra, idudcompra, idudinterna, idtipoiva)
VALUES ('P048-ART', 'Tornillo planificado', true, true, 'KG', 'KG', 'G048') ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloproveedor (idproveedor, idarticulo, refproveedor, precio, dto1, udvaloracion, predeterminado, loteminimo, plazoentrega)
VALUES ('P048PROV', 'P048-ART', 'TP-48', 1.5, 20, 1, true, 50, 5) ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloalmacen (idarticulo, idalmacen, predeterminado, stockfisico, puntopedido, stockseguridad, loteminimo)
VALUES ('P048-ART', 'P048ALM', true, 10, 30, 5, 50) ON CONFLICT DO NOTHING;
INSERT INTO tbplanifnecesidadescompra (idusuario, origen, identificador, iddocumento, ndocumento, idarticulo, idarticuloinicial,
                                       idproveedor, cantidad, cantidadneta, necesidad, fechacompra, fechanecesidad, fechaentrega, idgrupo, plazo)
VALUES ('c0000000-0000-0000-0000-000000000001', 3, '990481', '990481', 'PV-P048', 'P048-ART', 'P048-ART',
        'P048PROV', 40, 40, 40, '2027-03-01', '2027-03-06', '2027-03-06', 990481, 5);
INSERT INTO tbplanifnecesidadescompraagrup (idusuario, idgrupo, idarticulo, fechanecesidad, fechacompra, bruto, neto, encurso, stock, stockfinal, necesidad, comprar)
VALUES ('c0000000-0000-0000-0000-000000000001', 990481, 'P048-ART', '2027-03-06', '2027-03-01', 40, 40, 0, 0, 0, 40, 40);
-- The administrator's purchase planning parameters that plan was made with: sales orders and the
-- purchase orders in progress.
INSERT INTO tbplanifparamcompra (idusuario, incluirpedidosventa, incluirordenescompra, diasagrupacion, pec, considerarlote, stockseguridad)
VALUES ('c0000000-0000-0000-0000-000000000001', 1, 1, 0, 0, 0, 0) ON CONFLICT DO NOTHING;
-- ... and that plan's work store for the article: 40 gross and net, nothing in stock or in progress.
INSERT INTO tbplanifalmacentrabajocompras (idusuario, idarticulo, idproveedor, idudcompra, stock, neto, bruto, encurso, lote, plazo,
                                           compra, produccion, comercial, nivelmaximo, tratar, stockseguridad, factor)
VALUES ('c0000000-0000-0000-0000-000000000001', 'P048-ART', 'P048PROV', 'KG', 0, 40, 40, 0, 0, 5, 1, 0, 0, 0, 0, 0, 1);
