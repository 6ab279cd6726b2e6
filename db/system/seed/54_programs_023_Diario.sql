-- 023 Diario: the lists the bank reconciliation (MNTOCONBAN) shows: the processed filter (pending,
-- processed, no filter), the statement's debit/credit code and the kinds of remittance.
INSERT INTO xenumerate (nombenum, nombmiembro, valor)
VALUES ('enumProcesados', 'Pendientes', 0), ('enumProcesados', 'Procesados', 1), ('enumProcesados', 'SinFiltro', -1),
       ('enumCodigoSaldo', 'DiarioPagoCargo', 1), ('enumCodigoSaldo', 'DiarioCobroAbono', 2),
       ('enumTipoRemesa', 'RemesaAlCobro', 0), ('enumTipoRemesa', 'RemesaAlDescuento', 1), ('enumTipoRemesa', 'RemesaAnticipo', 2)
ON CONFLICT DO NOTHING;
INSERT INTO xenumeratetraslation (nombenum, nombmiembro, ididioma, traduccion)
SELECT e.nombenum, e.nombmiembro, 'a0000000-0000-0000-0000-000000000001', t.texto
  FROM (VALUES ('enumProcesados', 'Pendientes', 'Pendientes'), ('enumProcesados', 'Procesados', 'Procesados'),
               ('enumProcesados', 'SinFiltro', 'Todos'),
               ('enumCodigoSaldo', 'DiarioPagoCargo', 'Cargo'), ('enumCodigoSaldo', 'DiarioCobroAbono', 'Abono'),
               ('enumTipoRemesa', 'RemesaAlCobro', 'Al cobro'), ('enumTipoRemesa', 'RemesaAlDescuento', 'Al descuento'),
               ('enumTipoRemesa', 'RemesaAnticipo', 'Anticipo')) AS t (nombenum, nombmiembro, texto)
  JOIN xenumerate e ON e.nombenum = t.nombenum AND e.nombmiembro = t.nombmiembro
ON CONFLICT DO NOTHING;
