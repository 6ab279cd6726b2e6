-- 076 ModelosBancarios: an own bank with the standard confirming (TipoConfirming 0) and a payment
-- remittance (95802) of two payments to a supplier, for the confirming file.
INSERT INTO tbmodeloconfirming (tipo, descripcion) VALUES ('0', 'Confirming Estándar') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrobancopropio (idbancopropio, descbancopropio, idbanco, sucursal, digitocontrol, ncuenta, idmoneda,
                                  domicilio, confirming, tipoconfirming, idclienteconfirmingprontopago)
VALUES ('BCONF', 'Banco de confirming', '0182', '0002', '45', '0011223344', 'EUR', 'Paseo de la Castellana 10', true, '0', 'CONF000123')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor, razonsocial, cifproveedor, idpais, direccion, codpostal,
                                poblacion, email, tipodocidentidad)
VALUES ('P76CONF', 'Proveedor confirming', 'Suministros Confirming SL', 'B87654321', 'ES', 'Calle del Puerto 3', '48001',
        'Bilbao', 'pagos@suministros.example', 7)
ON CONFLICT DO NOTHING;
INSERT INTO tbremesapago (idremesa, fecharemesa, idbancopropio) VALUES (95802, '2024-05-02', 'BCONF') ON CONFLICT DO NOTHING;
INSERT INTO tbpago (idpago, nfactura, idproveedor, idremesa, idbancopropio, fechafactura, fechavencimiento,
                    impvencimiento, impvencimientoa, idmoneda)
VALUES (958021, 'FC76-1', 'P76CONF', 95802, 'BCONF', '2024-04-10', '2024-06-10', 1210.5, 1210.5, 'EUR'),
       (958022, 'FC76-2', 'P76CONF', 95802, 'BCONF', '2024-04-20', '2024-06-20', 300, 300, 'EUR')
ON CONFLICT DO NOTHING;
