-- 005 Bodega: the buildings (BDGNAVE) and their diagram of deposits (BDGDGRMNAVE) under Bodega > Depósitos, and the
-- entities the building's cost spread writes: the wines' centre lines and the building's history.
SELECT standin.seed_entity('BdgVinoCentro', 'tbBdgVinoCentro', 'Cyrinex.Expertis.Business.Bodega.BdgVinoCentro', 'Expertis.Business.Bodega', NULL, '{IDVinoCentro}', '{IDVino,IDCentro,Fecha,Tiempo,Tasa}');
SELECT standin.seed_entity('BdgNaveHist', 'tbBdgNaveHist', 'Cyrinex.Expertis.Business.Bodega.BdgNaveHist', 'Expertis.Business.Bodega', NULL, '{IDNave,FechaDesde}', '{FechaHasta,IDCentro,Coste}');
SELECT standin.seed_program('Bodega', 'Depósitos', 'BDGNAVE', 'Naves', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgNave');
SELECT standin.seed_program('Bodega', 'Depósitos', 'BDGDGRMNAVE', 'Diagrama de Naves', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgDgrmNave');
-- The alias the buildings' "Abrir Centro" (and other parts) open the centres' screen by: a second row of 158's
-- MntoCentro, without a menu item.
INSERT INTO xprogram (idprograma, alias, caption, formcaption, imagen, tipo, assembly, class, url, domain)
VALUES (md5('xprogram:MC')::uuid, 'MC', 'Centros', 'Centros', NULL, 0, 'Expertis.Application.ERP.Centros',
        'Cyrinex.Expertis.Application.ERP.Centros.MntoCentro', NULL, NULL)
ON CONFLICT DO NOTHING;
INSERT INTO xgroupprogram (idgrupo, idprograma)
SELECT '90000000-0000-0000-0000-000000000001', md5('xprogram:MC')::uuid
 WHERE NOT EXISTS (SELECT 1 FROM xgroupprogram WHERE idgrupo = '90000000-0000-0000-0000-000000000001'
                                                 AND idprograma = md5('xprogram:MC')::uuid);
