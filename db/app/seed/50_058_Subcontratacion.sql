-- 058 Subcontratacion: a work order OF058-0001 for 20 tables P045-MESA (045's seed) whose varnishing
-- (sequence 20) is done outside by supplier P046PROV at 1.5 a unit (its route operation 990582's
-- scale), counted in units (V001U); its subcontracting purchase order P058-0001 sent a first 8 of them.
UPDATE tbmaestroarticulo SET idudinterna = 'V001U' WHERE idarticulo = 'P045-MESA';
INSERT INTO tbordenfabricacion (idorden, norden, idarticulo, idalmacen, idcentrogestion, estado, prioridad, qfabricar, qfabricada,
                                fechacreacion, fechainicio, fechafin, parammaterial, paramterminado, idestructura, idruta, texto)
VALUES (990580, 'OF058-0001', 'P045-MESA', 'A4ALM', 'CG01', 2, 1, 20, 0,
        DATE '2026-02-02', DATE '2026-02-03', DATE '2026-02-10', 1, 2, 'E1', 'R1', 'Mesas barnizadas fuera')
ON CONFLICT DO NOTHING;
INSERT INTO tbordenruta (idordenruta, idorden, norden, idrutaop, secuencia, tipooperacion, idoperacion, descoperacion,
                         idproveedor, qfabricar, qbuena, qenviada, controlproduccion, factorproduccion, idudproduccion)
VALUES (990581, 990580, 'OF058-0001', 990582, 20, 1, 'BARN', 'Barnizado', 'P046PROV', 20, 0, 8, true, 1, 'V001U')
ON CONFLICT DO NOTHING;
INSERT INTO tbrutaproveedorlinea (idlinearutaproveedor, idrutaop, idproveedor, qdesde, precio)
VALUES (990583, 990582, 'P046PROV', 0, 1.5)
ON CONFLICT DO NOTHING;
INSERT INTO tbpedidocompracabecera (idpedido, npedido, fechapedido, idproveedor, estado)
VALUES (990584, 'P058-0001', DATE '2026-02-03', 'P046PROV', 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbpedidocompralinea (idlineapedido, idpedido, idarticulo, descarticulo, idalmacen, qpedida, qservida, precio,
                                 importe, estado, tipolineacompra, idorden, idordenruta, secuencia, fechaentrega)
VALUES (990585, 990584, 'P045-MESA', 'Mesa de comedor', 'A4ALM', 8, 0, 1.5, 12, 0, 3, 990580, 990581, 20, DATE '2026-02-06')
ON CONFLICT DO NOTHING;
