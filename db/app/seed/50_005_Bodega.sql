-- 005 Bodega: a few rows for each winery screen joined so far.
INSERT INTO tbbdgespecie (idespecie, descespecie) VALUES ('B005VID', 'Vid') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvariedad (idvariedad, descvariedad, tipovariedad, idespecie)
VALUES ('B005TEM', 'Tempranillo', 0, 'B005VID'), ('B005VIU', 'Viura', 1, 'B005VID') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgtipoviñedo (idtipoviñedo, desctipoviñedo) VALUES ('B005ESP', 'Espaldera'), ('B005VAS', 'Vaso') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgmarco (idmarco, descmarco) VALUES ('B005M3', '3 x 1,2 m') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgmadera (idmadera, descmadera) VALUES ('B005FR', 'Roble francés'), ('B005AM', 'Roble americano') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgtostado (idtostado, desctostado) VALUES ('B005MED', 'Tostado medio') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgcolorvino (idcolorvino, desccolorvino, tipovariedad) VALUES ('B005TIN', 'Tinto', 0), ('B005BLA', 'Blanco', 1) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgcategoriavino (idcategoriavino, desccategoriavino) VALUES ('B005CRI', 'Crianza') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgtarifa (idtarifa, desctarifa) VALUES ('B005T', 'Uva tinta'), ('B005B', 'Uva blanca') ON CONFLICT DO NOTHING;
INSERT INTO tbbdggrupo (idgrupo, descgrupo, idtarifat, idtarifab) VALUES ('B005G1', 'Cosecheros del valle', 'B005T', 'B005B') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvendimia (vendimia, rdtoxhat, rdtoxhab, rdtot, rdtob, idtarifat, idtarifab)
VALUES (2024, 6500, 9000, 95, 90, 'B005T', 'B005B') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgvendimiavto (idvendimiavto, vendimia, fecha, descvto, tipovto, facturado)
VALUES (990051, 2024, '2024-12-01', 'Primer pago', 0, false), (990052, 2024, '2025-03-01', 'Pago del jugo', 1, false) ON CONFLICT DO NOTHING;
-- An operation type (racking: from tank to tank) with the sulphur it proposes and its cost split.
INSERT INTO tbbdganalisis (idanalisis, descanalisis) VALUES ('B005AN', 'Análisis de trasiego') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgestadovino (idestadovino, descestadovino) VALUES ('B005LIM', 'Limpio') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgclasificaciontipoop (idclasificacion, descclasificacion) VALUES ('B005ELA', 'Elaboración') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrotipoarticulo (idtipo, desctipo) VALUES ('B005TV', 'Vinos') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrofamilia (idtipo, idfamilia, descfamilia) VALUES ('B005TV', 'B005FT', 'Tintos') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, idtipo, activo, gestionstock, gestionstockporlotes, nserieobligatorio, kit, fantasma)
VALUES ('B005-SO2', 'Anhídrido sulfuroso', 'B005TV', true, false, false, false, false, false) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgtipooperacion (idtipooperacion, desctipooperacion, idclasificacion, tipomovimiento, tipoorigen, tipodestino, idanalisis, idestadovino, permitirmerma, porcmermamaxima)
VALUES ('B005TRA', 'Trasiego', 'B005ELA', 3, 0, 0, 'B005AN', 'B005LIM', true, 2) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgtipooperacionmaterial (idtipooperacion, idarticulo, cantidad) VALUES ('B005TRA', 'B005-SO2', 0.01) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgtipooperacionrepartocoste (idrepartocoste, idtipooperacion, idtipo, idfamilia, porcentaje) VALUES (990053, 'B005TRA', 'B005TV', 'B005FT', 100) ON CONFLICT DO NOTHING;
-- Wine states, transport, picking and shrinkage kinds, bottling formats, containers and packagings.
INSERT INTO tbbdgestadovino (idestadovino, descestadovino) VALUES ('B005CRZ', 'En crianza') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgtransporte (idtransporte, desctransporte, matricula, tipotransporte, tara)
VALUES ('B005TR1', 'Transportes del Valle', NULL, 0, 0), ('B005RM1', 'Remolque basculante', 'R-1234-BBB', 2, 3500) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgmaestrotiporecogida (idtiporecogida, desctiporecogida) VALUES ('B005MAN', 'Manual'), ('B005MEC', 'Mecánica') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgtipomermavino (idtipomermavino, desctipomermavino) VALUES ('B005EVA', 'Evaporación') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgformato (idformato, descformato) VALUES ('B005BOR', 'Bordelesa 0,75 l') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgformatoenvase (idformatoenvase, descformatoenvase) VALUES ('B005075', 'Botella 75 cl') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgformatoembalaje (idformatoembalaje, descformatoembalaje) VALUES ('B005C6', 'Caja de 6') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgtipoenvase (idtipoenvase, desctipoenvase) VALUES ('B005VID', 'Vidrio') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgtipoembalaje (idtipoembalaje, desctipoembalaje) VALUES ('B005CAR', 'Cartón') ON CONFLICT DO NOTHING;
-- Municipalities, varieties' clones and barrel structures.
INSERT INTO tbbdgmunicipio (idmunicipio, descmunicipio, codpostal, provincia, rdtot, rdtob) VALUES ('B005HAR', 'Haro', '26200', 'La Rioja', 100, 100) ON CONFLICT DO NOTHING;
INSERT INTO tbbdgclonvariedad (idclonvariedad, descclonvariedad, idvariedad) VALUES ('B005RJ43', 'Tempranillo RJ-43', 'B005TEM') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgestructurabarrica (idestructura, descestructura, capacidad) VALUES ('B005DUR', 'Durmiente de 4 alturas', 24) ON CONFLICT DO NOTHING;
-- The vineyards' farms and who works them, and the field work targets.
INSERT INTO tbbdgexplotacionfinca (idexplotacionfinca, descexplotacionfinca) VALUES ('B005EX1', 'Explotación La Loma') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgexplotadorfincas (idexplotadorfincas, descexplotadorfincas) VALUES ('B005XP1', 'Viticultores Asociados') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgobjetivoscampo (idobjetivocampo, descobjetivocampo, objetivodia, premiounidad, horasjornada, vigencia) VALUES ('B005PODA', 'Poda en vaso', 400, 0.05, 8, 30) ON CONFLICT DO NOTHING;
-- A barrel of French oak, medium toast, in the sleepers' structure.
INSERT INTO tbbdgorigenbarrica (idorigen, descorigen) VALUES ('B005TON', 'Tonelería Nadal') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgbarrica (idbarrica, descbarrica, capacidad, "añocompra", idmadera, idtostado, idorigen, idestructura, lote, utilizadas)
VALUES ('B005B001', 'Bordelesa 225 l', 225, 2022, 'B005FR', 'B005MED', 'B005TON', 'B005DUR', 'L22', 2) ON CONFLICT DO NOTHING;
