-- 056 SimulacionTesoreria: the treasury simulation and the screens adjusting the pending
-- collections and payments, under Tesorería > Previsión; the kinds of collection and payment; the
-- simulation's reports; the kinds of item and the situations it describes.
SELECT standin.seed_entity('TipoCobro', 'tbMaestroTipoCobro', 'Cyrinex.Expertis.Business.Negocio.TipoCobro',
                           'Expertis.Business.Negocio', 'DescTipo', '{IDTipoCobro}', '{DescTipo}');
SELECT standin.seed_entity('TipoPago', 'tbMaestroTipoPago', 'Cyrinex.Expertis.Business.Negocio.TipoPago',
                           'Expertis.Business.Negocio', 'DescTipo', '{IDTipoPago}', '{DescTipo}');
SELECT standin.seed_program('Tesorería', 'Previsión', 'CISIMULTES', 'Simulación de Tesorería',
                            'Expertis.Application.ERP.SimulacionTesoreria', 'Cyrinex.Expertis.Application.ERP.SimulacionTesoreria.CISimulacionTesoreria');
SELECT standin.seed_program('Tesorería', 'Previsión', 'CIAJUSTARCOBROS', 'Ajuste de Cobros',
                            'Expertis.Application.ERP.SimulacionTesoreria', 'Cyrinex.Expertis.Application.ERP.SimulacionTesoreria.CIAjustarCobros');
SELECT standin.seed_program('Tesorería', 'Previsión', 'CIAJUSTARPAGOS', 'Ajuste de Pagos',
                            'Expertis.Application.ERP.SimulacionTesoreria', 'Cyrinex.Expertis.Application.ERP.SimulacionTesoreria.CIAjustarPagos');
INSERT INTO xreport (idinforme, alias, descinforme, nombinforme, idtipoinforme)
SELECT md5('xreport:' || r.alias)::uuid, r.alias, r.descr, r.alias || '.rpt', 3
  FROM (VALUES ('PREVTESORERIA', 'Previsión de cobros'), ('ANTDEUDA', 'Antigüedad de la deuda'),
               ('SIMTESMODI', 'Simulación de tesorería: partidas modificadas')) AS r (alias, descr)
 WHERE NOT EXISTS (SELECT 1 FROM xreport x WHERE lower(x.alias) = lower(r.alias));
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumSimulacionTesoreria', 'Cobro', 0), ('enumSimulacionTesoreria', 'Pago', 1),
       ('enumSimulacionTesoreria', 'FVNoContabilizada', 2), ('enumSimulacionTesoreria', 'FCNoContabilizada', 3),
       ('enumSimulacionTesoreria', 'AVNoFacturado', 4), ('enumSimulacionTesoreria', 'ACNoFacturado', 5),
       ('enumSimulacionTesoreria', 'PVPendiente', 6), ('enumSimulacionTesoreria', 'PCPendiente', 7),
       ('enumSimulacionTesoreria', 'OVNoFacturada', 8), ('enumSimulacionTesoreria', 'OCNoFacturada', 9),
       ('enumSimulacionTesoreria', 'BancoPropio', 10), ('enumSimulacionTesoreria', 'CobroPeriodico', 11),
       ('enumSimulacionTesoreria', 'PagoPeriodico', 12), ('enumSimulacionTesoreria', 'Promotoras', 13),
       ('enumCobroSituacion', 'Pendiente', 0), ('enumCobroSituacion', 'Cobrado', 1),
       ('enumPagoSituacion', 'Pendiente', 0), ('enumPagoSituacion', 'Pagado', 1)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('enumSimulacionTesoreria', 'Cobro', 'Cobro'), ('enumSimulacionTesoreria', 'Pago', 'Pago'),
               ('enumSimulacionTesoreria', 'FVNoContabilizada', 'Factura Venta'), ('enumSimulacionTesoreria', 'FCNoContabilizada', 'Factura Compra'),
               ('enumSimulacionTesoreria', 'AVNoFacturado', 'Albarán Venta'), ('enumSimulacionTesoreria', 'ACNoFacturado', 'Albarán Compra'),
               ('enumSimulacionTesoreria', 'PVPendiente', 'Pedido Venta'), ('enumSimulacionTesoreria', 'PCPendiente', 'Pedido Compra'),
               ('enumSimulacionTesoreria', 'OVNoFacturada', 'Obra Venta'), ('enumSimulacionTesoreria', 'OCNoFacturada', 'Obra Compra'),
               ('enumSimulacionTesoreria', 'BancoPropio', 'Banco Propio'), ('enumSimulacionTesoreria', 'CobroPeriodico', 'Cobro Periódico'),
               ('enumSimulacionTesoreria', 'PagoPeriodico', 'Pago Periódico'), ('enumSimulacionTesoreria', 'Promotoras', 'Promotoras'),
               ('enumCobroSituacion', 'Pendiente', 'Pendiente'), ('enumCobroSituacion', 'Cobrado', 'Cobrado'),
               ('enumPagoSituacion', 'Pendiente', 'Pendiente'), ('enumPagoSituacion', 'Pagado', 'Pagado')) AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
