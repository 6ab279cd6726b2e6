-- 005 Bodega: the vintages' articles carried to another vintage (BdgCIAltaArticulo, Bodega > Maestros).
SELECT standin.seed_program('Bodega', 'Maestros', 'BDGCIALTAARTICULO', 'Alta de Artículos por Añada', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIAltaArticulo');
