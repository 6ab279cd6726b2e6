-- 073 Financiero: the posting templates of collections (Cobro) and payments (Pago), each marked
-- Seleccion with an account of the current exercise's chart. The due's and the bank's accounts come
-- from the collection or payment and its own bank; the template's is the fallback.
INSERT INTO tbplancontable (idejercicio, idccontable, descccontable, auxiliar)
SELECT to_char(now(), 'YYYY'), c, d, true
  FROM (VALUES ('400000000', 'Proveedores'), ('430000000', 'Clientes'), ('431000000', 'Clientes, efectos comerciales a cobrar'),
               ('572000000', 'Bancos'), ('477000000', 'H.P. IVA repercutido'), ('626000000', 'Servicios bancarios'),
               ('668000000', 'Diferencias negativas de cambio'), ('768000000', 'Diferencias positivas de cambio')) v(c, d)
ON CONFLICT DO NOTHING;
INSERT INTO tbplantillacontabilizacion (idplantilla, tipo, idmetodo, idccontable, dh, descapunte, seleccion) VALUES
    ('COB073', 'Cobro', 'CuentaCliente', '430000000', 'H', ' Cobro {NFactura}', true),
    ('COB073', 'Cobro', 'CuentaClienteEfectos', '431000000', 'H', ' Cobro {NFactura}', true),
    ('COB073', 'Cobro', 'CuentaBanco', '572000000', 'D', ' Cobro {NFactura}', true),
    ('COB073', 'Cobro', 'CuentaARepercutir', '477000000', 'H', ' IVA cobrado {NFactura}', true),
    ('COB073', 'Cobro', 'CuentaComision', '626000000', 'D', ' Comisión', true),
    ('COB073', 'Cobro', 'CuentaNegativa', '668000000', 'D', ' Diferencia de cambio', true),
    ('COB073', 'Cobro', 'CuentaPositiva', '768000000', 'H', ' Diferencia de cambio', true),
    ('PAG073', 'Pago', 'CuentaProveedor', '400000000', 'D', ' Pago {NFactura}', true),
    ('PAG073', 'Pago', 'CuentaBanco', '572000000', 'H', ' Pago {NFactura}', true),
    ('PAG073', 'Pago', 'CuentaComision', '626000000', 'D', ' Comisión', true),
    ('PAG073', 'Pago', 'CuentaNegativa', '668000000', 'D', ' Diferencia de cambio', true),
    ('PAG073', 'Pago', 'CuentaPositiva', '768000000', 'H', ' Diferencia de cambio', true)
ON CONFLICT DO NOTHING;

-- The currency regularisation (PrcCrearAsientoRegDivisas): the difference of a foreign currency
-- account's balance at the new rate on the account (CuentaDivisa; the template's where it has none),
-- against an exchange gain (CuentaPositiva) or loss (CuentaNegativa).
INSERT INTO tbplantillacontabilizacion (idplantilla, tipo, idmetodo, idccontable, dh, descapunte, seleccion) VALUES
    ('DIV073', 'RegDivisa', 'CuentaDivisa', '572000000', 'D', ' Regularización {IDCContable}', true),
    ('DIV073', 'RegDivisa', 'CuentaPositiva', '768000000', 'H', ' Regularización {IDCContable}', true),
    ('DIV073', 'RegDivisa', 'CuentaNegativa', '668000000', 'D', ' Regularización {IDCContable}', true)
ON CONFLICT DO NOTHING;
