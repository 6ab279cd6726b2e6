-- 224 PuntoVerde: the packaging masters, two items with their packaging (a glass bottle with a fee,
-- a cardboard box without), a sales invoice of both and a delivery note of the bottle.
INSERT INTO tbecotipoproducto (idtipoproducto, desctipoproducto) VALUES ('BEB', 'Bebidas'), ('DOM', 'Doméstico');
INSERT INTO tbecotipomaterial (idtipomaterial, desctipomaterial, vidrio) VALUES ('VID', 'Vidrio', true), ('CAR', 'Cartón', false);
INSERT INTO tbecotiposubmaterial (idtiposubmaterial, idtipomaterial, desctiposubmaterial)
VALUES ('VIDBL', 'VID', 'Vidrio blanco'), ('VIDVE', 'VID', 'Vidrio verde'), ('CARON', 'CAR', 'Cartón ondulado');
INSERT INTO tbecotipoenvase (idtipoenvase, desctipoenvase) VALUES ('BOT', 'Botella'), ('CAJ', 'Caja');
INSERT INTO tbecocomerindus (idcomerindus, desccomerindus) VALUES ('COM', 'Comercial'), ('IND', 'Industrial');
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, volumen, pesoenvase, idtipoproducto, idtipomaterial,
                               idtiposubmaterial, idtipoenvase, idcomerindus, puntoverde)
VALUES ('P224-BOT', 'Botella de aceite 1 l', 1, 0.4, 'BEB', 'VID', 'VIDVE', 'BOT', 'COM', 0.05),
       ('P224-CAJ', 'Caja de cartón', 20, 0.3, 'DOM', 'CAR', 'CARON', 'CAJ', 'IND', 0);
INSERT INTO tbmaestrocliente (idcliente, desccliente, razonsocial, idmoneda) VALUES ('C224CLI', 'Almazara del Sur', 'Almazara del Sur S.L.', 'EUR');
INSERT INTO tbfacturaventacabecera (idfactura, nfactura, fechafactura, idcliente) VALUES (2240001, 'FV224-1', DATE '2026-03-10', 'C224CLI');
INSERT INTO tbfacturaventalinea (idlineafactura, idfactura, idarticulo, cantidad)
VALUES (2240001, 2240001, 'P224-BOT', 100), (2240002, 2240001, 'P224-CAJ', 10);
INSERT INTO tbalbaranventacabecera (idalbaran, nalbaran, fechaalbaran, idcliente) VALUES (2240001, 'AV224-1', DATE '2026-03-09', 'C224CLI');
INSERT INTO tbalbaranventalinea (idlineaalbaran, idalbaran, idarticulo, qservida) VALUES (2240001, 2240001, 'P224-BOT', 100);
