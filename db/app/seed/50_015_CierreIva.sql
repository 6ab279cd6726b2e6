-- 015 CierreIva: a supplier and a customer with invoices of 2018 and 2019 under one VAT type (21%,
-- surcharge 5.2%). The December 2018 invoices are declared already (declaration 4 of 2018); of the
-- rest, up to 28/02/2019 the purchases carry 210 + 105 of VAT and the sales 420, and later ones
-- (March 2019) stay out of a close to that date.
INSERT INTO tbmaestrotipoiva (idtipoiva, desctipoiva, factor, ivare) VALUES ('G015', 'IVA general 21%', 21, 5.2)
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor, razonsocial, cifproveedor) VALUES ('P015PRV', 'Suministros Iva', 'Suministros Iva S.L.', 'B01500001')
ON CONFLICT DO NOTHING;
INSERT INTO tbmaestrocliente (idcliente, desccliente, razonsocial, cifcliente, idmoneda) VALUES ('C015CLI', 'Distribuciones Iva', 'Distribuciones Iva S.A.', 'A01500001', 'EUR')
ON CONFLICT DO NOTHING;

INSERT INTO tbfacturacompracabecera (idfactura, nfactura, fechafactura, idproveedor, idmoneda, estado, nfacturaiva,
                                     ndeclaracioniva, "añodeclaracioniva", fechadeclaracioniva) VALUES
    (150000, 'FC015-0', '2018-12-10', 'P015PRV', 'EUR', 1, 1, 4, 2018, '2018-12-31'),
    (150001, 'FC015-1', '2019-01-15', 'P015PRV', 'EUR', 1, NULL, NULL, NULL, NULL),
    (150002, 'FC015-2', '2019-02-10', 'P015PRV', 'EUR', 1, NULL, NULL, NULL, NULL),
    (150003, 'FC015-3', '2019-03-12', 'P015PRV', 'EUR', 1, NULL, NULL, NULL, NULL);
INSERT INTO tbfacturacomprabaseimponible (idfactura, idtipoiva, baseimponible, baseimponiblea, factor, impiva, impivaa) VALUES
    (150000, 'G015', 100, 100, 21, 21, 21),
    (150001, 'G015', 1000, 1000, 21, 210, 210),
    (150002, 'G015', 500, 500, 21, 105, 105),
    (150003, 'G015', 200, 200, 21, 42, 42);

INSERT INTO tbfacturaventacabecera (idfactura, nfactura, fechafactura, idcliente, idmoneda, estado,
                                    ndeclaracioniva, "añodeclaracioniva", fechadeclaracioniva) VALUES
    (150000, 'FV015-0', '2018-12-05', 'C015CLI', 'EUR', 1, 4, 2018, '2018-12-31'),
    (150001, 'FV015-1', '2019-01-20', 'C015CLI', 'EUR', 1, NULL, NULL, NULL),
    (150002, 'FV015-2', '2019-03-05', 'C015CLI', 'EUR', 1, NULL, NULL, NULL);
INSERT INTO tbfacturaventabaseimponible (idfactura, idtipoiva, baseimponible, baseimponiblea, factor, impiva, impivaa) VALUES
    (150000, 'G015', 400, 400, 21, 84, 84),
    (150001, 'G015', 2000, 2000, 21, 420, 420),
    (150002, 'G015', 300, 300, 21, 63, 63);
