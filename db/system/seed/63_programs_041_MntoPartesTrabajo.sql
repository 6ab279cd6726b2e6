-- 041 MntoMaestro: the work reports (a worker's labour, materials and expenses on the work orders
-- by date, and his labour on the winery's operations).
SELECT standin.seed_program('Calidad y mantenimiento', 'Mantenimiento', 'MNTOPATRAB', 'Partes de Trabajo', 'Expertis.Application.ERP.MntoMaestro', 'Cyrinex.Expertis.Application.ERP.MntoMaestro.MntoPartesTrabajo');
-- Its lines pick their work order by number among the open ones (Cierre, of the order's state): the
-- orders are searched in the view of the order with its state.
UPDATE xentity SET advancedsearchsql = 'frmMntoOT' WHERE entidad = 'MntoOT' AND advancedsearchsql IS NULL;
