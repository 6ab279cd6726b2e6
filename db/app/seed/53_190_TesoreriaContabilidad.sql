-- 190 TesoreriaContabilidad: a leasing of the fixed asset INM01 with a leasing company (PRV190LEAS)
-- through the own bank BPTES1 (CISaldoLeasing): three instalments of 400 falling due in five years
-- and one and two months and in six years and one month (the lease and its instalments beyond the
-- treasury forecasts' horizons), and this year's entries of its debt: 800 on the short term
-- account and 400 on the long term one. After the 53_190 schema and the 037 and 145 seeds.
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor, razonsocial) VALUES ('PRV190LEAS', 'Leasing 190', 'Leasing 190 S.A.');
INSERT INTO tbpagoperiodico (idpagoperiodico, idproveedor, descpagoperiodico, ccontable, impvencimiento, fechainicio,
                             periodicidad, idbancopropio, idinmovilizado, ccdeudacorto, ccdeudalargo)
VALUES (190001, 'PRV190LEAS', 'Leasing carretilla', '520500190', 400, date_trunc('month', now()) + interval '61 months', 1, 'BPTES1', 'INM01',
        '520500190', '170500190');
INSERT INTO tbpago (idpago, idproveedor, ccontable, fechavencimiento, impvencimiento, situacion, idpagoperiodo, impcuota)
VALUES (1900101, 'PRV190LEAS', '520500190', now() + interval '61 months', 400, 0, 190001, 400),
       (1900102, 'PRV190LEAS', '520500190', now() + interval '62 months', 400, 0, 190001, 400),
       (1900103, 'PRV190LEAS', '170500190', now() + interval '73 months', 400, 0, 190001, 400);
INSERT INTO tbdiariocontable (idapunte, idejercicio, nasiento, fechaapunte, idtipoapunte, idccontable, descapunte,
                              dh, impdebea, imphabera, impapuntea, mes, mescierre, ndocumento)
VALUES (1900011, to_char(now(), 'YYYY'), 1911, date_trunc('year', now()), 0, '520500190', 'Leasing carretilla corto plazo',
        'H', 0, 800, -800, 1, 1, 'LEAS1'),
       (1900012, to_char(now(), 'YYYY'), 1911, date_trunc('year', now()), 0, '170500190', 'Leasing carretilla largo plazo',
        'H', 0, 400, -400, 1, 1, 'LEAS1');
