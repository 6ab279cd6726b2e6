-- 019 ControlCaja: the shop's till C019 is a machine of its centre, so the cash counts list it among
-- the centre's tills (their count, and its report INFARQUEO, are by the till chosen there).
INSERT INTO tbpccentrogestion (idcentrogestion, idmaquina, idtpv)
VALUES ('TPV086', md5('pc:C019')::uuid, 'C019') ON CONFLICT DO NOTHING;
-- A session of the till today, counted and closed: the cash count (TPVARQUEO) prints its count by it.
INSERT INTO tbtpvcaja (id, idtpv, idcentrogestion, fecha, horadesde, horahasta, saldoinicial, saldofinal, cerrado)
VALUES (190901, 'C019', 'TPV086', CURRENT_DATE, CURRENT_DATE + time '08:00', CURRENT_DATE + time '09:00', 100, 100, true)
ON CONFLICT DO NOTHING;
