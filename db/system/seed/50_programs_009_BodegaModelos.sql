-- 009 BodegaModelos: the entities of 065 its screens use, its programs under Bodega > Declaraciones,
-- and the enumerations its combos read (EnumData).
SELECT standin.seed_entity('BdgModelo', 'tbBdgModelo', 'Cyrinex.Expertis.Business.BodegaModelos.BdgModelo',
                           'Expertis.Business.BodegaModelos', 'DescModelo', '{IDModelo}', '{DescModelo,IDClasificacionModelo,ClaveDeclaracion,IDDestinatarioModelo}');
SELECT standin.seed_entity('BdgDeclaracionEstado', 'tbBdgDeclaracionEstado', 'Cyrinex.Expertis.Business.BodegaModelos.BdgDeclaracionEstado',
                           'Expertis.Business.BodegaModelos', 'DescDeclaracionEstado', '{IDDeclaracionEstado}', '{DescDeclaracionEstado,Sistema}');
SELECT standin.seed_entity('BdgClaveDeclaracion', 'tbBdgClaveDeclaracion', 'Cyrinex.Expertis.Business.BodegaModelos.BdgClaveDeclaracion',
                           'Expertis.Business.BodegaModelos', 'DescClaveDeclaracion', '{ClaveDeclaracion}', '{DescClaveDeclaracion}');
SELECT standin.seed_entity('BdgDestinatarioModelo', 'tbBdgDestinatarioModelo', 'Cyrinex.Expertis.Business.BodegaModelos.BdgDestinatarioModelo',
                           'Expertis.Business.BodegaModelos', 'DescDestinatarioModelo', '{IDDestinatarioModelo}', '{DescDestinatarioModelo}');
SELECT standin.seed_entity('BdgDeclaracionCabecera', 'tbBdgDeclaracionCabecera', 'Cyrinex.Expertis.Business.BodegaModelos.BdgDeclaracionCabecera',
                           'Expertis.Business.BodegaModelos', 'DescDeclaracion', '{IDDeclaracion}', '{NDeclaracion,DescDeclaracion,IDModelo,FechaDesde,FechaHasta}');
SELECT standin.seed_entity('BdgDeclaracionLinea55X', 'tbBdgDeclaracionLinea55X', 'Cyrinex.Expertis.Business.BodegaModelos.BdgDeclaracionLinea55X',
                           'Expertis.Business.BodegaModelos', NULL, '{IDDeclaracionLinea55X}', '{IDDeclaracion,IDModelo,IDModeloTipoMovimiento,Fecha,Cantidad}');

SELECT standin.seed_entity('BdgDeclaracionLinea548', 'tbBdgDeclaracionLinea548', 'Cyrinex.Expertis.Business.BodegaModelos.BdgDeclaracionLinea548',
                           'Expertis.Business.BodegaModelos', NULL, '{IDDeclaracionLinea548}', '{IDDeclaracion,IDModelo,IDModeloTipoMovimiento,Fecha,Cantidad}');
SELECT standin.seed_entity('BdgDeclaracionLineaINFOVI', 'tbBdgDeclaracionLineaINFOVI', 'Cyrinex.Expertis.Business.BodegaModelos.BdgDeclaracionLineaINFOVI',
                           'Expertis.Business.BodegaModelos', NULL, '{IDDeclaracionLineaINFOVI}', '{IDDeclaracion,IDModelo,IDModeloTipoMovimiento,Fecha,Cantidad}');
SELECT standin.seed_entity('BdgDeclaracionLineaRegEntradasSalidasVino', 'tbBdgDeclaracionLineaRegEntradasSalidasVino', 'Cyrinex.Expertis.Business.BodegaModelos.BdgDeclaracionLineaRegEntradasSalidasVino',
                           'Expertis.Business.BodegaModelos', NULL, '{IDDeclaracionLineaRegEntradasSalidasVino}', '{IDDeclaracion,IDModelo,IDModeloTipoMovimiento,Fecha,Cantidad}');
SELECT standin.seed_entity('BdgDeclaracionLineaRegEmbotellado', 'tbBdgDeclaracionLineaRegEmbotellado', 'Cyrinex.Expertis.Business.BodegaModelos.BdgDeclaracionLineaRegEmbotellado',
                           'Expertis.Business.BodegaModelos', NULL, '{IDDeclaracionLineaRegEmbotellado}', '{IDDeclaracion,IDModelo,IDModeloTipoMovimiento,Fecha,Cantidad}');
