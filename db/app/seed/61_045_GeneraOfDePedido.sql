-- 045 MntoGeneraOfDePedido (MGENOFPEDIDO) and MntoOrdenesACrear (MGOFSDC) read on load the default
-- customer lead time (Parametro.PecPredeterminado, PECPRED) as a number of days; without its row the
-- screen does not open.
INSERT INTO tbparametro (idparametro, descparametro, valor) VALUES ('PECPRED', 'Plazo de entrega predeterminado', '0')
ON CONFLICT DO NOTHING;
