-- 073 Financiero: the posting templates of the cash movements (019 frmSalidaMovCaja through
-- CISIMUCONT: PrcCrearAsientoCaja), the accounts they fall back on and the entry type they post:
-- the movement's own account debited (else the template's other services), the cash box's bank
-- account credited (else the template's cash).
INSERT INTO tbplancontable (idejercicio, idccontable, descccontable, auxiliar)
SELECT to_char(now(), 'YYYY'), v.c, v.d, true
  FROM (VALUES ('570000001', 'Caja, euros'), ('629000001', 'Otros servicios')) v(c, d)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrotipoapunte (idtipoapunte, desctipoapunte, sistema) VALUES (41, 'Movimiento de caja', true)
ON CONFLICT DO NOTHING;
INSERT INTO tbplantillacontabilizacion (idplantilla, tipo, idmetodo, idccontable, dh, descapunte, seleccion) VALUES
    ('CJA073', 'Caja', 'CuentaVarios', '629000001', 'D', ' Movimiento', true),
    ('CJA073', 'Caja', 'CuentaBanco', '570000001', 'H', ' Caja', true)
ON CONFLICT DO NOTHING;
