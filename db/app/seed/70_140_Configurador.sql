-- 140 Configurador: a height (C140ALTO, a number in a range), a depth (C140FONDO, 30 or 40), a number
-- of shelves (C140BALDAS) and a colour (C140COLOR, red or blue) to configure with, each a value the
-- user gives; the number of shelves by height (table C140TBALDAS: 4, and 6 from a height of 151),
-- which formula C140F1 reads.
INSERT INTO tbmaestrocaracteristica (idcaracteristica, desccaracteristica, tipodato, tipocaracteristica, tipovalor)
VALUES ('C140ALTO', 'Altura', 1, 1, 1), ('C140FONDO', 'Fondo', 1, 1, 0), ('C140BALDAS', 'Número de baldas', 1, 1, 1),
       ('C140COLOR', 'Color', 0, 1, 0);
INSERT INTO tbcaracteristicavalor (idcaracteristica, valor, descvalor, predeterminado)
VALUES ('C140FONDO', '30', 'Treinta', true), ('C140FONDO', '40', 'Cuarenta', false),
       ('C140COLOR', 'ROJO', 'Rojo', true), ('C140COLOR', 'AZUL', 'Azul', false);
INSERT INTO tbcfgtablacabecera (idtabla, desctabla, idcaracteristica1) VALUES ('C140TBALDAS', 'Baldas según la altura', 'C140ALTO');
INSERT INTO tbcfgtablacaracteristica (idtabla, idcaracteristica, desccaracteristica) VALUES ('C140TBALDAS', 'C140BALDAS', 'Número de baldas');
INSERT INTO tbcfgtablalinea (idtablalinea, idtabla, idcaracteristica, desdedimensionn1, valor)
VALUES (9670321, 'C140TBALDAS', 'C140BALDAS', 0, '4'), (9670322, 'C140TBALDAS', 'C140BALDAS', 151, '6');
INSERT INTO tbcfgmaestroformula (idformula, descformula, formula, validada)
VALUES ('C140F1', 'Baldas por altura', 'C140F1 = TABLA("C140TBALDAS","C140BALDAS","C140ALTO","","<=","")', true);

-- The configurable wardrobe C140-ARM: structure S1 with a door (C140-PUERTA), whose own structure S1
-- holds two hinges (C140-BISAGRA). The wardrobe is configured by its height (default 180, from 100 to
-- 250, mandatory), the hinge by its colour (default red): what "Importacion" of 017's structure
-- screen (ANRTICULOCONFIG) takes into the structure.
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, idtipo, idfamilia, precioestandara, idestado, activo, configurable, fabrica, compra, venta)
VALUES ('C140-ARM', 'Armario configurable', 'A4PT', 'A4F1', 300, 'ACT', true, true, true, false, true),
       ('C140-PUERTA', 'Puerta de armario', 'A4MP', 'A4F2', 40, 'ACT', true, false, true, false, false),
       ('C140-BISAGRA', 'Bisagra', 'A4MP', 'A4F2', 2, 'ACT', true, false, false, true, false);
INSERT INTO tbarticuloestructura (idarticulo, idcomponente, cantidad, idestructura, principal)
VALUES ('C140-ARM', 'C140-PUERTA', 1, 'S1', true), ('C140-PUERTA', 'C140-BISAGRA', 2, 'S1', true);
INSERT INTO tbestructura (idestrcomp, idarticulo, idestructura, idcomponente, cantidad, merma, secuencia)
VALUES (9670301, 'C140-ARM', 'S1', 'C140-PUERTA', 1, 0, 10),
       (9670302, 'C140-PUERTA', 'S1', 'C140-BISAGRA', 2, 0, 10);
INSERT INTO tbcfgarticulocaractconfg (idarticulo, idcaracteristica, obligatoria, ordenaplicacion, valorpredeterminado, valormin, valormax, significativaarticulo)
VALUES ('C140-ARM', 'C140ALTO', true, 1, '180', '100', '250', true),
       ('C140-BISAGRA', 'C140COLOR', false, 1, 'ROJO', NULL, NULL, false);

