-- 023 Diario: a fiscal year of its own (DIA24) with its periods, a small chart of accounts, one
-- balanced entry and one predefined entry, for the journal screens and their tests.
INSERT INTO tbmaestroejercicio (idejercicio, descejercicio, fechadesde, fechahasta, digitosauxiliar, nasiento,
                                predeterminado, aiva, monedaa, monedab, ultimomescerrado)
VALUES ('DIA24', 'Diario 2024', '2024-01-01', '2024-12-31', 9, 1, false, true, 'EUR', 'EUR', 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocierre (idejercicio, idmescierre, descmescierre, fechadesde, fechahasta, secuencia)
SELECT 'DIA24', m, CASE m WHEN 0 THEN 'Apertura' WHEN 13 THEN 'Regularización' WHEN 14 THEN 'Cierre' ELSE 'Mes ' || m END,
       CASE WHEN m BETWEEN 1 AND 12 THEN date '2024-01-01' + (m - 1) * interval '1 month' END,
       CASE WHEN m BETWEEN 1 AND 12 THEN date '2024-01-01' + m * interval '1 month' - interval '1 day' END, m
  FROM generate_series(0, 14) m
ON CONFLICT DO NOTHING;
INSERT INTO tbplancontable (idejercicio, idccontable, descccontable, auxiliar)
VALUES ('DIA24', '129000000', 'Resultado del ejercicio', true),
       ('DIA24', '430000001', 'Cliente Diario', true),
       ('DIA24', '572000001', 'Banco Diario', true),
       ('DIA24', '600000001', 'Compras Diario', true),
       ('DIA24', '700000001', 'Ventas Diario', true)
ON CONFLICT DO NOTHING;
-- Entry 1: a sale of 1000 collected at the bank (two lines, debit = credit).
INSERT INTO tbdiariocontable (idapunte, idejercicio, nasiento, fechaapunte, idtipoapunte, idccontable, descapunte, dh,
                              impapuntea, impapunteb, impdebea, imphabera, impdebeb, imphaberb, mes, oficial,
                              mayor1, mayor2, mayor3, mayor4, mayor5, mayor6)
VALUES (230001, 'DIA24', 1, '2024-01-15', 0, '572000001', 'Venta al contado', 'D', 1000, 1000, 1000, 0, 1000, 0, 1, true,
        '5', '57', '572', '5720', '57200', '572000'),
       (230002, 'DIA24', 1, '2024-01-15', 0, '700000001', 'Venta al contado', 'H', -1000, -1000, 0, 1000, 0, 1000, 1, true,
        '7', '70', '700', '7000', '70000', '700000')
ON CONFLICT DO NOTHING;
-- A predefined entry: a purchase of 250 paid at the bank.
INSERT INTO tbmaestroasientopredeter (idtipoasiento, desctipoasiento) VALUES ('DIACOMP', 'Compra al contado')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroasientopredeterlinea (idlinea, idtipoasiento, idccontable, descapunte, impdebe, imphaber)
VALUES (230101, 'DIACOMP', '600000001', 'Compra al contado', 250, 0),
       (230102, 'DIACOMP', '572000001', 'Compra al contado', 0, 250)
ON CONFLICT DO NOTHING;
-- The purchases' budget of DIA24 (MPRC): 100 and 200 in months 1 and 2 for the administration's
-- cost centre, 50 in month 1 for production's, all of the management centre CG01.
INSERT INTO tbpresupuestoanaliticocont (idpresupuesto, idejercicio, idccontable, idcentrocoste, idcentrogestion, idperiodo,
                                        tipopresup, importea, importeb)
VALUES (230201, 'DIA24', '600000001', 'ADMMADGEN', 'CG01', 1, 0, 100, 100),
       (230202, 'DIA24', '600000001', 'ADMMADGEN', 'CG01', 2, 0, 200, 200),
       (230203, 'DIA24', '600000001', 'PRDBCNGEN', 'CG01', 1, 0, 50, 50)
ON CONFLICT DO NOTHING;
-- ... and the general expenses' grouping (MAGRPR): 400 in month 3 for production's cost centre.
INSERT INTO tbmaestroagrupacion (idagrupacion, descagrupacion) VALUES ('DIAGG', 'Gastos generales Diario')
ON CONFLICT DO NOTHING;
INSERT INTO tbpresupuestoanaliticocont (idpresupuesto, idejercicio, idagrupacion, idcentrocoste, idcentrogestion, idperiodo,
                                        tipopresup, importea, importeb)
VALUES (230204, 'DIA24', 'DIAGG', 'PRDBCNGEN', 'CG01', 3, 2, 400, 400)
ON CONFLICT DO NOTHING;
-- The 5 tables of OF045-0001's first report (990454) put into stock by the movement line 230302,
-- which a product's entry in the journal names (IDDocumento).
INSERT INTO tbofcontrolestructura (idofcontrolestructura, idofcontrol, idcomponente, idalmacen, qmovimiento, idmovimiento,
                                   idlineamovimiento)
VALUES (230301, 990454, 'P045-MESA', 'A4ALM', 5, 230303, 230302)
ON CONFLICT DO NOTHING;
