-- 073 Financiero: the posting templates of the rental deposits (003 OBALQUILER "Contabilizar
-- Fianza": PrcCrearAsientoFianzaAlq), the accounts they fall back on and the entry type they post:
-- the own bank debited with the deposit (and what is passed on), the customer's deposit account
-- credited, what is passed on credited to its account.
INSERT INTO tbplancontable (idejercicio, idccontable, descccontable, auxiliar)
SELECT to_char(now(), 'YYYY'), v.c, v.d, true
  FROM (VALUES ('180000001', 'Fianzas recibidas a largo plazo'), ('572000001', 'Bancos'),
               ('475000001', 'Hacienda Pública, acreedora, fianzas a repercutir')) v(c, d)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrotipoapunte (idtipoapunte, desctipoapunte, sistema) VALUES (38, 'Cobro de fianza de alquiler', true)
ON CONFLICT DO NOTHING;
INSERT INTO tbplantillacontabilizacion (idplantilla, tipo, idmetodo, idccontable, dh, descapunte, seleccion) VALUES
    ('FNZ073', 'Fianza', 'CuentaBanco', '572000001', 'D', ' Banco', true),
    ('FNZ073', 'Fianza', 'CuentaCliente', '180000001', 'H', ' Fianza', true),
    ('FNZ073', 'Fianza', 'CuentaARepercutir', '475000001', 'H', ' A repercutir', true)
ON CONFLICT DO NOTHING;
