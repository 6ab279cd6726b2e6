-- 147 CondicionPago: the entities CondicionPagoLinea and MotivoNoAsegurado (CondicionPago is in
-- 21_entities_business.sql), the periods of an instalment (097 enumcpPeriodo) and the screen
-- MntoCondicionPago, under Maestros > Comercial.
SELECT standin.seed_entity('CondicionPagoLinea', 'tbCondicionPagoLinea', 'Cyrinex.Expertis.Business.Negocio.CondicionPagoLinea',
                           'Expertis.Business.Negocio', NULL, '{IDCondicionPago,Periodo}', '{TipoPeriodo,Porcentaje}');
SELECT standin.seed_entity('MotivoNoAsegurado', 'tbMaestroMotivoNoAsegurado', 'Cyrinex.Expertis.Business.Negocio.MotivoNoAsegurado',
                           'Expertis.Business.Negocio', 'DescMotivo', '{IDMotivo}', '{DescMotivo}');
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumcpPeriodo', 'cpDia', 0), ('enumcpPeriodo', 'cpSemana', 1), ('enumcpPeriodo', 'cpMes', 2), ('enumcpPeriodo', 'cpAño', 3)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('enumcpPeriodo', 'cpDia', 'Días'), ('enumcpPeriodo', 'cpSemana', 'Semanas'),
               ('enumcpPeriodo', 'cpMes', 'Meses'), ('enumcpPeriodo', 'cpAño', 'Años')) AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
SELECT standin.seed_program('Maestros', 'Comercial', 'MCONDPAGO', 'Condiciones de pago', 'Expertis.Application.ERP.CondicionPago',
                            'Cyrinex.Expertis.Application.ERP.CondicionPago.MntoCondicionPago');
