-- 019 ControlCaja: a shop (CAJ019) whose cash payment goes to its till's own bank (BP019, account
-- 570000019), so that its cash movements (frmSalidaMovCaja, from TPVGV's configuration) are posted
-- against the till; an expense account the movements are typed on.
INSERT INTO tbplancontable (idejercicio, idccontable, descccontable, auxiliar)
SELECT to_char(now(), 'YYYY'), v.c, v.d, true
  FROM (VALUES ('570000019', 'Caja de la tienda'), ('629000019', 'Gastos menores de la tienda')) v(c, d)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrobanco (idbanco, descbanco) VALUES ('0019', 'Caja de la tienda') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrobancopropio (idbancopropio, descbancopropio, idbanco, sucursal, digitocontrol, ncuenta, ccontable)
VALUES ('BP019', 'Caja de la tienda', '0019', '0001', '00', '0000000019', '570000019');
INSERT INTO tbmaestrocentrogestion (idcentrogestion, desccentrogestion) VALUES ('CAJ019', 'Tienda con caja');
INSERT INTO tbcentrogestionformapago (idcentrogestion, idformapago, idbancopropio, predcontado, predtarjeta, predvale)
VALUES ('CAJ019', 'EF086', 'BP019', true, false, false);
