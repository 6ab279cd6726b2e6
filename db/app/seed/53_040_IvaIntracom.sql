-- 040 IvaCompra: a posted, undeclared purchase invoice of a German supplier (the intra-community
-- VAT screen, CIIVACINTRA) and one sale of the same kind to a French customer (CIIVAVINTRA), kept
-- out of the SII; the purchase is declared for 2019-06-30, 51 days after its date (the VAT
-- differences query, CIIVACDIF).
INSERT INTO tbmaestroproveedor (idproveedor, descproveedor, idpais, idmoneda) VALUES ('P040UE', 'Werkzeug Braun GmbH', 'DE', 'EUR');
INSERT INTO tbmaestrocliente (idcliente, desccliente, idpais, idmoneda) VALUES ('C040UE', 'Papeterie Morel SARL', 'FR', 'EUR');
INSERT INTO tbfacturacompracabecera (idfactura, nfactura, sufactura, fechafactura, fechaparadeclaracion, idproveedor, idmoneda, estado, enviarsii) VALUES
    (40003, 'FC040-3', 'WB-519', '2019-05-10', '2019-06-30', 'P040UE', 'EUR', 1, false);
INSERT INTO tbfacturacomprabaseimponible (idfactura, idtipoiva, baseimponible, baseimponiblea, factor, impiva, impivaa) VALUES
    (40003, 'G015', 1000, 1000, 21, 210, 210);
INSERT INTO tbfacturaventacabecera (idfactura, nfactura, fechafactura, idcliente, idmoneda, estado, enviarsii) VALUES
    (40004, 'FV040-1', '2019-05-14', 'C040UE', 'EUR', 1, false);
