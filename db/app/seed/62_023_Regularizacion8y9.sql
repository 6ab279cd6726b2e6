-- 023 Diario: the groups 8 and 9 regularisation (REG89) on a year of its own (DIA89): a loss (800)
-- and a gain (900) on available-for-sale assets booked in June, and a third origin account (802)
-- with no balance, each taken to the valuation adjustments account 133.
INSERT INTO tbmaestroejercicio (idejercicio, descejercicio, fechadesde, fechahasta, digitosauxiliar, nasiento,
                                predeterminado, aiva, monedaa, monedab, ultimomescerrado, visiblediario)
VALUES ('DIA89', 'Regularización 8 y 9 2024', '2024-01-01', '2024-12-31', 9, 2, false, true, 'EUR', 'EUR', 0, true)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocierre (idejercicio, idmescierre, descmescierre, fechadesde, fechahasta, secuencia)
SELECT 'DIA89', m, CASE m WHEN 0 THEN 'Apertura' WHEN 13 THEN 'Regularización' WHEN 14 THEN 'Cierre' ELSE 'Mes ' || m END,
       CASE WHEN m BETWEEN 1 AND 12 THEN date '2024-01-01' + (m - 1) * interval '1 month' END,
       CASE WHEN m BETWEEN 1 AND 12 THEN date '2024-01-01' + m * interval '1 month' - interval '1 day' END, m
  FROM generate_series(0, 14) m
ON CONFLICT DO NOTHING;
INSERT INTO tbplancontable (idejercicio, idccontable, descccontable, auxiliar)
VALUES ('DIA89', '133000001', 'Ajustes por valoración en activos disponibles para la venta', true),
       ('DIA89', '250000001', 'Inversiones financieras en instrumentos de patrimonio', true),
       ('DIA89', '800000001', 'Pérdidas en activos financieros disponibles para la venta', true),
       ('DIA89', '802000001', 'Transferencia de beneficios en activos disponibles para la venta', true),
       ('DIA89', '900000001', 'Beneficios en activos financieros disponibles para la venta', true)
ON CONFLICT DO NOTHING;
INSERT INTO tbdiariocontable (idapunte, idejercicio, nasiento, fechaapunte, idtipoapunte, idccontable, descapunte, dh,
                              impapuntea, impapunteb, impdebea, imphabera, impdebeb, imphaberb, mes, oficial,
                              mayor1, mayor2, mayor3, mayor4, mayor5, mayor6)
VALUES (238901, 'DIA89', 1, '2024-06-30', 0, '800000001', 'Valoración cartera', 'D', 300, 300, 300, 0, 300, 0, 6, true,
        '8', '80', '800', '8000', '80000', '800000'),
       (238902, 'DIA89', 1, '2024-06-30', 0, '900000001', 'Valoración cartera', 'H', -500, -500, 0, 500, 0, 500, 6, true,
        '9', '90', '900', '9000', '90000', '900000'),
       (238903, 'DIA89', 1, '2024-06-30', 0, '250000001', 'Valoración cartera', 'D', 200, 200, 200, 0, 200, 0, 6, true,
        '2', '25', '250', '2500', '25000', '250000')
ON CONFLICT DO NOTHING;
INSERT INTO tbregularizacion8y9 (idejercicio, idccorigen, idccdestino)
VALUES ('DIA89', '800000001', '133000001'), ('DIA89', '802000001', '133000001'), ('DIA89', '900000001', '133000001')
ON CONFLICT DO NOTHING;
