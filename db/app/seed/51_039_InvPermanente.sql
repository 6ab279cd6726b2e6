-- 039 InvPermanente: the kinds of stock movement, and for each posting screen one line still to post
-- and one posted in the fiscal year 2026 (its journal line, which unposting removes): purchase
-- delivery note AC039-1 (supplier A4PROV), sales delivery note AV039-1 (customer A4CLI), stock
-- movements of article A4-MESA in A4ALM (AJ039-3 posted in a closed month), and the operations of
-- work order OF039-1.
INSERT INTO tbmaestrotipomovimiento (idtipomovimiento, codtipomovimiento, desctipomovimiento)
VALUES (0, 'INV', 'Inventario'), (1, 'EAC', 'Entrada Albarán Compra'), (2, 'SAV', 'Salida Albarán Venta'),
       (3, 'EFA', 'Entrada Fabricación'), (4, 'SFA', 'Salida Fabricación'), (5, 'ETR', 'Entrada Transferencia'),
       (6, 'STR', 'Salida Transferencia'), (7, 'EAJ', 'Ajuste Positivo'), (8, 'SAJ', 'Ajuste Negativo'),
       (9, 'ESU', 'Entrada Subcontratación'), (10, 'SSU', 'Salida Subcontratación'), (11, 'COR', 'Corrección'),
       (12, 'SAC', 'Salida contra Activos'), (13, 'SRA', 'Salida Realquiler'), (14, 'ICI', 'Inventario de Cierre'),
       (15, 'CTU', 'Cambio de Turno'), (31, 'SPR', 'Salida contra Proyecto'), (32, 'APM', 'Actualización Precio Medio'),
       (33, 'ENT', 'Entrada'), (34, 'SAL', 'Salida'), (35, 'DAL', 'Devolución Almacén'), (36, 'DPR', 'Devolución Proveedor')
ON CONFLICT DO NOTHING;

INSERT INTO tbalbarancompracabecera (idalbaran, nalbaran, fechaalbaran, idproveedor)
VALUES (390001, 'AC039-1', '2026-03-02', 'A4PROV');
INSERT INTO tbalbarancompralinea (idlineaalbaran, idalbaran, idarticulo, descarticulo, idalmacen, qservida, precio, importe,
                                  estadostock, estadofactura, especial, contabilizado)
VALUES (390011, 390001, 'A4-MESA', 'Mesa', 'A4ALM', 4, 25, 100, 1, 0, true, 0),
       (390012, 390001, 'A4-PATA', 'Pata', 'A4ALM', 10, 3, 30, 1, 0, true, 1);

INSERT INTO tbalbaranventacabecera (idalbaran, nalbaran, fechaalbaran, idcliente)
VALUES (390002, 'AV039-1', '2026-03-03', 'A4CLI');
INSERT INTO tbalbaranventalinea (idlineaalbaran, idalbaran, idarticulo, descarticulo, idalmacen, qservida, precio, importe,
                                 estadostock, estadofactura, contabilizado)
VALUES (390021, 390002, 'A4-MESA', 'Mesa', 'A4ALM', 2, 60, 120, 1, 0, 0),
       (390022, 390002, 'A4-PATA', 'Pata', 'A4ALM', 4, 8, 32, 1, 0, 1);

INSERT INTO tbhistoricomovimiento (idlineamovimiento, idmovimiento, idarticulo, idalmacen, fechadocumento, idtipomovimiento,
                                   cantidad, precioa, preciob, documento, contabilizado)
VALUES (390031, 390030, 'A4-MESA', 'A4ALM', '2026-03-04', 7, 5, 20, 20, 'AJ039-1', 0),
       (390032, 390030, 'A4-MESA', 'A4ALM', '2026-03-05', 8, -2, 20, 20, 'AJ039-2', 1),
       (390033, 390030, 'A4-MESA', 'A4ALM', '2026-01-10', 8, -1, 20, 20, 'AJ039-3', 1);

-- The journal lines of the posted ones (entry types 16 purchase delivery note, 15 sales delivery
-- note, 18 negative stock adjustment).
INSERT INTO tbdiariocontable (idapunte, idejercicio, nasiento, fechaapunte, idtipoapunte, idccontable, descapunte, dh,
                              impapuntea, impdebea, imphabera, iddocumento)
VALUES (390101, '2026', 39001, '2026-03-02', 16, '60000000', 'Albarán AC039-1', 'D', 30, 30, 0, 390012),
       (390102, '2026', 39001, '2026-03-02', 16, '40900000', 'Albarán AC039-1', 'H', 30, 0, 30, 390012),
       (390103, '2026', 39002, '2026-03-03', 15, '43000000', 'Albarán AV039-1', 'D', 32, 32, 0, 390022),
       (390104, '2026', 39002, '2026-03-03', 15, '70000000', 'Albarán AV039-1', 'H', 32, 0, 32, 390022),
       (390105, '2026', 39003, '2026-03-05', 18, '61000000', 'Ajuste AJ039-2', 'D', 40, 40, 0, 390032),
       (390106, '2026', 39003, '2026-03-05', 18, '30000000', 'Ajuste AJ039-2', 'H', 40, 0, 40, 390032);
-- AJ039-3 was posted in January, a month since closed (MesCierre): its posting stays.
INSERT INTO tbdiariocontable (idapunte, idejercicio, nasiento, fechaapunte, idtipoapunte, idccontable, descapunte, dh,
                              impapuntea, impdebea, imphabera, iddocumento, mes, mescierre)
VALUES (390107, '2026', 39004, '2026-01-10', 18, '61000000', 'Ajuste AJ039-3', 'D', 20, 20, 0, 390033, 1, 1),
       (390108, '2026', 39004, '2026-01-10', 18, '30000000', 'Ajuste AJ039-3', 'H', 20, 0, 20, 390033, 1, 1);

INSERT INTO tbordenfabricacion (idorden, norden, idarticulo, idalmacen, qfabricar, estado, fechainicio)
VALUES (390041, 'OF039-1', 'A4-MESA', 'A4ALM', 10, 1, '2026-03-06');
INSERT INTO tbordenruta (idordenruta, idorden, secuencia, idoperacion, descoperacion, idcentro, tipooperacion, qfabricar, qbuena)
VALUES (390051, 390041, 10, 'OP039', 'Montaje de mesa', NULL, 0, 10, 6);
