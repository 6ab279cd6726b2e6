-- 016 Clientes: the account that customer 16001 gets in the chart of exercise 2026 (seeded by
-- 50_102_Representante.sql), which the maintenance makes from the customer's code.
INSERT INTO tbplancontable (idejercicio, idccontable, descccontable)
VALUES ('2026', '4300016001', 'Mecanizados Ebro S.L.')
ON CONFLICT DO NOTHING;
