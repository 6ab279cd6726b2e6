-- 004 Articulos: a few rows its screens show and work on: two item types, a family with two of its
-- characteristics in use and a subfamily, item states, characteristic values, a table made of a top
-- and four legs (its structure), a warehouse, a customer and a supplier with their price lines, a
-- coding scheme, a structure type and a configurator characteristic.
INSERT INTO tbmaestrotipoarticulo (idtipo, desctipo, compra, venta, fabrica, gestionstock, criteriovaloracion, recalcularvaloracion)
VALUES ('A4MP', 'Materias primas', true, false, false, true, 0, 1),
       ('A4PT', 'Producto terminado', false, true, true, true, 3, 1);
INSERT INTO tbmaestrofamilia (idtipo, idfamilia, descfamilia, caracteristicaarticulo1, caracteristicaarticulo2, ccventa, cccompra)
VALUES ('A4PT', 'A4F1', 'Mobiliario', true, true, '70000001', '60000001'),
       ('A4MP', 'A4F2', 'Componentes', false, false, NULL, '60000002');
INSERT INTO tbmaestrosubfamilia (idtipo, idfamilia, idsubfamilia, descsubfamilia)
VALUES ('A4PT', 'A4F1', 'A4S1', 'Mesas');
INSERT INTO tbmaestroarticuloestado (idestado, descestado) VALUES ('ACT', 'Activo'), ('BAJ', 'De baja');
INSERT INTO tbcaracteristicaarticulo1 (idcaracteristica1, desccaracteristica1) VALUES ('RO', 'Rojo'), ('AZ', 'Azul');
INSERT INTO tbcaracteristicaarticulo2 (idcaracteristica2, desccaracteristica2) VALUES ('GR', 'Grande'), ('PE', 'Pequeño');
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, idtipo, idfamilia, idsubfamilia, precioestandara, plazocompra,
                               plazofabricacion, diascalidad, loteminimo, capacidaddiaria, idestado, activo)
VALUES ('A4-MESA', 'Mesa', 'A4PT', 'A4F1', 'A4S1', 100, 5, 3, 0, 10, 5, 'ACT', true),
       ('A4-TABLERO', 'Tablero', 'A4MP', 'A4F2', NULL, 30, 7, 0, 2, 0, 0, 'ACT', true),
       ('A4-PATA', 'Pata', 'A4MP', 'A4F2', NULL, 5, 4, 0, 1, 0, 0, 'ACT', true);
INSERT INTO tbarticuloestructura (idarticulo, idcomponente, cantidad)
VALUES ('A4-MESA', 'A4-TABLERO', 1), ('A4-MESA', 'A4-PATA', 4);
INSERT INTO tbmaestroalmacen (idalmacen, descalmacen) VALUES ('A4ALM', 'Almacén de muebles');
INSERT INTO tbarticuloalmacen (idarticulo, idalmacen, predeterminado, stockfisico, puntopedido, loteminimo)
VALUES ('A4-MESA', 'A4ALM', true, 12, 5, 10), ('A4-PATA', 'A4ALM', true, 80, 40, 100);
INSERT INTO tbarticulocodigobarras (idarticulo, codigobarras) VALUES ('A4-MESA', '8400000000019');
INSERT INTO tbmaestrocliente (idcliente, desccliente) VALUES ('A4CLI', 'Muebles del Norte');
INSERT INTO tbarticuloclientelinea (idarticulo, idcliente, qdesde, precio, dto1) VALUES ('A4-MESA', 'A4CLI', 1, 200, 0);
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor) VALUES ('A4PROV', 'Maderas del Sur');
INSERT INTO tbarticuloproveedorlinea (idarticulo, idproveedor, qdesde, precio, dto1, dto2, dto3)
VALUES ('A4-TABLERO', 'A4PROV', 1, 25, 10, 0, 0);
INSERT INTO tbcodificacioncabecera (idcodigo, desccodigo) VALUES ('A4COD', 'Código de muebles');
INSERT INTO tbtipoestructura (idtipoestructura, desctipoestructura) VALUES ('A4STD', 'Estructura estándar');
INSERT INTO tbmaestrocaracteristica (idcaracteristica, desccaracteristica, tipodato, tipocaracteristica, tipovalor)
VALUES ('A4COLOR', 'Color', 0, 0, 0);
INSERT INTO tbcaracteristicavalor (idcaracteristica, valor, descvalor) VALUES ('A4COLOR', 'ROJO', 'Rojo');
INSERT INTO tbestructura (idestrcomp, idtipoestructura, idcomponente, cantidad, secuencia)
VALUES (nextval('xautonumerico_seq')::integer, 'A4STD', 'A4-PATA', 4, 10);
