-- 151 IvaVenta: a sales invoice of April 2019 to the 015 customer (VAT type G015) with its SII keys
-- (general regime 01, invoice F1), to be sent to the SII.
INSERT INTO tbfacturaventacabecera (idfactura, nfactura, fechafactura, idcliente, idmoneda, estado, baseimponiblea,
                                    enviarsii, idclaveregimenespecial, idclavetipofactura) VALUES
    (151001, 'FV151-1', '2019-04-10', 'C015CLI', 'EUR', 0, 1000, true, '01', 'F1');
INSERT INTO tbfacturaventabaseimponible (idfactura, idtipoiva, baseimponible, baseimponiblea, factor, impiva, impivaa) VALUES
    (151001, 'G015', 1000, 1000, 21, 210, 210);
