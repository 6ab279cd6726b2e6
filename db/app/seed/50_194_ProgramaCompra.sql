-- 194 ProgramaCompra: a programme of supplier P194PROV with two lines of an article it sells (one
-- already half confirmed), the counter of the programmes and the supplier's order address.
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor, razonsocial, idmoneda, telefono) VALUES ('P194PROV', 'Aceros del Sur', 'Aceros del Sur S.A.', 'EUR', '955000194') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo, compra, idudcompra, idudinterna)
VALUES ('P194-ART', 'Chapa de acero', true, true, 'KG', 'KG') ON CONFLICT DO NOTHING;
INSERT INTO tbarticuloproveedor (idproveedor, idarticulo, refproveedor, precio, dto1, udvaloracion)
VALUES ('P194PROV', 'P194-ART', 'CH-194', 2.5, 10, 1) ON CONFLICT DO NOTHING;
INSERT INTO tbproveedordireccion (iddireccion, idproveedor, tipo, razonsocial, direccion, poblacion)
VALUES (990194, 'P194PROV', 0, 'Aceros del Sur - Almacén', 'Polígono Sur 4', 'Sevilla') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocontador (idcontador, desccontador, texto, contador, longitud, numerico)
VALUES ('PRGC', 'Programas de compra', 'PG', 1, 4, false) ON CONFLICT DO NOTHING;
INSERT INTO tbentidadcontador (entidad, idcontador, predeterminado)
VALUES ('ProgramaCompraCabecera', 'PRGC', true) ON CONFLICT DO NOTHING;
INSERT INTO tbprogramacompracabecera (idprograma, fechaprograma, idproveedor, idmoneda, activo, texto)
VALUES ('P194-0001', '2026-06-01', 'P194PROV', 'EUR', true, 'Programa anual de chapa');
INSERT INTO tbprogramacompralinea (idlineaprograma, idprograma, idordenlinea, idarticulo, descarticulo, idudmedida, factor,
                                   fechaentrega, qprevista, qconfirmada, qservida, confirmada, precio, dto1, udvaloracion, importe)
VALUES (991941, 'P194-0001', 1, 'P194-ART', 'Chapa de acero', 'KG', 1, '2026-07-15', 100, 0, 0, 0, 2.5, 10, 1, 225),
       (991942, 'P194-0001', 2, 'P194-ART', 'Chapa de acero', 'KG', 1, '2026-08-15', 80, 40, 0, 0, 2.5, 10, 1, 180);
