-- 086 TPV: a shop (management centre TPV086) with its counters for till tickets, invoices and
-- vouchers, its cash and card payment methods, a seller with a ticket counter of his own, the
-- euro's coins and notes, and a loyalty card of a customer.
INSERT INTO tbmaestrocontador (idcontador, desccontador, texto, contador, longitud, numerico) VALUES
    ('TK086', 'Tickets de la tienda', 'T-', 1, 5, false),
    ('FS086', 'Facturas de la tienda', 'FS-', 1, 5, false),
    ('VL086', 'Vales de la tienda', 'V-', 1, 5, false),
    ('TKV086', 'Tickets del vendedor', 'TV-', 1, 5, false);
INSERT INTO tbentidadcontador (entidad, idcontador, predeterminado) VALUES ('TPVVale', 'VL086', true);
INSERT INTO tbmaestrocentrogestion (idcentrogestion, desccentrogestion, idcontadoralbaranventatpv, idcontadorfacturaventa, idcontadorvale, idcliente)
VALUES ('TPV086', 'Tienda del centro', 'TK086', 'FS086', 'VL086', 'TPV086CLI');
INSERT INTO tbmaestrocliente (idcliente, desccliente, cifcliente) VALUES ('TPV086CLI', 'Clientes de mostrador', '00000000T');
INSERT INTO tbmaestroformapago (idformapago, descformapago) VALUES ('EF086', 'Efectivo'), ('TJ086', 'Tarjeta');
INSERT INTO tbcentrogestionformapago (idcentrogestion, idformapago, predcontado, predtarjeta, predvale)
VALUES ('TPV086', 'EF086', true, false, false), ('TPV086', 'TJ086', false, true, false);
INSERT INTO tbmaestrooperario (idoperario, descoperario, idcentrogestion, vendedortpv, idcontadorticket)
VALUES ('VEN086', 'Vendedora de la tienda', 'TPV086', true, 'TKV086');
INSERT INTO tbmonedasunidades (idmonedaunidad, idmoneda, descunidad, factor) VALUES
    (990861, 'EUR', 'Moneda de 1 euro', 1), (990862, 'EUR', 'Billete de 5 euros', 5), (990863, 'EUR', 'Billete de 20 euros', 20);
INSERT INTO tbtarjetafidelizacion (idtarjetafidelizacion, idcliente, puntos) VALUES ('TF086-0001', 'TPV086CLI', 0);
-- The cash journal of the till's session 990860 (the closing test): 80 put in the till, 40 paid out.
INSERT INTO tbdiariocaja (iddiariocaja, fechaapunte, idtipomovimiento, descapunte, importe, importea, idtpv, idcentrogestion, idcierre)
VALUES (990861, CURRENT_DATE, 1, 'Cambio para la caja', 80, 80, 'C086', 'TPV086', 990860),
       (990862, CURRENT_DATE, 0, 'Pago a un proveedor', 40, 40, 'C086', 'TPV086', 990860);
