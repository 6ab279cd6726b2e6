-- 023 Diario: the currency regularisation (CIREGDIV) on a year of its own (DIV24): a bank account in
-- dollars that took in 1000 USD on 2024-03-01 booked at 850 EUR; at the dollar's rate of 0.9 it is
-- worth 900, so its regularisation brings 50 of exchange gain.
INSERT INTO tbmaestroejercicio (idejercicio, descejercicio, fechadesde, fechahasta, digitosauxiliar, nasiento,
                                predeterminado, aiva, monedaa, monedab, ultimomescerrado)
VALUES ('DIV24', 'Divisas 2024', '2024-01-01', '2024-12-31', 9, 2, false, true, 'EUR', 'EUR', 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocierre (idejercicio, idmescierre, descmescierre, fechadesde, fechahasta, secuencia)
SELECT 'DIV24', m, CASE m WHEN 0 THEN 'Apertura' WHEN 13 THEN 'Regularización' WHEN 14 THEN 'Cierre' ELSE 'Mes ' || m END,
       CASE WHEN m BETWEEN 1 AND 12 THEN date '2024-01-01' + (m - 1) * interval '1 month' END,
       CASE WHEN m BETWEEN 1 AND 12 THEN date '2024-01-01' + m * interval '1 month' - interval '1 day' END, m
  FROM generate_series(0, 14) m
ON CONFLICT DO NOTHING;
INSERT INTO tbplancontable (idejercicio, idccontable, descccontable, auxiliar, iddivisa)
VALUES ('DIV24', '572000002', 'Banco dólares', true, 'USD'),
       ('DIV24', '700000001', 'Ventas', true, NULL),
       ('DIV24', '668000000', 'Diferencias negativas de cambio', true, NULL),
       ('DIV24', '768000000', 'Diferencias positivas de cambio', true, NULL)
ON CONFLICT DO NOTHING;
INSERT INTO tbdiariocontable (idapunte, idejercicio, nasiento, fechaapunte, idtipoapunte, idccontable, descapunte, dh,
                              impapuntea, impapunteb, impdebea, imphabera, impdebeb, imphaberb, idmoneda, impmoneda, mes, oficial,
                              mayor1, mayor2, mayor3, mayor4, mayor5, mayor6)
VALUES (230301, 'DIV24', 1, '2024-03-01', 0, '572000002', 'Venta en dólares', 'D', 850, 850, 850, 0, 850, 0, 'USD', 1000, 3, true,
        '5', '57', '572', '5720', '57200', '572000'),
       (230302, 'DIV24', 1, '2024-03-01', 0, '700000001', 'Venta en dólares', 'H', -850, -850, 0, 850, 0, 850, NULL, NULL, 3, true,
        '7', '70', '700', '7000', '70000', '700000')
ON CONFLICT DO NOTHING;
