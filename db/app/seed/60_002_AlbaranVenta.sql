-- 002 AlbaranVenta, the note lines' lots and serial numbers (the Desglose column's dialogs): an
-- article managed by lots with two lots in stock at a location of the sales warehouse, and one with
-- mandatory serial numbers with three units available there.
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo, idudventa, idudinterna, gestionstockporlotes, nserieobligatorio, idtipoiva)
VALUES ('V002-LOT', 'Barniz en lotes', true, 'V002U', 'V002U', true, false, 'V002G'),
       ('V002-SER', 'Taladro con número de serie', true, 'V002U', 'V002U', false, true, 'V002G') ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloalmacen (idarticulo, idalmacen, predeterminado, stockfisico)
VALUES ('V002-LOT', 'V002ALM', true, 15), ('V002-SER', 'V002ALM', true, 3) ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloalmacenlote (idarticulo, idalmacen, lote, ubicacion, stockfisico, fechacaducidad)
VALUES ('V002-LOT', 'V002ALM', 'L-V002-A', 'V002-E1', 5, '2026-09-30'),
       ('V002-LOT', 'V002ALM', 'L-V002-B', 'V002-E1', 10, '2026-12-31') ON CONFLICT DO NOTHING;
INSERT INTO tbarticulonserie (idarticulo, nserie, idalmacen, idestadoactivo, disponible, baja)
VALUES ('V002-SER', 'NS-V002-1', 'V002ALM', 'OP', true, false),
       ('V002-SER', 'NS-V002-2', 'V002ALM', 'OP', true, false),
       ('V002-SER', 'NS-V002-3', 'V002ALM', 'OP', true, false) ON CONFLICT DO NOTHING;
-- The type of the notes the user makes for them (an ordinary invoiceable sale).
INSERT INTO tbmaestrotipoalbaran (idtipoalbaran, desctipoalbaran, facturable, sistema) VALUES ('V002V', 'Venta', true, false) ON CONFLICT DO NOTHING;
