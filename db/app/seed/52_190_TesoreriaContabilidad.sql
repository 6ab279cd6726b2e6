-- 190 TesoreriaContabilidad: this year's ledger entries of the treasury supplier's account (TESPRV,
-- 400000001): a payment of 100 on its debit and an invoice of 450 on its credit, so its balance
-- (DiarioContable.RecuperarSaldo: debit minus credit, shown with the supplier's sign) is 350, what
-- its portfolio holds. After 51_190_TesoreriaContabilidad.sql.
INSERT INTO tbdiariocontable (idapunte, idejercicio, nasiento, fechaapunte, idtipoapunte, idccontable, descapunte,
                              dh, impdebea, imphabera, impapuntea, mes, mescierre, ndocumento)
VALUES (1900001, to_char(now(), 'YYYY'), 1901, date_trunc('year', now()) + interval '4 days', 0, '400000001',
        'Factura de Proveedor Tesorería', 'H', 0, 450, -450, 1, 1, 'FCTES1'),
       (1900002, to_char(now(), 'YYYY'), 1902, date_trunc('year', now()) + interval '9 days', 0, '400000001',
        'Pago a Proveedor Tesorería', 'D', 100, 0, 100, 1, 1, 'PGTES1');
