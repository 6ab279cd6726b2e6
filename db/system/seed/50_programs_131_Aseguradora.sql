-- 131 Aseguradora: the insurers, kinds of risk change, reasons of no insurance and the customers'
-- risk history (077 Negocio), and the risk screens under Maestros > Riesgo de clientes (ASEG and
-- CIHISTRGO are the aliases the customer screens open them by).
SELECT standin.seed_entity('Aseguradora', 'tbMaestroAseguradora', 'Cyrinex.Expertis.Business.Negocio.Aseguradora',
                           'Expertis.Business.Negocio', 'DescAseguradora', '{IDAseguradora}', '{DescAseguradora}');
SELECT standin.seed_entity('TipoModificacionRiesgo', 'tbMaestroTipoModificacionRiesgo', 'Cyrinex.Expertis.Business.Negocio.TipoModificacionRiesgo',
                           'Expertis.Business.Negocio', 'DescTipoModificacion', '{IDTipoModificacion}', '{DescTipoModificacion}');
SELECT standin.seed_entity('MotivoNoAsegurado', 'tbMaestroMotivoNoAsegurado', 'Cyrinex.Expertis.Business.Negocio.MotivoNoAsegurado',
                           'Expertis.Business.Negocio', 'DescMotivo', '{IDMotivo}', '{DescMotivo}');
SELECT standin.seed_entity('HistoricoRiesgoCliente', 'tbHistoricoRiesgoCliente', 'Cyrinex.Expertis.Business.Negocio.HistoricoRiesgoCliente',
                           'Expertis.Business.Negocio', NULL, '{ID}', '{IDCliente,CIFCliente,IDAseguradora,FechaSolicitud}');
SELECT standin.seed_program('Maestros', 'Riesgo de clientes', 'ASEG', 'Aseguradoras', 'Expertis.Application.ERP.Aseguradora',
                            'Cyrinex.Expertis.Application.ERP.Aseguradora.MntoAseguradora');
SELECT standin.seed_program('Maestros', 'Riesgo de clientes', 'MMOTIVONOASEG', 'Motivos de no asegurado', 'Expertis.Application.ERP.Aseguradora',
                            'Cyrinex.Expertis.Application.ERP.Aseguradora.MntoMotivosNoAsegurado');
SELECT standin.seed_program('Maestros', 'Riesgo de clientes', 'MTIPOMODRIESGO', 'Tipos de modificación de riesgo', 'Expertis.Application.ERP.Aseguradora',
                            'Cyrinex.Expertis.Application.ERP.Aseguradora.MntoTipoModificacionRiesgo');
SELECT standin.seed_program('Maestros', 'Riesgo de clientes', 'CIHISTRGO', 'Histórico de riesgo de clientes', 'Expertis.Application.ERP.Aseguradora',
                            'Cyrinex.Expertis.Application.ERP.Aseguradora.CIHistoricoRiesgoCliente');
SELECT standin.seed_program('Maestros', 'Riesgo de clientes', 'CIENTASEG', 'Clientes con entidad aseguradora', 'Expertis.Application.ERP.Aseguradora',
                            'Cyrinex.Expertis.Application.ERP.Aseguradora.CIEntAseg');
SELECT standin.seed_program('Maestros', 'Riesgo de clientes', 'CIRIESGOASEG', 'Cobros de clientes asegurados', 'Expertis.Application.ERP.Aseguradora',
                            'Cyrinex.Expertis.Application.ERP.Aseguradora.CIRiesgoAseg');
SELECT standin.seed_program('Maestros', 'Riesgo de clientes', 'CIRIESGOASEGPLAZO', 'Riesgo asegurado por plazo', 'Expertis.Application.ERP.Aseguradora',
                            'Cyrinex.Expertis.Application.ERP.Aseguradora.CIRiesgoAseguradoPlazo');

-- The values of a yes/no filter that may be left out (097 enumBoolean: the insured risk query's
-- "Especial").
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumBoolean', 'NoInicializado', -1), ('enumBoolean', 'No', 0), ('enumBoolean', 'Si', 1)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('enumBoolean', 'NoInicializado', 'Todos'), ('enumBoolean', 'Si', 'Sí')) AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
