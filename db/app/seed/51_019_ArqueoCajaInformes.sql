-- 019 ControlCaja: the shop's till C019 is a machine of its centre, so the cash counts list it among
-- the centre's tills (their count, and its report INFARQUEO, are by the till chosen there).
INSERT INTO tbpccentrogestion (idcentrogestion, idmaquina, idtpv)
VALUES ('TPV086', md5('pc:C019')::uuid, 'C019') ON CONFLICT DO NOTHING;
