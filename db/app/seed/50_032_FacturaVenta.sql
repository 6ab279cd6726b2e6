-- 032 FacturaVenta: a customer with its bank account and default mandate, an article, the default
-- counter of sales invoices, an invoice not posted yet with two lines and its due date, a posted one,
-- and a proposing body of public administrations' invoices.
INSERT INTO tbmaestrotipoiva (idtipoiva, desctipoiva, factor) VALUES ('V032G', 'IVA general 21%', 21) ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocliente (idcliente, desccliente, idmoneda) VALUES ('V032CLI', 'Distribuciones Alameda', 'EUR') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroarticulo (idarticulo, descarticulo, idtipoiva) VALUES ('V032ART', 'Mesa de roble', 'V032G') ON CONFLICT DO NOTHING;
INSERT INTO tbclientebanco (idclientebanco, idcliente) VALUES (320001, 'V032CLI') ON CONFLICT DO NOTHING;
INSERT INTO tbmaestromandato (idmandato, idcliente, idclientebanco, descmandato, predeterminado, caducado, estado)
VALUES (320001, 'V032CLI', 320001, 'Mandato SEPA principal', true, false, 1) ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocontador (idcontador, desccontador, texto, contador, longitud, numerico)
VALUES ('FV032', 'Facturas de venta', 'FV', 1, 5, false) ON CONFLICT DO NOTHING;
INSERT INTO tbentidadcontador (entidad, idcontador, predeterminado) VALUES ('FacturaVentaCabecera', 'FV032', true) ON CONFLICT DO NOTHING;
INSERT INTO tbfacturaventacabecera (idfactura, nfactura, idcontador, fechafactura, idcliente, idmoneda, cambioa, cambiob, estado,
                                    cifcliente, razonsocial, implineas, baseimponible, impiva, imptotal, numerocopias)
VALUES (320001, 'FV032-0001', 'FV032', '2026-05-04', 'V032CLI', 'EUR', 1, 1, 0, 'B32000001', 'Distribuciones Alameda SL',
        450, 450, 94.5, 544.5, 1),
       (320002, 'FV032-0002', 'FV032', '2026-04-10', 'V032CLI', 'EUR', 1, 1, 1, 'B32000001', 'Distribuciones Alameda SL',
        150, 150, 31.5, 181.5, 1)
ON CONFLICT DO NOTHING;
INSERT INTO tbfacturaventalinea (idlineafactura, idfactura, idarticulo, descarticulo, cantidad, precio, importe, importea, importeb,
                                 idtipoiva, udvaloracion)
VALUES (320011, 320001, 'V032ART', 'Mesa de roble', 2, 150, 300, 300, 300, 'V032G', 1),
       (320012, 320001, 'V032ART', 'Mesa de roble (expositor)', 1, 150, 150, 150, 150, 'V032G', 1),
       (320021, 320002, 'V032ART', 'Mesa de roble', 1, 150, 150, 150, 150, 'V032G', 1)
ON CONFLICT DO NOTHING;
INSERT INTO tbcobro (idcobro, idfactura, nfactura, idcliente, idmoneda, cambioa, cambiob, fechavencimiento, impvencimiento,
                     impvencimientoa, impvencimientob, contabilizado)
VALUES (320031, 320001, 'FV032-0001', 'V032CLI', 'EUR', 1, 1, '2026-06-04', 544.5, 544.5, 544.5, 0)
ON CONFLICT DO NOTHING;
INSERT INTO tborganoproponente (idorganoproponente, descorganoproponente, nombre, apellido1, apellido2, direccionespana, cpespana,
                                ciudadespana, provinciaespana)
VALUES ('OP032', 'Consejería de Hacienda', 'Marta', 'Soler', 'Vidal', 'Calle Palau 14', '46003', 'Valencia', 'Valencia')
ON CONFLICT DO NOTHING;
