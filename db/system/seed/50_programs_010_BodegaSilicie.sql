-- 066/010 BodegaSilicie: the SILICIE entities, the screens under Impuestos especiales > SILICIE, and
-- the enumerations the ledger's combos read (EnumData).
SELECT standin.seed_entity('BdgSilicieAsiento', 'tbBdgSilicieAsiento', 'Cyrinex.Expertis.Business.BodegaSilicie.BdgSilicieAsiento',
                           'Expertis.Business.BodegaSilicie', 'NumRefInterno', '{IDAsiento}', '{NumRefInterno,SYNOLOREs,NIFEs,NumAsiento}');
SELECT standin.seed_entity('BdgSilicieControlEnvio', 'tbBdgSilicieControlEnvio', 'Cyrinex.Expertis.Business.BodegaSilicie.BdgSilicieControlEnvio',
                           'Expertis.Business.BodegaSilicie', 'FicheroEnviado', '{IDControlEnvio}', '{FechaEnvio,TipoOperacion,FicheroEnviado}');
SELECT standin.seed_entity('BdgSilicieControlEnvioLinea', 'tbBdgSilicieControlEnvioLinea', 'Cyrinex.Expertis.Business.BodegaSilicie.BdgSilicieControlEnvioLinea',
                           'Expertis.Business.BodegaSilicie', NULL, '{IDControlEnvioLinea}', '{IDControlEnvio,IDAsiento,NumAsiento}');
SELECT standin.seed_entity('BdgSilicieListaCodigos', 'tbBdgSilicieListaCodigos', 'Cyrinex.Expertis.Business.BodegaSilicie.BdgSilicieListaCodigos',
                           'Expertis.Business.BodegaSilicie', 'DescLista', '{IDLista}', '{DescLista,ExpertisEnum}');
SELECT standin.seed_entity('BdgSilicieListaCodigosLinea', 'tbBdgSilicieListaCodigosLinea', 'Cyrinex.Expertis.Business.BodegaSilicie.BdgSilicieListaCodigosLinea',
                           'Expertis.Business.BodegaSilicie', 'DescCodigo', '{IDLista,IDCodigo}', '{DescCodigo}');
SELECT standin.seed_entity('BdgSilicieHistoricoCarga', 'tbBdgSilicieHistoricoCarga', 'Cyrinex.Expertis.Business.BodegaSilicie.BdgSilicieHistoricoCarga',
                           'Expertis.Business.BodegaSilicie', NULL, '{IDHistoricoCarga}', '{IDModelo,FechaDesde,FechaHasta,Apertura}');
SELECT standin.seed_entity('BdgSilicieParametro', 'tbParametro', 'Cyrinex.Expertis.Business.BodegaSilicie.BdgSilicieParametro',
                           'Expertis.Business.BodegaSilicie', 'DescParametro', '{IDParametro}', '{DescParametro,Valor}');
SELECT standin.seed_entity('BdgModelo', 'tbBdgModelo', 'Cyrinex.Expertis.Business.BodegaModelos.BdgModelo',
                           'Expertis.Business.BodegaModelos', 'DescModelo', '{IDModelo}', '{DescModelo,IDClasificacionModelo}');

SELECT standin.seed_program('Impuestos especiales', 'SILICIE', 'BDGSILASIENTO', 'Asientos SILICIE', 'Expertis.Application.ERP.BodegaSilicie',
                            'Cyrinex.Expertis.Application.ERP.BodegaSilicie.CIBdgSilicieAsiento');
SELECT standin.seed_program('Impuestos especiales', 'SILICIE', 'BDGSILCONSASI', 'Consulta de asientos SILICIE', 'Expertis.Application.ERP.BodegaSilicie',
                            'Cyrinex.Expertis.Application.ERP.BodegaSilicie.CIBdgSilicieConsultaAsientos');
SELECT standin.seed_program('Impuestos especiales', 'SILICIE', 'BDGSILCONSEXI', 'Consulta de existencias SILICIE', 'Expertis.Application.ERP.BodegaSilicie',
                            'Cyrinex.Expertis.Application.ERP.BodegaSilicie.CIBdgSilicieConsultaExistencias');
