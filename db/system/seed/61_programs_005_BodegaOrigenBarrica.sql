-- 005 Bodega: the barrels' origins under Bodega > Maestros (entity BdgOrigenBarrica, 50_programs_005_Bodega.sql).
SELECT standin.seed_program('Bodega', 'Maestros', 'BDGORIGENBARRICA', 'Orígenes de Barrica', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Lornezo.Application.ERP.Bodega.BdgOrigenBarrica');
