-- 005 Bodega: the grape tariffs (BDGTARIFA, Bodega > Vendimia), their steps and kinds.
SELECT standin.seed_entity('BdgTarifaGrado', 'tbBdgTarifaGrado', 'Cyrinex.Expertis.Business.Bodega.BdgTarifaGrado', 'Expertis.Business.Bodega', NULL, '{IDTarifa,Grado}', '{Precio}');
SELECT standin.seed_program('Bodega', 'Vendimia', 'BDGTARIFA', 'Tarifas de Uva', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgTarifa');
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumBdgTipoTarifa', 'Formula', 0), ('enumBdgTipoTarifa', 'Tramo', 1),
       ('enumBdgTipoTarifa', 'Variables', 2), ('enumBdgTipoTarifa', 'VariablesTramo', 3)
ON CONFLICT DO NOTHING;
