-- 005 Bodega: the vineyard screen's masters (pruning, rootstock, orientation) and La Loma's values.
INSERT INTO tbbdgfincapoda (idpoda, descpoda) VALUES ('B005VAS', 'Vaso'), ('B005ESP', 'Espaldera') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgfincaportainjerto (idportainjerto, descportainjerto) VALUES ('B005110R', '110 Richter') ON CONFLICT DO NOTHING;
INSERT INTO tbbdgfincaorientacion (idorientacion, descorientacion) VALUES ('B005NS', 'Norte-Sur') ON CONFLICT DO NOTHING;
UPDATE tbbdgfinca SET superficieviñedo = 2.5, ncepas = 7500, idpoda = 'B005VAS', idportainjerto = 'B005110R', idorientacion = 'B005NS'
 WHERE idfinca = '00500000-0000-0000-0000-0000000000f1' AND superficieviñedo = 0;
