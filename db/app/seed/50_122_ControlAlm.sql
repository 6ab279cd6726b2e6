-- 122 ControlAlm: a warehouse with a default location and one without locations; an item read by
-- its bar code (main supplier with its reference) and an item by lots with two lots in stock.
INSERT INTO tbmaestroalmacen (idalmacen, descalmacen) VALUES ('C122ALM', 'Almacén del terminal'), ('C122ALM2', 'Almacén sin ubicaciones');
INSERT INTO tbalmacenubicacion (idalmacen, idubicacion, descubicacion, predeterminada)
VALUES ('C122ALM', 'PASILLO1', 'Pasillo 1', true), ('C122ALM', 'PASILLO2', 'Pasillo 2', false);
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor) VALUES ('C122PROV', 'Ferretería Norte');
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, codigobarras, gestionstockporlotes, activo)
VALUES ('C122-TORN', 'Tornillo de terminal', '8412345000011', false, true),
       ('C122-LOTE', 'Pintura por lotes', '8412345000028', true, true);
INSERT INTO tbarticuloproveedor (idarticulo, idproveedor, refproveedor, principal)
VALUES ('C122-TORN', 'C122PROV', 'FN-TORN-10', true), ('C122-LOTE', 'C122PROV', 'FN-PINT-04', true);
INSERT INTO tbarticuloalmacen (idarticulo, idalmacen, predeterminado, stockfisico)
VALUES ('C122-TORN', 'C122ALM', true, 12.3456), ('C122-TORN', 'C122ALM2', false, 4),
       ('C122-LOTE', 'C122ALM', true, 8);
INSERT INTO tbarticuloalmacenlote (idarticulo, idalmacen, lote, ubicacion, stockfisico)
VALUES ('C122-LOTE', 'C122ALM', 'L-A', 'PASILLO1', 5), ('C122-LOTE', 'C122ALM', 'L-B', 'PASILLO1', 3);
