-- 130 DesajusteStock: a warehouse with an article by lots whose lots hold 2 units less than its
-- stock, one in step, and an article by serial numbers with one serial number missing.
INSERT INTO tbmaestroalmacen (idalmacen, descalmacen) VALUES ('D130ALM', 'Almacén de desajustes');
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, gestionstockporlotes, nserieobligatorio, activo)
VALUES ('D130-LOTE', 'Tornillería por lotes', true, false, true),
       ('D130-BIEN', 'Arandelas por lotes', true, false, true),
       ('D130-SERIE', 'Taladro con número de serie', false, true, true);
INSERT INTO tbarticuloalmacen (idarticulo, idalmacen, predeterminado, stockfisico, inventariado, fechaultimoinventario)
VALUES ('D130-LOTE', 'D130ALM', true, 10, true, '2026-01-31'),
       ('D130-BIEN', 'D130ALM', true, 5, false, NULL),
       ('D130-SERIE', 'D130ALM', true, 3, false, NULL);
INSERT INTO tbarticuloalmacenlote (idarticulo, idalmacen, lote, ubicacion, stockfisico)
VALUES ('D130-LOTE', 'D130ALM', 'L1', '', 5), ('D130-LOTE', 'D130ALM', 'L2', '', 3),
       ('D130-BIEN', 'D130ALM', 'L1', '', 5);
INSERT INTO tbarticulonserie (idarticulo, nserie, idalmacen, disponible, baja)
VALUES ('D130-SERIE', 'T-001', 'D130ALM', true, false), ('D130-SERIE', 'T-002', 'D130ALM', true, false);
