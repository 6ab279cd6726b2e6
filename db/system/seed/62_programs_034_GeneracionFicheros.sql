-- 034 GeneracionFicheros: the screens of the official and bank files under Contabilidad > Ficheros
-- oficiales (the aliases the screens open each other by), and the entities of the models'
-- information programs and of the buildings.
SELECT standin.seed_program('Contabilidad', 'Ficheros oficiales', 'MNTOFICH', 'Modelos de ficheros', 'Expertis.Application.ERP.GeneracionFicheros', 'Cyrinex.Expertis.Application.ERP.GeneracionFicheros.MntoFicheros');
SELECT standin.seed_program('Contabilidad', 'Ficheros oficiales', 'MNTOFICHDECLA', 'Declaraciones de ficheros', 'Expertis.Application.ERP.GeneracionFicheros', 'Cyrinex.Expertis.Application.ERP.GeneracionFicheros.MntoFicherosDeclaracion');
SELECT standin.seed_program('Contabilidad', 'Ficheros oficiales', 'MNTOFICHDECLADAT', 'Datos de la declaración', 'Expertis.Application.ERP.GeneracionFicheros', 'Cyrinex.Expertis.Application.ERP.GeneracionFicheros.MntoFicherosDeclaracionDatos');
SELECT standin.seed_program('Contabilidad', 'Ficheros oficiales', 'GRDFICHMOD', 'Información de los modelos', 'Expertis.Application.ERP.GeneracionFicheros', 'Cyrinex.Expertis.Application.ERP.GeneracionFicheros.MntoFicherosModeloInfo');
SELECT standin.seed_program('Contabilidad', 'Ficheros oficiales', 'INMCAB', 'Inmuebles', 'Expertis.Application.ERP.GeneracionFicheros', 'Cyrinex.Expertis.Application.ERP.GeneracionFicheros.GridInmuebles');
SELECT standin.seed_program('Contabilidad', 'Ficheros oficiales', 'MNTOGENCARTAS347', 'Cartas del modelo 347', 'Expertis.Application.ERP.GeneracionFicheros', 'Cyrinex.Expertis.Application.ERP.GeneracionFicheros.CIMntoGenerarCartas347');
SELECT standin.seed_program('Contabilidad', 'Ficheros oficiales', 'CIFICHCLI', 'Clientes declarados', 'Expertis.Application.ERP.GeneracionFicheros', 'Cyrinex.Expertis.Application.ERP.GeneracionFicheros.CIFichClientes');
SELECT standin.seed_program('Contabilidad', 'Ficheros oficiales', 'CIFICHPROV', 'Proveedores declarados', 'Expertis.Application.ERP.GeneracionFicheros', 'Cyrinex.Expertis.Application.ERP.GeneracionFicheros.CIFichProveedores');
SELECT standin.seed_program('Contabilidad', 'Ficheros oficiales', 'CIFICHFACV', 'Facturas de venta declaradas', 'Expertis.Application.ERP.GeneracionFicheros', 'Cyrinex.Expertis.Application.ERP.GeneracionFicheros.CIFichFacturasVenta');
SELECT standin.seed_program('Contabilidad', 'Ficheros oficiales', 'CIFICHFACC', 'Facturas de compra declaradas', 'Expertis.Application.ERP.GeneracionFicheros', 'Cyrinex.Expertis.Application.ERP.GeneracionFicheros.CIFichFacturasCompra');
SELECT standin.seed_program('Contabilidad', 'Ficheros oficiales', 'CIFICHIVAINV', 'IVA de bienes de inversión', 'Expertis.Application.ERP.GeneracionFicheros', 'Cyrinex.Expertis.Application.ERP.GeneracionFicheros.CIFichActuaIVAInversion');
SELECT standin.seed_program('Contabilidad', 'Ficheros oficiales', 'CIFICHLISTAFACT', 'Lista de facturas', 'Expertis.Application.ERP.GeneracionFicheros', 'Cyrinex.Expertis.Application.ERP.GeneracionFicheros.FrmListaFact');
SELECT standin.seed_program('Contabilidad', 'Ficheros oficiales', 'TIPOIVAFICH', 'Tipos de IVA (ficheros)', 'Expertis.Application.ERP.GeneracionFicheros', 'Cyrinex.Expertis.Application.ERP.GeneracionFicheros.MntoTipoIva');
SELECT standin.seed_entity('FicherosModeloInfo', 'tbFicherosModeloInfo', 'Cyrinex.Expertis.Business.Ficheros.FicherosModeloInfo', 'Expertis.Business.Ficheros', 'Descripcion', '{IDModeloInfo}', '{Descripcion}');
SELECT standin.seed_entity('InmueblesCabecera', 'tbInmuebleCabecera', 'Cyrinex.Expertis.Business.Ficheros.InmueblesCabecera', 'Expertis.Business.Ficheros', 'IDInmueble', '{ID}', '{IDInmueble}');
-- The reports a 320G declaration prints from the declarations' screen, by the former model of the
-- files' parameters (320 or 330).
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', 3
  FROM (VALUES ('320G', 'Declaración 320 (Gipuzkoa)'),
               ('330G', 'Declaración 330 (Gipuzkoa)')) AS r (alias, descr)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
