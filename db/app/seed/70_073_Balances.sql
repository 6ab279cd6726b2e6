-- 073 Financiero: one custom balance (DIABAL) of two lines, the bank and the sales accounts of
-- DIA24's chart (023's seed), for the journal's "Balance Personalizado".
INSERT INTO tbtipobalance (idinforme, descinforme, tipobalance, tituloinforme)
VALUES ('DIABAL', 'Balance Diario', 0, 'Balance Diario')
ON CONFLICT DO NOTHING;
INSERT INTO tbplantillabalanceinforme (idinforme, secuencia, dh, tipo, texto, expresion)
VALUES ('DIABAL', 1, 'D', 12, 'Bancos', 'S[572000001]'),
       ('DIABAL', 2, 'H', 12, 'Ventas', 'S[700000001]')
ON CONFLICT DO NOTHING;
-- The sales line of DIA24's entry (230002, 1000) shared between two cost centres of CG01, 600 and
-- 400, for the balance by a cost centre range.
INSERT INTO tbdiariocontablecentro (idapunte, idcentrocoste, idcentrogestion, porcentaje, importea, importeb)
VALUES (230002, 'ADMMADGEN', 'CG01', 60, 600, 600),
       (230002, 'PRDBCNGEN', 'CG01', 40, 400, 400)
ON CONFLICT DO NOTHING;
