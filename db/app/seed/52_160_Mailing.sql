-- 160 Mailing: a customer in Burgos with a shipping address (the default one) in Palencia.
INSERT INTO tbmaestrocliente (idcliente, desccliente, razonsocial, cifcliente, idmoneda, idpais, direccion, codpostal, poblacion, provincia)
VALUES ('C160CLI', 'Distribuciones Mailing', 'Distribuciones Mailing S.A.', 'A16000001', 'EUR', 'ES', 'Calle Mayor 1', '09001', 'Burgos', 'Burgos');
INSERT INTO tbclientedireccion (iddireccion, idcliente, razonsocial, direccion, codpostal, poblacion, provincia, idpais, envio, predeterminadaenvio)
VALUES (1600001, 'C160CLI', 'Distribuciones Mailing (almacén)', 'Polígono Norte 7', '34001', 'Palencia', 'Palencia', 'ES', true, true);
