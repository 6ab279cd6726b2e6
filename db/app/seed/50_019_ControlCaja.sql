-- 019 ControlCaja (the till): the shop's (086's TPV086) items, at two VAT rates, one read by its
-- bar code and one by a unit's serial number; a card payment method; the invoicing address of the
-- counter customer.
INSERT INTO tbmaestrotipoiva (idtipoiva, desctipoiva, factor) VALUES ('G019', 'IVA general 21%', 21), ('R019', 'IVA reducido 10%', 10)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, activo, venta, idtipoiva) VALUES
    ('CAJ019-CAM', 'Camiseta', true, true, 'G019'),
    ('CAJ019-LIB', 'Libro de cocina', true, true, 'R019'),
    ('CAJ019-REL', 'Reloj', true, true, 'G019')
ON CONFLICT DO NOTHING;
INSERT INTO tbarticulocodigobarras (idarticulo, codigobarras) VALUES ('CAJ019-CAM', '8400000019001');
INSERT INTO tbarticulonserie (idarticulo, nserie, disponible, baja) VALUES ('CAJ019-REL', 'RL-019-77', true, false);
INSERT INTO tbmaestroformapago (idformapago, descformapago, tarjeta) VALUES ('TJ019', 'Tarjeta de crédito', true)
ON CONFLICT DO NOTHING;
INSERT INTO tbclientedireccion (iddireccion, idcliente, razonsocial, direccion, codpostal, poblacion, provincia, envio, factura, giro)
VALUES (190001, 'TPV086CLI', 'Clientes de mostrador', 'Plaza Mayor 1', '28001', 'Madrid', 'Madrid', true, true, true);
