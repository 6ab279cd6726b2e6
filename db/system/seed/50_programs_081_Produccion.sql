-- 081 Produccion: the entities of the work orders (their materials, operations, tools, origins, lots),
-- of the production reports (their consumption and output lines, rejected and doubtful parts), of
-- the routes' trades and subcontractors, route types and capture files; the masters of 077 Negocio
-- and 174 General they rest on (work centres and their calendar, route operations, their
-- alternatives and tools, the centres' subcontractors, the articles' routes, miscellaneous costs
-- and lot stock, the company calendar) and the centres' load forecast (079's PrevisionCentro).
-- Their tables are in db/app/schema/50_081_Produccion.sql.
SELECT standin.seed_entity('OrdenFabricacion', 'tbOrdenFabricacion', 'Cyrinex.Expertis.Business.Produccion.OrdenFabricacion', 'Expertis.Business.Produccion', 'NOrden', '{IDOrden}', '{NOrden,IDArticulo,IDAlmacen,QFabricar,Estado,FechaInicio,FechaFin}');
SELECT standin.seed_entity('OrdenEstructura', 'tbOrdenEstructura', 'Cyrinex.Expertis.Business.Produccion.OrdenEstructura', 'Expertis.Business.Produccion', NULL, '{IDOrdenEstructura}', '{IDOrden,IDComponente,QNecesaria,QConsumida}');
SELECT standin.seed_entity('OrdenRuta', 'tbOrdenRuta', 'Cyrinex.Expertis.Business.Produccion.OrdenRuta', 'Expertis.Business.Produccion', 'DescOperacion', '{IDOrdenRuta}', '{IDOrden,Secuencia,IDOperacion,DescOperacion,IDCentro}');
SELECT standin.seed_entity('OrdenUtillaje', 'tbOrdenUtillaje', 'Cyrinex.Expertis.Business.Produccion.OrdenUtillaje', 'Expertis.Business.Produccion', NULL, '{IDOrdenRutaUtillaje}', '{IDOrden,IDOrdenRuta,IDUtillaje}');
SELECT standin.seed_entity('OrdenFabricacionOrigen', 'tbOrdenFabricacionOrigen', 'Cyrinex.Lornezo.Business.Produccion.OrdenFabricacionOrigen', 'Expertis.Business.Produccion', NULL, '{IDOrdenOrigen}', '{IDOrden,TipoOrigen,NOrigen,Cantidad}');
SELECT standin.seed_entity('OrdenRutaOficio', 'tbOrdenRutaOficio', 'Cyrinex.Expertis.Business.Produccion.OrdenRutaOficio', 'Expertis.Business.Produccion', NULL, '{IDOrdenRutaOficio}', '{IDOrdenRuta,IDOficio}');
SELECT standin.seed_entity('OrdenEstructuraLote', 'tbOrdenEstructuraLote', 'Cyrinex.Expertis.Business.Produccion.OrdenEstructuraLote', 'Expertis.Business.Produccion', NULL, '{IDOrdenEstructuraLote}', '{IDOrdenEstructura,Lote,Cantidad}');
SELECT standin.seed_entity('OFControl', 'tbOFControl', 'Cyrinex.Expertis.Business.Produccion.OFControl', 'Expertis.Business.Produccion', NULL, '{IDOFControl}', '{IDOrden,NOrden,Secuencia,FechaInicio,QBuena}');
SELECT standin.seed_entity('OFControlEstructura', 'tbOFControlEstructura', 'Cyrinex.Expertis.Business.Produccion.OFControlEstructura', 'Expertis.Business.Produccion', NULL, '{IDOFControlEstructura}', '{IDOFControl,IDComponente,QMovimiento}');
SELECT standin.seed_entity('OFControlRechazo', 'tbOFControlRechazo', 'Cyrinex.Expertis.Business.Produccion.OFControlRechazo', 'Expertis.Business.Produccion', NULL, '{IDOFControlRechazo}', '{IDOFControl,IDCausaRechazo,QRechazada}');
SELECT standin.seed_entity('OFControlDudosa', 'tbOFControlDudosa', 'Cyrinex.Expertis.Business.Produccion.OFControlDudosa', 'Expertis.Business.Produccion', NULL, '{IDOFControlDudosa}', '{IDOFControl,IDCausaRechazo,QDudosa}');
SELECT standin.seed_entity('RutaOficio', 'tbRutaOficio', 'Cyrinex.Expertis.Business.Produccion.RutaOficio', 'Expertis.Business.Produccion', NULL, '{IDRutaOp,IDOficio}', '{}');
SELECT standin.seed_entity('RutaProveedor', 'tbRutaProveedor', 'Cyrinex.Expertis.Business.Produccion.RutaProveedor', 'Expertis.Business.Produccion', NULL, '{IDRutaOp,IDCentro,IDProveedor}', '{Principal}');
SELECT standin.seed_entity('RutaProveedorLinea', 'tbRutaProveedorLinea', 'Cyrinex.Expertis.Business.Produccion.RutaProveedorLinea', 'Expertis.Business.Produccion', NULL, '{IDLineaRutaProveedor}', '{IDRutaOp,IDProveedor,QDesde,Precio}');
SELECT standin.seed_entity('TipoRuta', 'tbTipoRuta', 'Cyrinex.Expertis.Business.Produccion.TipoRuta', 'Expertis.Business.Produccion', 'DescTipoRuta', '{IDTipoRuta}', '{DescTipoRuta}');
SELECT standin.seed_entity('TipoCaptura', 'tbMaestroTipoCaptura', 'Cyrinex.Expertis.Business.Produccion.TipoCaptura', 'Expertis.Business.Produccion', 'DescCaptura', '{IDCaptura}', '{DescCaptura}');
SELECT standin.seed_entity('Centro', 'tbMaestroCentro', 'Cyrinex.Expertis.Business.Negocio.Centro', 'Expertis.Business.Negocio', 'DescCentro', '{IDCentro}', '{DescCentro,TasaEjecucionA}');
SELECT standin.seed_entity('Ruta', 'tbRuta', 'Cyrinex.Expertis.Business.Negocio.Ruta', 'Expertis.Business.Negocio', 'DescOperacion', '{IDRutaOp}', '{IDArticulo,IDRuta,Secuencia,IDOperacion,DescOperacion,IDCentro}');
SELECT standin.seed_entity('RutaAlternativo', 'tbRutaAlternativo', 'Cyrinex.Expertis.Business.Negocio.RutaAlternativo', 'Expertis.Business.Negocio', NULL, '{ID}', '{IDRutaOp,IDCentro}');
SELECT standin.seed_entity('RutaUtillaje', 'tbRutaUtillaje', 'Cyrinex.Expertis.Business.Negocio.RutaUtillaje', 'Expertis.Business.Negocio', NULL, '{IDRutaOp,IDUtillaje}', '{}');
SELECT standin.seed_entity('RutaUtillajeAlternativo', 'tbRutaUtillajeAlternativo', 'Cyrinex.Expertis.Business.Negocio.RutaUtillajeAlternativo', 'Expertis.Business.Negocio', NULL, '{ID,IDRutaOp,IDUtillaje}', '{}');
SELECT standin.seed_entity('CentroProveedor', 'tbCentroProveedor', 'Cyrinex.Expertis.Business.Negocio.CentroProveedor', 'Expertis.Business.Negocio', NULL, '{IDCentro,IDProveedor}', '{}');
SELECT standin.seed_entity('ArticuloRuta', 'tbArticuloRuta', 'Cyrinex.Expertis.Business.Negocio.ArticuloRuta', 'Expertis.Business.Negocio', 'DescRuta', '{IDArticulo,IDRuta}', '{DescRuta,Principal}');
SELECT standin.seed_entity('ArticuloVarios', 'tbArticuloVarios', 'Cyrinex.Expertis.Business.Negocio.ArticuloVarios', 'Expertis.Business.Negocio', NULL, '{IDArticuloVarios}', '{IDArticulo,Tipo,Valor}');
SELECT standin.seed_entity('ArticuloAlmacenLote', 'tbArticuloAlmacenLote', 'Cyrinex.Expertis.Business.Negocio.ArticuloAlmacenLote', 'Expertis.Business.Negocio', NULL, '{IDArticulo,IDAlmacen,Lote,Ubicacion}', '{StockFisico}');
SELECT standin.seed_entity('CalendarioEmpresa', 'tbCalendarioEmpresa', 'Cyrinex.Expertis.Business.General.CalendarioEmpresa', 'Expertis.Business.General', NULL, '{Fecha}', '{TipoDia,IDTipoTurno}');
SELECT standin.seed_entity('PrevisionCentro', 'tbPrevisionCentro', 'Cyrinex.Expertis.Business.Planificacion.PrevisionCentro', 'Expertis.Business.Planificacion', NULL, '{IdPrevCentro}', '{IDCentro,Fecha,Capacidad,CargaP,CargaR}');
