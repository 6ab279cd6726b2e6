-- 145 BancosPropios: the own banks and what hangs on them (credit policies, guarantee lines, the
-- guarantees of suppliers, financing forms, yields), the banks, the bank statement concepts, the
-- factoring models and the classes and states of guarantee, under Tesorería > Bancos.
SELECT standin.seed_entity('PolizaCredito', 'tbMaestroPolizaCredito', 'Cyrinex.Expertis.Business.Negocio.PolizaCredito',
                           'Expertis.Business.Negocio', NULL, '{IDPolizaCredito}', '{IDBancoPropio,LimitePoliza}');
SELECT standin.seed_entity('BancoPropioRendimiento', 'tbBancoPropioRendimiento', 'Cyrinex.Expertis.Business.Negocio.BancoPropioRendimiento',
                           'Expertis.Business.Negocio', NULL, '{IDBancoPropio,FechaDesde}', '{Interes}');
SELECT standin.seed_entity('BancoPropioIntereses', 'tbBancoPropioIntereses', 'Cyrinex.Expertis.Business.Negocio.BancoPropioIntereses',
                           'Expertis.Business.Negocio', NULL, '{IDBancoPropioInteres}', '{IDBancoPropio,ImporteDesde,ImporteHasta,Interes}');
SELECT standin.seed_entity('LineaAvalCabecera', 'tbMaestroLineaAvalCabecera', 'Cyrinex.Expertis.Business.Negocio.LineaAvalCabecera',
                           'Expertis.Business.Negocio', 'NumAval', '{IDLineaAval}', '{NumAval,IDBanco}');
SELECT standin.seed_entity('LineaAvalLinea', 'tbMaestroLineaAvalLinea', 'Cyrinex.Expertis.Business.Negocio.LineaAvalLinea',
                           'Expertis.Business.Negocio', NULL, '{IDLineaAvalLinea}', '{IDLineaAval,IDAvalClase,IDObra,ImpAval}');
SELECT standin.seed_entity('LineaAvalIntereses', 'tbMaestroLineaAvalIntereses', 'Cyrinex.Expertis.Business.Negocio.LineaAvalIntereses',
                           'Expertis.Business.Negocio', NULL, '{IDLineaAvalInteres}', '{IDLineaAval,ImporteDesde,ImporteHasta}');
SELECT standin.seed_entity('AvalProveedor', 'tbAvalProveedor', 'Cyrinex.Expertis.Business.Negocio.AvalProveedor',
                           'Expertis.Business.Negocio', NULL, '{IDAvalProveedor}', '{IDProveedor,Importe,FechaVencimiento}');
SELECT standin.seed_entity('BancoPropioFormFinanc', 'tbBancoPropioFormFinanc', 'Cyrinex.Expertis.Business.Negocio.BancoPropioFormFinanc',
                           'Expertis.Business.Negocio', NULL, '{IDBancoPropio}', '{fCalculoCuota}');
SELECT standin.seed_entity('ModeloFactoring', 'tbModeloFactoring', 'Cyrinex.Expertis.Business.Negocio.ModeloFactoring',
                           'Expertis.Business.Negocio', 'Descripcion', '{Tipo}', '{Descripcion}');
SELECT standin.seed_entity('ModeloConfirming', 'tbModeloConfirming', 'Cyrinex.Expertis.Business.Negocio.ModeloConfirming',
                           'Expertis.Business.Negocio', 'Descripcion', '{Tipo}', '{Descripcion}');
SELECT standin.seed_entity('ModeloTransferencia', 'tbModeloTransferencia', 'Cyrinex.Expertis.Business.Negocio.ModeloTransferencia',
                           'Expertis.Business.Negocio', 'Descripcion', '{Tipo}', '{Descripcion}');
SELECT standin.seed_entity('ClaseAval', 'tbMaestroAvalClase', 'Cyrinex.Expertis.Business.Negocio.ClaseAval',
                           'Expertis.Business.Negocio', 'DescAvalClase', '{IDAvalClase}', '{DescAvalClase}');
SELECT standin.seed_entity('EstadoAval', 'tbMaestroAvalEstado', 'Cyrinex.Expertis.Business.Negocio.EstadoAval',
                           'Expertis.Business.Negocio', 'DescAvalEstado', '{IDAvalEstado}', '{DescAvalEstado}');

SELECT standin.seed_program('Tesorería', 'Bancos', 'MNTOBANCP', 'Bancos Propios',
                            'Expertis.Application.ERP.BancosPropios', 'Cyrinex.Expertis.Application.ERP.BancosPropios.MntoBancosPropios');
