-- 001 ActualizacionAlbaranVenta: two articles kept in stock in one warehouse (one managed by lots,
-- with its lot), a customer and two of its delivery notes whose lines' stock is still to update.
INSERT INTO tbmaestroudmedida (idudmedida, descudmedida) VALUES ('V001U', 'Unidad') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroalmacen (idalmacen, descalmacen) VALUES ('V001ALM', 'Almacén de expedición') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocliente (idcliente, desccliente, idmoneda) VALUES ('V001CLI', 'Ferretería del Puerto', 'EUR') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo, idudventa, idudinterna, gestionstockporlotes)
VALUES ('V001-ART', 'Bisagra de acero', true, 'V001U', 'V001U', false),
       ('V001-LOT', 'Pintura esmalte', true, 'V001U', 'V001U', true) ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloalmacen (idarticulo, idalmacen, predeterminado, stockfisico)
VALUES ('V001-ART', 'V001ALM', true, 100), ('V001-LOT', 'V001ALM', true, 40) ON CONFLICT DO NOTHING;
INSERT INTO tbalbaranventacabecera (idalbaran, nalbaran, fechaalbaran, idcliente, idmoneda, cambioa, cambiob, estado)
VALUES (990011, 'AV-V001-1', '2026-06-10', 'V001CLI', 'EUR', 1, 1, 0),
       (990012, 'AV-V001-2', '2026-06-11', 'V001CLI', 'EUR', 1, 1, 0);
INSERT INTO tbalbaranventalinea (idlineaalbaran, idalbaran, idarticulo, descarticulo, idalmacen, idudmedida, qservida, qinterna,
                                 precio, udvaloracion, importe, importea, importeb, estadostock, estadofactura, tipolineaalbaran)
VALUES (990013, 990011, 'V001-ART', 'Bisagra de acero', 'V001ALM', 'V001U', 5, 5, 2, 1, 10, 10, 10, 0, 0, 0),
       (990014, 990012, 'V001-LOT', 'Pintura esmalte', 'V001ALM', 'V001U', 4, 4, 8, 1, 32, 32, 32, 0, 0, 0),
       (990015, 990012, 'V001-ART', 'Bisagra de acero', 'V001ALM', 'V001U', 3, 3, 2, 1, 6, 6, 6, 0, 0, 0);