SELECT standin.seed_entity('BdgDeclaracionLineaRegProcesoPractica', 'tbBdgDeclaracionLineaRegProcesoPractica', 'Cyrinex.Expertis.Business.BodegaModelos.BdgDeclaracionLineaRegProcesoPractica',
                           'Expertis.Business.BodegaModelos', NULL, '{IDDeclaracionLineaRegProcesoPractica}', '{IDDeclaracion,IDModelo,IDModeloTipoMovimiento,Fecha,Cantidad}');
SELECT standin.seed_entity('BdgDeclaracionLineaRegMvtoProducto', 'tbBdgDeclaracionLineaRegMvtoProducto', 'Cyrinex.Expertis.Business.BodegaModelos.BdgDeclaracionLineaRegMvtoProducto',
                           'Expertis.Business.BodegaModelos', NULL, '{IDDeclaracionLineaRegMvtoProducto}', '{IDDeclaracion,IDModelo,IDModeloTipoMovimiento,Fecha,Cantidad}');
SELECT standin.seed_program('Bodega', 'Declaraciones', 'BDGMODELOS', 'Modelos de declaración', 'Expertis.Application.ERP.BodegaModelos',
                            'Cyrinex.Expertis.Application.ERP.BodegaModelos.BdgMntoModelo');
SELECT standin.seed_program('Bodega', 'Declaraciones', 'BDGCLAVEDECL', 'Claves de declaración', 'Expertis.Application.ERP.BodegaModelos',
                            'Cyrinex.Expertis.Application.ERP.BodegaModelos.BdgMntoClaveDeclaracion');
SELECT standin.seed_program('Bodega', 'Declaraciones', 'BDGDECLESTADO', 'Estados de declaración', 'Expertis.Application.ERP.BodegaModelos',
                            'Cyrinex.Expertis.Application.ERP.BodegaModelos.BdgMntoDeclaracionEstado');
SELECT standin.seed_program('Bodega', 'Declaraciones', 'BDGDESTMODELO', 'Destinatarios de modelos', 'Expertis.Application.ERP.BodegaModelos',
                            'Cyrinex.Expertis.Application.ERP.BodegaModelos.BdgMntoDestinatarioModelo');
SELECT standin.seed_program('Bodega', 'Declaraciones', 'BDGCIDECLARACIONES', 'Consulta de declaraciones', 'Expertis.Application.ERP.BodegaModelos',
                            'Cyrinex.Expertis.Application.ERP.BodegaModelos.BdgCIDeclaraciones');

INSERT INTO xenumerate (nombenum, nombmiembro, valor)
SELECT e.nombenum, e.nombmiembro, e.valor
  FROM (VALUES ('enumBdgClasificacionModelo', 'Venta', 1), ('enumBdgClasificacionModelo', 'Modelos55X', 2),
               ('enumBdgClasificacionModelo', 'Modelo548', 3), ('enumBdgClasificacionModelo', 'INFOVI', 4),
               ('enumBdgClasificacionModelo', 'RegistroEntradasSalidasVino', 5), ('enumBdgClasificacionModelo', 'RegistroEmbotellado', 6),
               ('enumBdgClasificacionModelo', 'ProcesoElaboracion', 7), ('enumBdgClasificacionModelo', 'RegistroMovimientos', 8),
               ('enumBdgClasificacionModelo', 'PracticasEnologicas', 9),
               ('enumBdgClaseMovimiento', 'Entrada', 0), ('enumBdgClaseMovimiento', 'Salida', 1),
               ('enumBdgClaseMovimiento', 'AmbosMovimientos', 2))
       AS e (nombenum, nombmiembro, valor)
 WHERE NOT EXISTS (SELECT 1 FROM xenumerate x WHERE x.nombenum = e.nombenum AND x.nombmiembro = e.nombmiembro);
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001'::uuid, e.texto
  FROM (VALUES ('enumBdgClasificacionModelo', 'Venta', 'Ventas'), ('enumBdgClasificacionModelo', 'Modelos55X', 'Modelos 55X'),
               ('enumBdgClasificacionModelo', 'Modelo548', 'Modelo 548'), ('enumBdgClasificacionModelo', 'INFOVI', 'INFOVI'),
               ('enumBdgClasificacionModelo', 'RegistroEntradasSalidasVino', 'Registro de entradas y salidas de vino'),
               ('enumBdgClasificacionModelo', 'RegistroEmbotellado', 'Registro de embotellado'),
               ('enumBdgClasificacionModelo', 'ProcesoElaboracion', 'Procesos de elaboración'),
               ('enumBdgClasificacionModelo', 'RegistroMovimientos', 'Movimientos de productos'),
               ('enumBdgClasificacionModelo', 'PracticasEnologicas', 'Prácticas enológicas'),
               ('enumBdgClaseMovimiento', 'Entrada', 'Entrada'), ('enumBdgClaseMovimiento', 'Salida', 'Salida'),
               ('enumBdgClaseMovimiento', 'AmbosMovimientos', 'Ambos'))
       AS e (nombenum, nombmiembro, texto)
 WHERE NOT EXISTS (SELECT 1 FROM xenumeratetraslation x WHERE x.nombenum = e.nombenum AND x.nombmiembro = e.nombmiembro AND x.ididioma = 'a0000000-0000-0000-0000-000000000001'::uuid);
