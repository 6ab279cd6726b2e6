-- 151 IvaVenta: a sales invoice of April 2019 to the 015 customer (VAT type G015) with its SII keys
-- (general regime 01, invoice F1), to be sent to the SII.
INSERT INTO tbfacturaventacabecera (idfactura, nfactura, fechafactura, idcliente, idmoneda, estado, baseimponiblea,
                                    enviarsii, idclaveregimenespecial, idclavetipofactura) VALUES
    (151001, 'FV151-1', '2019-04-10', 'C015CLI', 'EUR', 0, 1000, true, '01', 'F1');
INSERT INTO tbfacturaventabaseimponible (idfactura, idtipoiva, baseimponible, baseimponiblea, factor, impiva, impivaa) VALUES
    (151001, 'G015', 1000, 1000, 21, 210, 210);
-- A customer that invoices itself on our behalf (TipoFacturacion 1: enummcTipoFacturacion.mcAutoFacturacion)
-- and its posted self-billed invoice of April 2019 (CIIVAVentaAutoFactura).
INSERT INTO tbmaestrocliente (idcliente, desccliente, razonsocial, cifcliente, idmoneda, tipofacturacion) VALUES
    ('C151AUT', 'Autofacturas Iva', 'Autofacturas Iva S.A.', 'A15100001', 'EUR', 1);
INSERT INTO tbfacturaventacabecera (idfactura, nfactura, fechafactura, idcliente, idmoneda, estado, baseimponiblea) VALUES
    (151002, 'FV151-2', '2019-04-15', 'C151AUT', 'EUR', 1, 500);
INSERT INTO tbfacturaventabaseimponible (idfactura, idtipoiva, baseimponible, baseimponiblea, factor, impiva, impivaa) VALUES
    (151002, 'G015', 500, 500, 21, 105, 105);
