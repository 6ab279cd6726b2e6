-- 005 Bodega: the vineyards' soils and zones under Bodega > Campo, and their entities (064).
SELECT standin.seed_entity('BdgSuelo', 'tbBdgSuelo', 'Cyrinex.Expertis.Business.Bodega.BdgSuelo', 'Expertis.Business.Bodega', 'DescSuelo', '{IDSuelo}', '{DescSuelo}');
SELECT standin.seed_entity('BdgZonaFinca', 'tbBdgZonaFinca', 'Cyrinex.Expertis.Business.Bodega.BdgZonaFinca', 'Expertis.Business.Bodega', 'DescZonaFinca', '{IDZonaFinca}', '{DescZonaFinca,IDExplotacionFinca,IDAlmacen}');
SELECT standin.seed_program('Bodega', 'Campo', 'BDGSUELO', 'Suelos', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Lornezo.Application.ERP.Bodega.BdgSuelo');
SELECT standin.seed_program('Bodega', 'Campo', 'BDGZONASFINCA', 'Zonas de Fincas', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Lornezo.Application.ERP.Bodega.BdgZonasFinca');
