-- 136 BodegaImportacionDatos: the import of wine items from a sheet under Bodega > Importación.
SELECT standin.seed_entity('MarcaComercial', 'tbMaestroMarcaComercial', 'Cyrinex.Expertis.Business.Negocio.MarcaComercial', 'Expertis.Business.Negocio', 'DescMarcaComercial', '{IDMarcaComercial}', '{DescMarcaComercial}');
SELECT standin.seed_program('Bodega', 'Importación', 'BDGIMPORTART', 'Importación de Artículos de Vino', 'Expertis.Application.ERP.BodegaImportacionDatos', 'Cyrinex.Expertis.Application.ERP.BodegaImportacionDatos.CIImportacionArticulos');