SELECT standin.seed_program('Impuestos especiales', 'SILICIE', 'BDGSILLISTAS', 'Listas de códigos SILICIE', 'Expertis.Application.ERP.BodegaSilicie',
                            'Cyrinex.Expertis.Application.ERP.BodegaSilicie.MntoListaCodigos');
SELECT standin.seed_program('Impuestos especiales', 'SILICIE', 'BDGSILALM', 'Almacenes SILICIE', 'Expertis.Application.ERP.BodegaSilicie',
                            'Cyrinex.Expertis.Application.ERP.BodegaSilicie.BdgMntoSilicieAlmacen');
SELECT standin.seed_program('Impuestos especiales', 'SILICIE', 'BDGSILCLI', 'Clientes SILICIE', 'Expertis.Application.ERP.BodegaSilicie',
                            'Cyrinex.Expertis.Application.ERP.BodegaSilicie.BdgMntoSilicieCliente');
SELECT standin.seed_program('Impuestos especiales', 'SILICIE', 'BDGSILTALB', 'Tipos de albarán de venta SILICIE', 'Expertis.Application.ERP.BodegaSilicie',
                            'Cyrinex.Expertis.Application.ERP.BodegaSilicie.BdgMntoSilicieTipoAlbaranVenta');
SELECT standin.seed_program('Impuestos especiales', 'SILICIE', 'BDGSILTART', 'Tipos de artículo SILICIE', 'Expertis.Application.ERP.BodegaSilicie',
                            'Cyrinex.Expertis.Application.ERP.BodegaSilicie.BdgMntoSilicieTipoArticulo');
SELECT standin.seed_program('Impuestos especiales', 'SILICIE', 'BDGSILTCLI', 'Tipos de cliente SILICIE', 'Expertis.Application.ERP.BodegaSilicie',
                            'Cyrinex.Expertis.Application.ERP.BodegaSilicie.BdgMntoSilicieTipoCliente');
SELECT standin.seed_program('Impuestos especiales', 'SILICIE', 'BDGSILTIVA', 'Tipos de IVA SILICIE', 'Expertis.Application.ERP.BodegaSilicie',
                            'Cyrinex.Expertis.Application.ERP.BodegaSilicie.BdgMntoSilicieTipoIVA');
SELECT standin.seed_program('Impuestos especiales', 'SILICIE', 'BDGSILTMOV', 'Tipos de movimiento SILICIE', 'Expertis.Application.ERP.BodegaSilicie',
                            'Cyrinex.Expertis.Application.ERP.BodegaSilicie.BdgMntoSilicieTipoMovimientoAlmacen');
SELECT standin.seed_program('Impuestos especiales', 'SILICIE', 'BDGSILTOPE', 'Tipos de operación SILICIE', 'Expertis.Application.ERP.BodegaSilicie',
                            'Cyrinex.Expertis.Application.ERP.BodegaSilicie.BdgMntoSilicieTipoOperacion');
SELECT standin.seed_program('Impuestos especiales', 'SILICIE', 'BDGSILUDM', 'Unidades de medida SILICIE', 'Expertis.Application.ERP.BodegaSilicie',
                            'Cyrinex.Expertis.Application.ERP.BodegaSilicie.BdgMntoSilicieUdMedida');
SELECT standin.seed_program('Impuestos especiales', 'SILICIE', 'BDGSILTDOC', 'Tipos de documento de almacén SILICIE', 'Expertis.Application.ERP.BodegaSilicie',
                            'Cyrinex.Expertis.Application.ERP.BodegaSilicie.BdgMntoSilicieTipoDocumentoAlmacen');

