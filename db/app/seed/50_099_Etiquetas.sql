-- 099 Etiquetas: the company's details, a customer with its shipping address and label counter, an
-- article sent in packages of 10, a delivery note line of 25 units in lot E099-L1 packed in three
-- packages; a supplier and a purchase delivery note line of the same article.
INSERT INTO tbdatosempresa (idempresa, descempresa, razonsocial, cif, direccion, codpostal, poblacion, provincia, telefono, fax)
VALUES ('EMP', 'Empresa', 'Empresa, S.A.', 'A00000000', 'Calle Mayor 1', '28001', 'Madrid', 'Madrid', '910000000', '910000001')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocontador (idcontador, desccontador, contador) VALUES ('E099ETI', 'Etiquetas de E099CLI', 120);
INSERT INTO tbmaestrocliente (idcliente, desccliente, referenciaproveedor, idcontcodbarras)
VALUES ('E099CLI', 'Distribuciones Etiqueta', 'PRV-77', 'E099ETI');
INSERT INTO tbclientedireccion (iddireccion, idcliente, direccion, codpostal, poblacion, provincia, envio)
VALUES (990991, 'E099CLI', 'Polígono Sur 4', '41001', 'Sevilla', 'Sevilla', true);
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, qembalaje, nivelplano, pesoneto, pesobruto, activo)
VALUES ('E099-CAJA', 'Caja de tornillos', 10, 'B', 0.5, 0.6, true);
INSERT INTO tbarticulocliente (idarticulo, idcliente, refcliente, descrefcliente) VALUES ('E099-CAJA', 'E099CLI', 'C-100', 'Tornillería');
INSERT INTO tbalbaranventacabecera (idalbaran, nalbaran, fechaalbaran, idcliente, iddireccion)
VALUES (990991, 'AV-E099', '2026-03-02', 'E099CLI', 990991);
INSERT INTO tbalbaranventalinea (idlineaalbaran, idalbaran, idarticulo, descarticulo, qservida)
VALUES (990991, 990991, 'E099-CAJA', 'Caja de tornillos', 25);
INSERT INTO tbalbaranventalote (idlinealote, idlineaalbaran, lote, ubicacion, cantidad) VALUES (990991, 990991, 'E099-L1', '', 25);
INSERT INTO tbalbaranventabulto (idbulto, idalbaran, idlineaalbaran, nembalaje, cantidad)
VALUES (990991, 990991, 990991, 1, 10), (990992, 990991, 990991, 2, 10), (990993, 990991, 990991, 3, 5);
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor) VALUES ('E099PROV', 'Fábrica de cajas');
INSERT INTO tbarticuloproveedor (idarticulo, idproveedor, refproveedor) VALUES ('E099-CAJA', 'E099PROV', 'FC-1');
INSERT INTO tbalbarancompracabecera (idalbaran, nalbaran, fechaalbaran, idproveedor, sualbaran)
VALUES (990991, 'AC-E099', '2026-03-01', 'E099PROV', 'S-5521');
INSERT INTO tbalbarancompralinea (idlineaalbaran, idalbaran, idarticulo, descarticulo, qservida)
VALUES (990991, 990991, 'E099-CAJA', 'Caja de tornillos', 40);
