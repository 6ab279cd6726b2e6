-- 040 IvaCompra: a posted purchase invoice of April 2019 from the 015 supplier (VAT type G015) with its SII
-- keys (general regime 01, invoice F1), to be sent to the SII.
INSERT INTO tbfacturacompracabecera (idfactura, nfactura, sufactura, fechafactura, idproveedor, idmoneda, estado,
                                     enviarsii, idclaveregimenespecial, idclavetipofactura) VALUES
    (40001, 'FC040-1', 'P-0412', '2019-04-12', 'P015PRV', 'EUR', 1, true, '01', 'F1');
INSERT INTO tbfacturacomprabaseimponible (idfactura, idtipoiva, baseimponible, baseimponiblea, factor, impiva, impivaa) VALUES
    (40001, 'G015', 800, 800, 21, 168, 168);
-- The invoice's line (the purchase VAT book by line: CIIVACompraLineas, CIIVACompraLineaIntracom), and a
-- posted invoice of a reverse-charge service (VAT type I040: no VAT charged, 21% charged to oneself)
-- for CIIVACompraInversion.
INSERT INTO tbmaestrotipoiva (idtipoiva, desctipoiva, factor, ivare, ivasinrepercutir) VALUES
    ('I040', 'Inversión sujeto pasivo 21%', 0, 0, 21);
INSERT INTO tbfacturacompralinea (idlineafactura, idfactura, descarticulo, cantidad, precio, importe, importea, idtipoiva, idccontable) VALUES
    (40001, 40001, 'Material de oficina', 8, 100, 800, 800, 'G015', '60000040');
INSERT INTO tbfacturacompracabecera (idfactura, nfactura, sufactura, fechafactura, idproveedor, idmoneda, estado, enviarsii) VALUES
    (40002, 'FC040-2', 'P-0420', '2019-04-20', 'P015PRV', 'EUR', 1, true);
INSERT INTO tbfacturacompralinea (idlineafactura, idfactura, descarticulo, cantidad, precio, importe, importea, idtipoiva, idccontable) VALUES
    (40002, 40002, 'Obra de reforma', 1, 500, 500, 500, 'I040', '62200040');