INSERT INTO xenumerate (nombenum, nombmiembro, valor)
SELECT e.nombenum, e.nombmiembro, e.valor
  FROM (VALUES ('SilicieEstadoEnvioMvto', 'NoEnviado', 0), ('SilicieEstadoEnvioMvto', 'Presentado_Correctamente', 1),
               ('SilicieEstadoEnvioMvto', 'Presentado_Con_Errores', 2), ('SilicieEstadoEnvioMvto', 'EnviadoAnulado', 3),
               ('SilicieEstadoEnvioMvto', 'Presentacion_Anulada_Con_Errores', 4), ('SilicieEstadoEnvioMvto', 'EnviadoAnulacion', 5),
               ('enumBdgTipoDocumento', 'bdgtpdoNinguno', 0), ('enumBdgTipoDocumento', 'bdgtpdoDuaAfectado', 1),
               ('enumBdgTipoDocumento', 'bdgtpdoAlbaranVenta', 2), ('enumBdgTipoDocumento', 'bdgtpdoAlbaranCompra', 3),
               ('enumBdgTipoDocumento', 'bdgtpdoEntradaVino', 4), ('enumBdgTipoDocumento', 'bdgtpdoEntradaUva', 5),
               ('enumBdgTipoDocumento', 'bdgtpdoOperacionTransf', 6), ('enumBdgTipoDocumento', 'bdgtpdoMovimiento', 7))
       AS e (nombenum, nombmiembro, valor)
 WHERE NOT EXISTS (SELECT 1 FROM xenumerate x WHERE x.nombenum = e.nombenum AND x.nombmiembro = e.nombmiembro);
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001'::uuid, e.texto
  FROM (VALUES ('SilicieEstadoEnvioMvto', 'NoEnviado', 'Pendiente'), ('SilicieEstadoEnvioMvto', 'Presentado_Correctamente', 'Presentado'),
               ('SilicieEstadoEnvioMvto', 'Presentado_Con_Errores', 'Presentado con errores'), ('SilicieEstadoEnvioMvto', 'EnviadoAnulado', 'Anulado'),
               ('SilicieEstadoEnvioMvto', 'Presentacion_Anulada_Con_Errores', 'Anulación con errores'), ('SilicieEstadoEnvioMvto', 'EnviadoAnulacion', 'Anulación'))
       AS e (nombenum, nombmiembro, texto)
 WHERE NOT EXISTS (SELECT 1 FROM xenumeratetraslation x WHERE x.nombenum = e.nombenum AND x.nombmiembro = e.nombmiembro AND x.ididioma = 'a0000000-0000-0000-0000-000000000001'::uuid);
SELECT standin.seed_entity('TipoDocumento', 'tbMaestroTipoDocumento', 'Cyrinex.Expertis.Business.Negocio.TipoDocumento',
                           'Expertis.Business.Negocio', 'DescTipoDocumento', '{IDTipoDocumento}', '{DescTipoDocumento}');

-- The aliases the SILICIE type screens' "Abrir Tipos de ..." open the masters by (GeneralSilicie), where
-- the screen is in the build under another alias: a second program row for the same class (no menu
-- item: the screen's own row has one), for the administrators' group. Ids as standin.seed_program
-- derives them: MTALB (061 MTIPOALBARAN), MTIVA (061 MTIPOIVA), BDGTIPOOP (005 BDGTIPOOPERACION, on
-- the row's IDTipoOperacion), MNTOTC (016 MTIPOCLIENTE).
INSERT INTO xprogram (idprograma, alias, caption, formcaption, imagen, tipo, assembly, class, url, domain)
SELECT md5('xprogram:' || a.alias)::uuid, a.alias, a.caption, a.caption, NULL, 0, a.assembly, a.class, NULL, NULL
  FROM (VALUES
    ('MTALB', 'Tipos de albarán', 'Expertis.Application.ERP.Tipos', 'Cyrinex.Expertis.Application.ERP.Tipos.MntoTipoAlbaran'),
    ('MTIVA', 'Tipos de IVA', 'Expertis.Application.ERP.Tipos', 'Cyrinex.Expertis.Application.ERP.Tipos.MntoTipoIva'),
    ('BDGTIPOOP', 'Tipos de Operación', 'Expertis.Application.ERP.Bodega', 'Cyrinex.Expertis.Application.ERP.Bodega.BdgTipoOperacion'),
    ('MNTOTC', 'Tipos de cliente', 'Expertis.Application.ERP.Clientes', 'Cyrinex.Expertis.Application.ERP.Clientes.MntoTiposCliente')
  ) AS a (alias, caption, assembly, class);
INSERT INTO xgroupprogram (idgrupo, idprograma)
SELECT '90000000-0000-0000-0000-000000000001', md5('xprogram:' || a)::uuid
  FROM unnest(ARRAY['MTALB', 'MTIVA', 'BDGTIPOOP', 'MNTOTC']) AS a;
