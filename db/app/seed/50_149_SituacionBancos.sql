-- 149 SituacionBancos: a bank account (572000001) in two fiscal years (TESANT, and TESACT whose
-- previous year it is), its journal lines with their value dates and reconciliation, and a line of
-- the provisional journal.
INSERT INTO tbmaestroejercicio (idejercicio, descejercicio, fechadesde, fechahasta, digitosauxiliar, nasiento,
                                predeterminado, aiva, monedaa, monedab, idejercicioanterior)
VALUES ('TESANT', 'Tesorería 2020', '2020-01-01', '2020-12-31', 9, 2, false, true, 'EUR', 'EUR', NULL),
       ('TESACT', 'Tesorería 2021', '2021-01-01', '2021-12-31', 9, 3, false, true, 'EUR', 'EUR', 'TESANT')
ON CONFLICT DO NOTHING;
INSERT INTO tbplancontable (idejercicio, idccontable, descccontable, auxiliar)
VALUES ('TESANT', '572000001', 'Banco Tesorería', true), ('TESACT', '572000001', 'Banco Tesorería', true),
       ('TESANT', '430000001', 'Cliente Tesorería', true), ('TESACT', '430000001', 'Cliente Tesorería', true)
ON CONFLICT DO NOTHING;
INSERT INTO tbdiariocontable (idapunte, idejercicio, nasiento, fechaapunte, fechavalor, idccontable, descapunte, dh,
                              impapuntea, impapunteb, impdebea, imphabera, impdebeb, imphaberb,
                              conciliacionautomatica, conciliacionmanual)
VALUES (1490001, 'TESANT', 1, '2020-03-10', '2020-03-11', '572000001', 'Cobro TES', 'D', 1000, 1000, 1000, 0, 1000, 0, false, true),
       (1490002, 'TESANT', 2, '2020-06-15', '2020-06-15', '572000001', 'Pago TES', 'H', -300, -300, 0, 300, 0, 300, false, false),
       (1490003, 'TESACT', 1, '2021-02-01', '2021-02-01', '572000001', 'Cobro TES 1', 'D', 500, 500, 500, 0, 500, 0, true, false),
       (1490004, 'TESACT', 2, '2021-03-01', '2021-03-02', '572000001', 'Pago TES 1', 'H', -200, -200, 0, 200, 0, 200, false, false),
       (1490005, 'TESACT', 3, '2021-04-01', '2021-04-05', '572000001', 'Cobro TES 2', 'D', 50, 50, 50, 0, 50, 0, false, false)
ON CONFLICT DO NOTHING;
INSERT INTO tbdiariocontableprovisional (idapunte, idejercicio, nasiento, fechaapunte, fechavalor, idccontable, descapunte, dh,
                                         impapuntea, impapunteb, impdebea, imphabera, impdebeb, imphaberb)
VALUES (1490101, 'TESACT', 1, '2021-05-01', '2021-05-01', '572000001', 'Previsión TES', 'D', 75, 75, 75, 0, 75, 0)
ON CONFLICT DO NOTHING;
