-- 005 Bodega: the entities 064's wine classes read and write (the deposits' screen and its origin tree).
SELECT standin.seed_entity('BdgVinoAnalisis', 'tbBdgVinoAnalisis', 'Cyrinex.Expertis.Business.Bodega.BdgVinoAnalisis', 'Expertis.Business.Bodega', 'NVinoAnalisis', '{IDVinoAnalisis}', '{NVinoAnalisis,IDVino,IDAnalisis,Fecha}');
SELECT standin.seed_entity('BdgVinoMaterial', 'tbBdgVinoMaterial', 'Cyrinex.Expertis.Business.Bodega.BdgVinoMaterial', 'Expertis.Business.Bodega', NULL, '{IDVinoMaterial}', '{IDVino,IDArticulo,Fecha,Cantidad,Precio,Vendimia}');
SELECT standin.seed_entity('BdgVinoVariable', 'tbBdgVinoVariable', 'Cyrinex.Expertis.Business.Bodega.BdgVinoVariable', 'Expertis.Business.Bodega', NULL, '{IDVinoAnalisis,IDVariable}', '{Valor,ValorNumerico}');
SELECT standin.seed_entity('BdgFincaHistorico', 'tbBdgFincaHistorico', 'Cyrinex.Expertis.Business.Bodega.BdgFincaHistorico', 'Expertis.Business.Bodega', NULL, '{IDFinca,FechaMedicion}', '{}');
-- The deposit's fields its screen binds (the entity is 120's).
SELECT standin.seed_entity('BdgDeposito', 'tbBdgDeposito', 'Cyrinex.Expertis.Business.Bodega.BdgDeposito', 'Expertis.Business.Bodega', 'DescDeposito', '{IDDeposito}',
    '{Capacidad,Ocupacion,Disposicion,Orientacion,IDUDMedida,CapacidadKg,SinLimite,TieneSub,MultiplesVinos,Base,Altura,Cima,Llenado,IDActivo,NoTrazar,NoRepresentar,JaulonRequerido,UsarBarricaComoLote}');
SELECT standin.seed_entity('BdgVino', 'tbBdgVino', 'Cyrinex.Expertis.Business.Bodega.BdgVino', 'Expertis.Business.Bodega', NULL, '{IDVino}',
    '{IDDeposito,Fecha,IDEstadoVino,Origen,IDVariedad,IDAnada,CFinca,IDEntrada,NEntrada,FueraInventario}');
-- The deposits' screen (its alias is the one 005's deposits by building opens).
SELECT standin.seed_program('Bodega', 'Depósitos', 'BDGDEPOSITO', 'Depósitos', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgDeposito');
-- The barrels' filling (by rows, by volume) and the wines' origins (by hand, grapes, work order, sales note).
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('LlenadoBarrica', 'PorFilas', 0), ('LlenadoBarrica', 'PorVolumen', 1),
       ('BdgOrigenVino', 'Manual', 0), ('BdgOrigenVino', 'Uva', 1), ('BdgOrigenVino', 'Ofs', 2), ('BdgOrigenVino', 'AV', 3)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('LlenadoBarrica', 'PorFilas', 'Por Filas'), ('LlenadoBarrica', 'PorVolumen', 'Por Volumen'),
               ('BdgOrigenVino', 'Manual', 'Manual'), ('BdgOrigenVino', 'Uva', 'Uva'), ('BdgOrigenVino', 'Ofs', 'O.F.'),
               ('BdgOrigenVino', 'AV', 'Albarán de Venta')) AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
