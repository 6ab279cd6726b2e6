-- 019 ControlCaja: the shop's loyalty card holds 150 points and the sale TK019-1 was made with it,
-- so the sales control's points dialog offers them.
UPDATE tbtarjetafidelizacion SET puntos = 150 WHERE idtarjetafidelizacion = 'TF086-0001';
UPDATE tbalbaranventacabecera SET idtarjetafidelizacion = 'TF086-0001' WHERE idalbaran = 190101;
