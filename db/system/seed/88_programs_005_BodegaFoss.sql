-- 005 Bodega: the FOSS wine analyser's results import (FossVino) under Bodega > Análisis, and its entity.
SELECT standin.seed_entity('BdgFossVino', 'tbBdgFossVino', 'Cyrinex.Expertis.Business.Bodega.BdgFossVino', 'Expertis.Business.Bodega', 'CodigoFoss', '{IDFossVino}', '{CodigoFoss,Fecha,IDDeposito,IDArticulo,Lote,IDVino}');
SELECT standin.seed_program('Bodega', 'Análisis', 'BDGFOSSVINO', 'Análisis Foss Vino', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.FossVino');