-- The declarations of a model kind, by the alias that names the kind (General.cnALIAS_MODELO_*).
SELECT standin.seed_program('Bodega', 'Declaraciones', 'BDG55X', 'Modelos 55X', 'Expertis.Application.ERP.BodegaModelos',
                            'Cyrinex.Expertis.Application.ERP.BodegaModelos.BdgMntoDeclaracion');
SELECT standin.seed_program('Bodega', 'Declaraciones', 'BDG548', 'Modelos 548', 'Expertis.Application.ERP.BodegaModelos',
                            'Cyrinex.Expertis.Application.ERP.BodegaModelos.BdgMntoDeclaracion');
SELECT standin.seed_program('Bodega', 'Declaraciones', 'BDGINFOVI', 'INFOVI', 'Expertis.Application.ERP.BodegaModelos',
                            'Cyrinex.Expertis.Application.ERP.BodegaModelos.BdgMntoDeclaracion');
SELECT standin.seed_program('Bodega', 'Declaraciones', 'BDGESVINAGR', 'Libro de entradas y salidas de vino', 'Expertis.Application.ERP.BodegaModelos',
                            'Cyrinex.Expertis.Application.ERP.BodegaModelos.BdgMntoDeclaracion');
SELECT standin.seed_program('Bodega', 'Declaraciones', 'BDGEMBAGR', 'Libro de embotellado', 'Expertis.Application.ERP.BodegaModelos',
                            'Cyrinex.Expertis.Application.ERP.BodegaModelos.BdgMntoDeclaracion');
SELECT standin.seed_program('Bodega', 'Declaraciones', 'BDGPROCEAGR', 'Libro de procesos de elaboración', 'Expertis.Application.ERP.BodegaModelos',
                            'Cyrinex.Expertis.Application.ERP.BodegaModelos.BdgMntoDeclaracion');
SELECT standin.seed_program('Bodega', 'Declaraciones', 'BDGMVTPRAGR', 'Libro de movimientos de productos', 'Expertis.Application.ERP.BodegaModelos',
                            'Cyrinex.Expertis.Application.ERP.BodegaModelos.BdgMntoDeclaracion');
SELECT standin.seed_program('Bodega', 'Declaraciones', 'BDGPRENAGR', 'Libro de prácticas enológicas', 'Expertis.Application.ERP.BodegaModelos',
                            'Cyrinex.Expertis.Application.ERP.BodegaModelos.BdgMntoDeclaracion');
SELECT standin.seed_entity('BdgArticuloModelo', 'tbBdgMaestroArticuloModelo', 'Cyrinex.Expertis.Business.BodegaModelos.BdgArticuloModelo',
                           'Expertis.Business.BodegaModelos', NULL, '{IDModelo,IDArticulo}', '{}');
SELECT standin.seed_program('Bodega', 'Declaraciones', 'BDGARTMODELO', 'Artículos de los modelos', 'Expertis.Application.ERP.BodegaModelos',
                            'Cyrinex.Expertis.Application.ERP.BodegaModelos.BdgMntoArticuloModelo');
-- The registers' books, printed to PDF for the current declaration (BdgMntoDeclaracion's "Enviar a
-- PDF" and "Enviar fichero PDF a Outlook"): the report alias is the register's program alias.
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', 3
  FROM (VALUES ('BDGESVINAGR', 'Libro de entradas y salidas de vino'), ('BDGEMBAGR', 'Libro de embotellado'),
               ('BDGPROCEAGR', 'Libro de procesos de elaboración'), ('BDGMVTPRAGR', 'Libro de movimientos de productos'),
               ('BDGPRENAGR', 'Libro de prácticas enológicas')) AS r (alias, descr)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