-- The configurable shelving C140-EST (structure S1: a shelf; route R1: its lacquering, subcontracted
-- to P140PROV at 7.5 a unit), configured by its height and depth, which its price takes: 10 up to a
-- height of 150, 25 from 151 to 250; 12 for a depth of 30, 18 for 40. The shelves' line takes its
-- quantity from formula C140F1. Its evaluation EV140-1 is pending.
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor, idmoneda) VALUES ('P140PROV', 'Lacados 140', 'EUR') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocentro (idcentro, desccentro) VALUES ('C140CEN', 'Lacado subcontratado');
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, idtipo, idfamilia, precioestandara, idestado, activo, configurable, fabrica, compra, venta)
VALUES ('C140-EST', 'Estantería configurable', 'A4PT', 'A4F1', 90, 'ACT', true, true, true, false, true),
       ('C140-BALDA', 'Balda', 'A4MP', 'A4F2', 5, 'ACT', true, false, false, true, false);
INSERT INTO tbarticuloestructura (idarticulo, idcomponente, cantidad, idestructura, principal)
VALUES ('C140-EST', 'C140-BALDA', 4, 'S1', true);
INSERT INTO tbestructura (idestrcomp, idarticulo, idestructura, idcomponente, cantidad, merma, secuencia)
VALUES (9670311, 'C140-EST', 'S1', 'C140-BALDA', 4, 0, 10);
INSERT INTO tbarticuloruta (idarticulo, idruta, descruta, principal) VALUES ('C140-EST', 'R1', 'Lacado de la estantería', true);
INSERT INTO tbruta (idrutaop, idarticulo, idruta, secuencia, tipooperacion, idoperacion, descoperacion, idcentro)
VALUES (9670312, 'C140-EST', 'R1', 10, 1, 'C140LAC', 'Lacado', 'C140CEN');
INSERT INTO tbrutaproveedor (idrutaop, idcentro, idproveedor, principal) VALUES (9670312, 'C140CEN', 'P140PROV', true);
INSERT INTO tbrutaproveedorlinea (idlinearutaproveedor, idrutaop, idcentro, idproveedor, qdesde, precio, precioa, preciob)
VALUES (9670313, 9670312, 'C140CEN', 'P140PROV', 0, 7.5, 7.5, 7.5);
INSERT INTO tbcfgestructuracaracteristica (idestrcaracteristica, idpadre, idarticulo, idestructura, idestrcomp, idcomponente, nivel, idcaracteristica,
                                           tipocaracteristica, tipodato, tipovalor, valorpredeterminado, ordenaplicacion)
VALUES (9670314, 'C140-EST', 'C140-EST', 'S1', 0, 'C140-EST', 0, 'C140ALTO', 1, 1, 1, '180', 1),
       (9670315, 'C140-EST', 'C140-EST', 'S1', 0, 'C140-EST', 0, 'C140FONDO', 1, 1, 0, '30', 2);
INSERT INTO tbcfgestructuraaccion (idestructuraaccion, idpadre, idestructura, idestrcomp, idcomponente, nivel, secuencia, tipoaccion, objetocampo, tipovalor, valor)
VALUES (9670319, 'C140-EST', 'S1', 9670311, 'C140-BALDA', 1, 1, 3, 'Cantidad', 1, 'C140F1');
INSERT INTO tbcfgarticulocaractcontinua (idartcrtcontinua, idarticulo, idcaracteristica, valormin, valormax, precio)
VALUES (9670316, 'C140-EST', 'C140ALTO', 0, 150, 10), (9670317, 'C140-EST', 'C140ALTO', 151, 250, 25);
INSERT INTO tbcfgarticulocaractdiscreta (idarticulo, idcaracteristica, idvalor, descvalor, precio)
VALUES ('C140-EST', 'C140FONDO', '30', 'Treinta', 12), ('C140-EST', 'C140FONDO', '40', 'Cuarenta', 18);
INSERT INTO tbcfgevaluadorcabecera (idevaluador, nevaluador, idarticuloconfigurable, idarticuloconfigurado, contradical, idestructura, idruta, estado, fechacreacion)
VALUES (9670318, 'EV140-1', 'C140-EST', 'C140EST', 1, 'S1', 'R1', 0, current_date);
