-- 104 InformeTesoreria: third parties and invoices of last year for the 347 and 349 files: a customer
-- over the 347 threshold (6050 with VAT), a supplier under it (1210), and a French customer whose
-- invoice went into VAT declaration 1 of that year (349, key E); the 347 parameters the file reads.
INSERT INTO tbmaestrocliente (idcliente, desccliente, razonsocial, cifcliente, idpais, idmoneda)
VALUES ('TES347', 'Cliente 347', 'Cliente Tesorería 347 SL', 'B12345678', 'ES', 'EUR'),
       ('TES349', 'Client 349', 'Client Intracom SARL', '12345678901', 'FR', 'EUR')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor, razonsocial, cifproveedor, idpais, idmoneda)
VALUES ('TESPRV', 'Proveedor pequeño', 'Proveedor Tesorería SL', 'B87654321', 'ES', 'EUR')
ON CONFLICT DO NOTHING;
INSERT INTO tbfacturaventacabecera (idfactura, nfactura, fechafactura, idcliente, idmoneda, añodeclaracioniva, ndeclaracioniva)
VALUES (1040001, 'T347-1', (date_trunc('year', now()) - interval '1 year' + interval '2 months' + interval '0 days'), 'TES347', 'EUR', CAST(EXTRACT(YEAR FROM now()) AS integer) - 1, 1),
       (1040002, 'T347-2', (date_trunc('year', now()) - interval '1 year' + interval '8 months' + interval '0 days'), 'TES347', 'EUR', CAST(EXTRACT(YEAR FROM now()) AS integer) - 1, 3),
       (1040003, 'T349-1', (date_trunc('year', now()) - interval '1 year' + interval '1 months' + interval '14 days'), 'TES349', 'EUR', CAST(EXTRACT(YEAR FROM now()) AS integer) - 1, 1)
ON CONFLICT DO NOTHING;
INSERT INTO tbfacturaventabaseimponible (idfactura, idtipoiva, baseimponible, baseimponiblea, factor, impiva, impivaa, impre, imprea)
VALUES (1040001, 'TESG', 3000, 3000, 21, 630, 630, 0, 0),
       (1040002, 'TESG', 2000, 2000, 21, 420, 420, 0, 0),
       (1040003, 'TESEX', 2000, 2000, 0, 0, 0, 0, 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbfacturacompracabecera (idfactura, nfactura, fechafactura, idproveedor, idmoneda, añodeclaracioniva, ndeclaracioniva)
VALUES (1040011, 'TPRV-1', (date_trunc('year', now()) - interval '1 year' + interval '4 months' + interval '0 days'), 'TESPRV', 'EUR', CAST(EXTRACT(YEAR FROM now()) AS integer) - 1, 2)
ON CONFLICT DO NOTHING;
INSERT INTO tbfacturacomprabaseimponible (idfactura, idtipoiva, baseimponible, baseimponiblea, factor, impiva, impivaa, impre, imprea)
VALUES (1040011, 'TESG', 1000, 1000, 21, 210, 210, 0, 0)
ON CONFLICT DO NOTHING;
INSERT INTO tbparametro (idparametro, descparametro, valor)
VALUES ('347NOMCONT', 'Persona de contacto de la declaración 347', 'Ana Contable'),
       ('347TLFCONT', 'Teléfono de contacto de la declaración 347', '912345678'),
       ('347TSOPORT', 'Tipo de soporte de la declaración 347', 'T'),
       ('347MONEDA', 'Moneda de la declaración 347', 'EUR'),
       ('347DECSUST', 'Declaración 347 sustitutiva', 'False'),
       ('347CODPAIS', 'País de la declaración 347', 'ES'),
       ('347DEC', 'Tipo de declaración 347', '0')
ON CONFLICT DO NOTHING;
