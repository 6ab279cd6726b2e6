-- 076 ModelosBancarios: an own bank with its account and a remittance (95801) of two charges to a
-- customer with a bank account, for the remittance's bank file.
INSERT INTO tbmaestrobancopropio (idbancopropio, descbancopropio, idbanco, sucursal, digitocontrol, ncuenta, sufijoremesas, domicilio)
VALUES ('B58', 'Banco de remesas', '2100', '0001', '12', '1234567890', '000', 'Calle Mayor 1')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocliente (idcliente, desccliente, razonsocial, cifcliente, direccion, poblacion, codpostal)
VALUES ('C58', 'Cliente remesas', 'Cliente Remesas SL', 'B12345678', 'Avenida del Puerto 5', 'Valencia', '46001')
ON CONFLICT DO NOTHING;
INSERT INTO tbclientebanco (idclientebanco, idcliente, idbanco, sucursal, digitocontrol, ncuenta, predeterminado)
VALUES (95801, 'C58', '0049', '1500', '05', '0000012345', true)
ON CONFLICT DO NOTHING;
INSERT INTO tbremesa (idremesa, fecharemesa, idbancopropio, tiporemesa) VALUES (95801, '2022-03-01', 'B58', 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbcobro (idcobro, nfactura, idcliente, idremesa, idbancopropio, fechavencimiento, impvencimiento, impvencimientoa, arepercutira)
VALUES (958011, 'FV58-1', 'C58', 95801, 'B58', '2022-03-31', 125.5, 125.5, 4.5),
       (958012, 'FV58-2', 'C58', 95801, 'B58', '2022-04-30', 300, 300, 0)
ON CONFLICT DO NOTHING;
