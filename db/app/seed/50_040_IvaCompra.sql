-- 040 IvaCompra: a posted purchase invoice of April 2019 from the 015 supplier (VAT type G015) with its SII
-- keys (general regime 01, invoice F1), to be sent to the SII.
INSERT INTO tbfacturacompracabecera (idfactura, nfactura, sufactura, fechafactura, idproveedor, idmoneda, estado,
                                     enviarsii, idclaveregimenespecial, idclavetipofactura) VALUES
    (40001, 'FC040-1', 'P-0412', '2019-04-12', 'P015PRV', 'EUR', 1, true, '01', 'F1');
INSERT INTO tbfacturacomprabaseimponible (idfactura, idtipoiva, baseimponible, baseimponiblea, factor, impiva, impivaa) VALUES
    (40001, 'G015', 800, 800, 21, 168, 168);
