-- 005 Bodega: the lots without a barrel (wines of barrel deposits without their barrel or lot).
SELECT standin.seed_program('Bodega', 'Depósitos', 'BDGLOTESSINBARRICA', 'Lotes sin Barrica', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.CILotesSinBarrica');
