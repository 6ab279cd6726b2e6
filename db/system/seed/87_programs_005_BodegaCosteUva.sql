-- 005 Bodega: the grape cost of the intakes (Bodega > Costes > Coste de Entradas de Uva) and the vineyard
-- projects' query (Bodega > Campo > Obras de Fincas), whose action works out the intakes' cost per kg.
SELECT standin.seed_program('Bodega', 'Costes', 'BDGCICOSTEENTRADAUVA', 'Coste de Entradas de Uva', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCICosteEntradaUva');
SELECT standin.seed_program('Bodega', 'Campo', 'BDGCIOBRAFINCA', 'Obras de Fincas', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgCIObraFinca');
