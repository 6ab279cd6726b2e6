-- 222 Promocion: a promotion with one article line, its gift and one customer.
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo, venta)
VALUES ('P222ART', 'Caja de tornillos', true, true), ('P222REG', 'Destornillador de regalo', true, true);
INSERT INTO tbmaestrocliente (idcliente, desccliente) VALUES ('P222CLI', 'Ferretería Centro');
INSERT INTO tbpromocioncabecera (idpromocion, descpromocion, fechadesde, fechahasta, promociongeneral, orden)
VALUES ('PRO222', 'Promoción de tornillería', DATE '2026-09-01', DATE '2026-12-31', false, 0);
INSERT INTO tbpromocionlinea (idpromocionlinea, idpromocion, idarticulo, qpedida, qminpedido, qmaxpedido, qmaxpromocionable, qpromocionada)
VALUES (992221, 'PRO222', 'P222ART', 10, 10, 100, 50, 0);
INSERT INTO tbpromocionregalo (idpromocionregalo, idpromocionlinea, idarticuloregalo, qregalo) VALUES (992221, 992221, 'P222REG', 1);
INSERT INTO tbclientepromocion (idclientepromocion, idcliente, idpromocion) VALUES (992221, 'P222CLI', 'PRO222');
