-- 075 Mnto: the entities of the maintenance business part (assets' masters, work orders and their
-- lists and lines, preventive plans, counters, the planning of preventive orders), those of the
-- labour masters of 174 General and of the assets, operations and stock history of 077 Negocio
-- that the work orders read and write; their tables are in db/app/schema/50_075_Mnto.sql. Gasto
-- (expenses) is 078 Obra's class.
SELECT standin.seed_entity('Hora', 'tbMaestroHora', 'Cyrinex.Expertis.Business.General.Hora', 'Expertis.Business.General', 'DescHora', '{IDHora}', '{DescHora}');
SELECT standin.seed_entity('Oficio', 'tbMaestroOficio', 'Cyrinex.Expertis.Business.General.Oficio', 'Expertis.Business.General', 'DescOficio', '{IDOficio}', '{DescOficio}');
SELECT standin.seed_entity('Categoria', 'tbMaestroCategoria', 'Cyrinex.Expertis.Business.General.Categoria', 'Expertis.Business.General', 'DescCategoria', '{IDCategoria}', '{DescCategoria}');
SELECT standin.seed_entity('HoraCategoria', 'tbHoraCategoria', 'Cyrinex.Expertis.Business.General.HoraCategoria', 'Expertis.Business.General', NULL, '{IDCategoria,IDHora,FechaDesde}', '{PrecioHoraA,PrecioVentaA}');
SELECT standin.seed_entity('Activo', 'tbMaestroActivo', 'Cyrinex.Expertis.Business.Negocio.Activo', 'Expertis.Business.Negocio', 'DescActivo', '{IDActivo}', '{DescActivo,IDClaseActivo,IDEstadoActivo}');
SELECT standin.seed_entity('ActivoEstructura', 'tbActivoEstructura', 'Cyrinex.Expertis.Business.Negocio.ActivoEstructura', 'Expertis.Business.Negocio', NULL, '{IDActivo,IDActivoComponente}', '{}');
SELECT standin.seed_entity('ActivoContador', 'tbActivoContador', 'Cyrinex.Expertis.Business.Negocio.ActivoContador', 'Expertis.Business.Negocio', NULL, '{IDActivoContador}', '{IDActivo,IDContadorPrev}');
SELECT standin.seed_entity('HistoricoMovimiento', 'tbHistoricoMovimiento', 'Cyrinex.Expertis.Business.Negocio.HistoricoMovimiento', 'Expertis.Business.Negocio', NULL, '{IDLineaMovimiento}', '{IDArticulo,IDAlmacen,FechaDocumento,Cantidad}');
SELECT standin.seed_entity('Gasto', 'tbMaestroGasto', 'Cyrinex.Expertis.Business.Obra.Gasto', 'Expertis.Business.Obra', 'DescGasto', '{IDGasto}', '{DescGasto}');
SELECT standin.seed_entity('MntoClaseActivo', 'tbMntoClaseActivo', 'Cyrinex.Expertis.Business.Mnto.MntoClaseActivo', 'Expertis.Business.Mnto', 'DescClaseActivo', '{IDClaseActivo}', '{DescClaseActivo}');
SELECT standin.seed_entity('MntoCategoriaActivo', 'tbMntoCategoriaActivo', 'Cyrinex.Expertis.Business.Mnto.MntoCategoriaActivo', 'Expertis.Business.Mnto', 'DescCategoriaActivo', '{IDCategoriaActivo}', '{DescCategoriaActivo}');
SELECT standin.seed_entity('MntoEstadoActivo', 'tbMntoEstadoActivo', 'Cyrinex.Expertis.Business.Mnto.MntoEstadoActivo', 'Expertis.Business.Mnto', 'DescEstadoActivo', '{IDEstadoActivo}', '{DescEstadoActivo}');
SELECT standin.seed_entity('MntoZona', 'tbMntoZona', 'Cyrinex.Expertis.Business.Mnto.MntoZona', 'Expertis.Business.Mnto', 'DescZona', '{IDZona}', '{DescZona}');
SELECT standin.seed_entity('MntoCentroCoste', 'tbMntoCentroCoste', 'Cyrinex.Expertis.Business.Mnto.MntoCentroCoste', 'Expertis.Business.Mnto', 'DescCentroCoste', '{IDCentroCoste}', '{DescCentroCoste}');
SELECT standin.seed_entity('MntoCuentaCargo', 'tbMntoCuentaCargo', 'Cyrinex.Expertis.Business.Mnto.MntoCuentaCargo', 'Expertis.Business.Mnto', 'DescCuentaCargo', '{IDCuentaCargo}', '{DescCuentaCargo}');
SELECT standin.seed_entity('MntoPuntoAveria', 'tbMntoPuntoAveria', 'Cyrinex.Expertis.Business.Mnto.MntoPuntoAveria', 'Expertis.Business.Mnto', 'DescPuntoAveria', '{IDPuntoAveria}', '{DescPuntoAveria,IDClaseActivo}');
SELECT standin.seed_entity('MntoAccionOT', 'tbMntoAccionOT', 'Cyrinex.Expertis.Business.Mnto.MntoAccionOT', 'Expertis.Business.Mnto', 'DescAccionOT', '{IDAccionOT}', '{DescAccionOT,IDClaseActivo}');
SELECT standin.seed_entity('MntoCausaOT', 'tbMntoCausaOT', 'Cyrinex.Expertis.Business.Mnto.MntoCausaOT', 'Expertis.Business.Mnto', 'DescCausaOT', '{IDCausaOT}', '{DescCausaOT,IDClaseActivo}');
SELECT standin.seed_entity('MntoDefecto', 'tbMntoDefecto', 'Cyrinex.Expertis.Business.Mnto.MntoDefecto', 'Expertis.Business.Mnto', 'DescDefecto', '{IDDefecto}', '{DescDefecto,IDClaseActivo}');
SELECT standin.seed_entity('MntoProyecto', 'tbMntoProyecto', 'Cyrinex.Expertis.Business.Mnto.MntoProyecto', 'Expertis.Business.Mnto', 'DescProyecto', '{IDProyecto}', '{DescProyecto}');
SELECT standin.seed_entity('MntoOTEstado', 'tbMntoOTEstado', 'Cyrinex.Expertis.Business.Mnto.MntoOTEstado', 'Expertis.Business.Mnto', 'DescEstadoOT', '{IDEstadoOT}', '{DescEstadoOT,Cierre}');
SELECT standin.seed_entity('MntoOTTipo', 'tbMntoOTTipo', 'Cyrinex.Expertis.Business.Mnto.MntoOTTipo', 'Expertis.Business.Mnto', 'DescTipoOT', '{IDTipoOT}', '{DescTipoOT,Tipo}');
SELECT standin.seed_entity('MntoOTPrioridad', 'tbMntoOTPrioridad', 'Cyrinex.Expertis.Business.Mnto.MntoOTPrioridad', 'Expertis.Business.Mnto', 'DescPrioridad', '{IDPrioridad}', '{DescPrioridad}');
SELECT standin.seed_entity('MntoOTRuta', 'tbMntoOTRuta', 'Cyrinex.Expertis.Business.Mnto.MntoOTRuta', 'Expertis.Business.Mnto', 'DescRutaOT', '{IDRutaOT}', '{DescRutaOT,IDTipoOT}');
SELECT standin.seed_entity('MntoOT', 'tbMntoOT', 'Cyrinex.Expertis.Business.Mnto.MntoOT', 'Expertis.Business.Mnto', 'DescOT', '{IDOT}', '{NROT,DescOT,IDActivo,IDEstadoOT,FechaSolicitud}');
SELECT standin.seed_entity('MntoOTAccionOT', 'tbMntoOTAccionOT', 'Cyrinex.Expertis.Business.Mnto.MntoOTAccionOT', 'Expertis.Business.Mnto', NULL, '{IDOTAccion}', '{IDOT,IDAccionOT}');
SELECT standin.seed_entity('MntoOTCausaOT', 'tbMntoOTCausaOT', 'Cyrinex.Expertis.Business.Mnto.MntoOTCausaOT', 'Expertis.Business.Mnto', NULL, '{IDOTCausa}', '{IDOT,IDCausaOT}');
SELECT standin.seed_entity('MntoOTDefectoOT', 'tbMntoOTDefectoOT', 'Cyrinex.Expertis.Business.Mnto.MntoOTDefectoOT', 'Expertis.Business.Mnto', NULL, '{IDOTDefecto}', '{IDOT,IDDefecto}');
SELECT standin.seed_entity('MntoOTPrevLinea', 'tbMntoOTPrevLinea', 'Cyrinex.Expertis.Business.Mnto.MntoOTPrevLinea', 'Expertis.Business.Mnto', NULL, '{IDMntoOTPrev}', '{IDOT,Tipo,ImporteA}');
SELECT standin.seed_entity('MntoOTControlLinea', 'tbMntoOTControlLinea', 'Cyrinex.Expertis.Business.Mnto.MntoOTControlLinea', 'Expertis.Business.Mnto', NULL, '{IDMntoOTControl}', '{IDOT,Tipo,Fecha,ImporteA}');
SELECT standin.seed_entity('MntoOTGeneraPreventivo', 'tbMntoOTGeneraPreventivo', 'Cyrinex.Expertis.Business.Mnto.MntoOTGeneraPreventivo', 'Expertis.Business.Mnto', NULL, '{IDOTPreventivo}', '{IDActivo,IDPreventivo,FechaSolicitud}');
SELECT standin.seed_entity('PreventivoCabecera', 'tbPreventivoCabecera', 'Cyrinex.Expertis.Business.Mnto.PreventivoCabecera', 'Expertis.Business.Mnto', 'DescPreventivo', '{IDPreventivo}', '{DescPreventivo}');
SELECT standin.seed_entity('PreventivoActivo', 'tbPreventivoActivo', 'Cyrinex.Expertis.Business.Mnto.PreventivoActivo', 'Expertis.Business.Mnto', NULL, '{IDLineaActivo}', '{IDPreventivo,IDActivo}');
SELECT standin.seed_entity('PreventivoLinea', 'tbPreventivoLinea', 'Cyrinex.Expertis.Business.Mnto.PreventivoLinea', 'Expertis.Business.Mnto', 'DescTrabajo', '{IDLineaPreventivo}', '{IDPreventivo,DescTrabajo}');
SELECT standin.seed_entity('PreventivoMaterial', 'tbPreventivoMaterial', 'Cyrinex.Expertis.Business.Mnto.PreventivoMaterial', 'Expertis.Business.Mnto', NULL, '{IDLineaArticulo}', '{IDLineaActivo,IDArticulo}');
SELECT standin.seed_entity('PreventivoContador', 'tbPreventivoContador', 'Cyrinex.Expertis.Business.Mnto.PreventivoContador', 'Expertis.Business.Mnto', 'DescContadorPrev', '{IDContadorPrev}', '{DescContadorPrev}');
SELECT standin.seed_entity('PreventivoContadorHist', 'tbPreventivoContadorHist', 'Cyrinex.Expertis.Business.Mnto.PreventivoContadorHist', 'Expertis.Business.Mnto', NULL, '{IDHistoricoContador}', '{IDContadorPrev,Fecha,UltimaMedida}');