SELECT standin.seed_program('Tesorería', 'Bancos', 'MNTOBANCOS', 'Bancos',
                            'Expertis.Application.ERP.BancosPropios', 'Cyrinex.Expertis.Application.ERP.BancosPropios.MntoBancos');
SELECT standin.seed_program('Tesorería', 'Bancos', 'RENDIMIENTOS', 'Rendimientos de Bancos Propios',
                            'Expertis.Application.ERP.BancosPropios', 'Cyrinex.Expertis.Application.ERP.BancosPropios.Rendimientos');
SELECT standin.seed_program('Tesorería', 'Bancos', 'MNTOPOLCRED', 'Pólizas de Crédito',
                            'Expertis.Application.ERP.BancosPropios', 'Cyrinex.Expertis.Application.ERP.BancosPropios.MntoPolizaCredito');
SELECT standin.seed_program('Tesorería', 'Bancos', 'CIPOLCRED', 'Consulta de Pólizas de Crédito',
                            'Expertis.Application.ERP.BancosPropios', 'Cyrinex.Expertis.Application.ERP.BancosPropios.CIPolizaCredito');
SELECT standin.seed_program('Tesorería', 'Bancos', 'MNTOFORMFINANC', 'Métodos Financieros de Bancos Propios',
                            'Expertis.Application.ERP.BancosPropios', 'Cyrinex.Expertis.Application.ERP.BancosPropios.MntoFormFinanc');
SELECT standin.seed_program('Tesorería', 'Bancos', 'MNTOCONCCOMUNES', 'Conceptos Comunes CSB 43',
                            'Expertis.Application.ERP.BancosPropios', 'Cyrinex.Expertis.Application.ERP.BancosPropios.MntoConceptosComunes');
SELECT standin.seed_program('Tesorería', 'Bancos', 'MNTOCONCPROPIOS', 'Conceptos Propios CSB 43',
                            'Expertis.Application.ERP.BancosPropios', 'Cyrinex.Expertis.Application.ERP.BancosPropios.MntoConceptosPropios');
SELECT standin.seed_program('Tesorería', 'Bancos', 'MNTOMODFACTORING', 'Modelos de Factoring',
                            'Expertis.Application.ERP.BancosPropios', 'Cyrinex.Expertis.Application.ERP.BancosPropios.MntoModeloFactoring');
SELECT standin.seed_program('Tesorería', 'Avales', 'MNTOLINEAAVAL', 'Líneas de Aval',
                            'Expertis.Application.ERP.BancosPropios', 'Cyrinex.Expertis.Application.ERP.BancosPropios.MntoLineaAval');
SELECT standin.seed_program('Tesorería', 'Avales', 'MNTOAVALPROV', 'Avales de Proveedores',
                            'Expertis.Application.ERP.BancosPropios', 'Cyrinex.Expertis.Application.ERP.BancosPropios.MntoAvalProveedor');
SELECT standin.seed_program('Tesorería', 'Avales', 'MNTOCLASEAVAL', 'Clases de Aval',
                            'Expertis.Application.ERP.BancosPropios', 'Cyrinex.Expertis.Application.ERP.BancosPropios.MntoClaseAval');
SELECT standin.seed_program('Tesorería', 'Avales', 'MNTOESTADOAVAL', 'Estados de Aval',
                            'Expertis.Application.ERP.BancosPropios', 'Cyrinex.Expertis.Application.ERP.BancosPropios.MntoEstadoAval');

-- The states of a supplier's guarantee and the leasing calculation bases.
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumEstAvalProv', 'Vigente', 0), ('enumEstAvalProv', 'Devuelto', 1), ('enumEstAvalProv', 'Ejecutado', 2),
       ('enumpaBaseCalculoLeasing', 'EnumpaBaseBCNoNominal', 0), ('enumpaBaseCalculoLeasing', 'EnumpaBCNominal', 1)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('enumEstAvalProv', 'Vigente', 'Vigente'), ('enumEstAvalProv', 'Devuelto', 'Devuelto'),
               ('enumEstAvalProv', 'Ejecutado', 'Ejecutado'),
               ('enumpaBaseCalculoLeasing', 'EnumpaBaseBCNoNominal', 'Base no nominal'),
               ('enumpaBaseCalculoLeasing', 'EnumpaBCNominal', 'Base nominal')) AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
